Imports System.Data.OleDb

Public Class Add_Category
    Dim SQL As New Class1
    Dim cmd As OleDbCommand

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If TextBox1.Text = "" Then
                MsgBox("Please Enter Category Name")
            Else
                cmd = New OleDbCommand("insert into category(cat_name) Values (@d1)", SQL.con)
                SQL.con.Open()
                cmd.Parameters.AddWithValue("@d1", TextBox1.Text)
                cmd.ExecuteNonQuery()
                SQL.con.Close()
                MsgBox("Category Saved")
                TextBox1.Clear()
            End If
        Catch ex As Exception
            SQL.con.Close()
            MsgBox("Duplicate Record Found")
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' testgroup closes itself before opening this dialog, so it is shown again in main's panel,
    ''' with the new category, when the dialog closes.
    ''' </summary>
    Private Sub Add_Category_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        main.switchpanel(testgroup)
    End Sub
End Class
