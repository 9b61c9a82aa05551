''' <summary>
''' Prints the registration open in testreportedit as a PDF in the temp folder and opens it.
''' </summary>
Public Class report_form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            GeneratePDFSample1.Run(New Class1, testreportedit.TextBox1.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            GeneratePDF_WLH.Run(New Class1, testreportedit.TextBox1.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ' The layout is the one named under Report Type in Company (rpt\<name>.rdlc).
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            GeneratePDF.Run(New Class1, testreportedit.TextBox1.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
