' Compares the typed code with the saved unlock setting; on a match it closes the form and tells
' searchform and bill_generate to unlock, otherwise it warns and closes.
Imports System.Data.OleDb

Public Class frmlock

    Private Sub frmlock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtunlock.Clear()

    End Sub
    Private Sub unlock()
        ' An empty box keeps the form open for another try.
        If txtunlock.Text = "" Then
            MsgBox("Please Enter Unlock Code")
            Exit Sub
        End If
        If txtunlock.Text = My.Settings.unlockcode Then
            Me.Close()
            MessageBox.Show("Data Unlocked. Now you can delete or update report entry")
            searchform.SearchUnlock()
            bill_generate.dataunlock()
        Else
            MessageBox.Show("Wrong Code")
            Me.Close()
        End If
    End Sub

    Private Sub btnunlock_Click(sender As Object, e As EventArgs) Handles btnunlock.Click
        Call unlock()
    End Sub

End Class
