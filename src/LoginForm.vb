''' <summary>
''' Checks the entered user name and password against the values in My.Settings. On a match it hides
''' itself and shows main; otherwise it clears the password and puts focus back on it. Cancel closes
''' the form.
''' </summary>
Public Class LoginForm

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        If UsernameTextBox.Text = "" Or PasswordTextBox.Text = "" Then
            MsgBox("Please Enter User Name and Password")
            Exit Sub
        End If
        If UsernameTextBox.Text = My.Settings.username And PasswordTextBox.Text = My.Settings.password Then
            Me.Hide()
            main.Show()
        Else
            MessageBox.Show("Wrong User Name or Password")
            PasswordTextBox.Clear()
            PasswordTextBox.Focus()
        End If
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

End Class
