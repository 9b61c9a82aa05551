Imports System.Data.OleDb
Imports System.Net.NetworkInformation

Public Class key_generator
    Dim SQL As New Class1
    Dim Dadapter As OleDbDataAdapter
    Dim DSet As DataSet
    Dim cmd As OleDbCommand

    Private Sub key_generator_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Both a company name and an expiry date must be filled in before a key is made. After a key
    ''' is made, registration is enabled and this button is disabled, and nothing in this form turns
    ''' it back on.
    ''' </summary>
    Private Sub btngenerate_Click(sender As Object, e As EventArgs) Handles btngenerate.Click
        If txtname.Text = "" Or txtdate.Text = "" Then
            MessageBox.Show("Enter Company Name & Select Date of Expiry")
            Exit Sub
        End If
        Call getid()
        btnregister.Enabled = True
        btngenerate.Enabled = False
    End Sub
    Private Sub getid()
        Try
            ' The key input joins the product id, company name and date text directly, with no
            ' separator, so changing any one of them changes the key.
            Dim Plainstring As String = txtproductid.Text & txtname.Text & txtdate.Text
            txtProductKey.Text = Encryption.MakeKey(Plainstring, 989)
        Catch ex As Exception
            ' Any exception from MakeKey is shown as a message, and the key box keeps its previous
            ' text.
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub dateselect()
        ' Day/month/year text is written here only when the picker's value changes.
        txtdate.Text = Format(DateTimePicker1.Value, "dd/MM/yyyy")
    End Sub
    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Call dateselect()
    End Sub

    Private Sub btnregister_Click(sender As Object, e As EventArgs) Handles btnregister.Click
        frmtrial.Show()
    End Sub
End Class
