''' <summary>
''' Drives LoginForm through three attempts on a fresh Workspace database. A missing password and a
''' wrong pair each give one message and keep the form open. admin/admin hides the form and opens
''' main, which ends on "License not found.", stays hidden, and shows frmrenewal instead.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Private ReadOnly ws As New Workspace()

    <Fact>
    Public Sub LoginRefusesEmptyAndWrongAndLetsTheRightPairOn()
        Dim login = MireVel.My.MyProject.Forms.LoginForm
        login.Show()

        login.UsernameTextBox.Text = "admin"
        ' Only the username is filled in, so the password alone is missing.
        Assert.Equal({"Please Enter User Name and Password"}, MessageBoxes.Closing(Sub() login.OK.PerformClick()))
        Assert.True(login.Visible)

        login.PasswordTextBox.Text = "wrong"
        Assert.Equal({"Wrong User Name or Password"}, MessageBoxes.Closing(Sub() login.OK.PerformClick()))
        Assert.True(login.Visible)

        login.PasswordTextBox.Text = "admin"
        Dim texts = MessageBoxes.Closing(Sub() login.OK.PerformClick())
        Assert.False(login.Visible)
        ' main opens, and without a licence signed by the vendor it sends the user to frmrenewal.
        Assert.Equal("License not found.", texts.Last())
        Assert.False(MireVel.My.MyProject.Forms.main.Visible)
        Assert.True(MireVel.My.MyProject.Forms.frmrenewal.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ws.Dispose()
    End Sub
End Class
