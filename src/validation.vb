Imports System.Data.OleDb
Public Class validation
    Dim rdr As OleDbDataReader
    Dim SQL As New Class1
    Dim cmd As OleDbCommand
    Private Sub validation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Activation depends only on whether this file exists. If it does, the main form
            ' opens; otherwise the trial form opens.
            If System.IO.File.Exists("C:/Windows/WindowsShellSesEco.dll") Then
                main.Show()
                Me.Close()
            Else
                MsgBox("Your Application is not Activated")
                frmtrial.Show()
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

End Class
