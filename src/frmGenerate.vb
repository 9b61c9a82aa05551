' Builds a machine-bound product key and records it. The date picker fills the expiry box.
' Generate checks that a company name and expiry are set, reads the processor ID and baseboard
' serial number through WMI, and derives the key from the processor ID, name, expiry and start
' date. Only then is Register enabled, which inserts all six values into datatable and hands over
' to LoginForm.
Imports System.Management

Public Class frmGenerate
    Dim SQL As New Class1
    Dim Dadapter As OleDb.OleDbDataAdapter
    Dim DSet As DataSet
    Dim cmd As OleDb.OleDbCommand
    Private Sub frmGenerate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        btnregister.Enabled = False
        ' The start date is part of the key input, so it is fixed here as dd/MM/yyyy text, the
        ' same format as the expiry.
        txtstartdate.Text = Format(Date.Now, "dd/MM/yyyy")
    End Sub

    Private Sub btngenerate_Click(sender As Object, e As EventArgs) Handles btngenerate.Click
        If txtname.Text = "" Or
                txtdate.Text = "" Then
            MessageBox.Show("Enter Company Name & Select Date of Expiry")
            Exit Sub
        End If
        getid()
        btnregister.Enabled = True
        btngenerate.Enabled = False
    End Sub

    Private Sub getid()
        Try
            Dim moDisk As ManagementObject = New ManagementObject
            Dim moSearcher1 As _
               ManagementObjectSearcher = New _
               ManagementObjectSearcher("Select * from win32_Processor")
            ' If several processors are returned, the last one's ID is the one kept.
            For Each moDisk In moSearcher1.Get
                txthardwareid.Text = moDisk("ProcessorID").ToString
            Next
            Dim moSearcher As _
                ManagementObjectSearcher = New _
                ManagementObjectSearcher("Select * from win32_BaseBoard")
            For Each moDisk In moSearcher.Get
                txtserialno.Text = moDisk("SerialNumber").ToString
            Next

            ' The values are joined with no separators, and the baseboard serial number is not
            ' part of the key.
            Dim tempStr As String = txthardwareid.Text + txtname.Text + txtdate.Text + txtstartdate.Text
            txtProductKey.Text = Encryption.MakeKey(tempStr, 989)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub dateselect()
        ' Expiry is set only here, so it stays empty until the picker value changes, and until
        ' then Generate refuses to run.
        txtdate.Text = Format(DateTimePicker1.Value, "dd/MM/yyyy")
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        dateselect()
    End Sub

    Private Sub btnregister_Click(sender As Object, e As EventArgs) Handles btnregister.Click
        If txtProductKey.Text IsNot Nothing Then
            cmd = New OleDb.OleDbCommand("insert into datatable(hdid, srno, actid, com_name, val_date, start_date) Values (@d1, @d2, @d3, @d4, @d5, @d6)", SQL.conn)
            SQL.conn.Open()
            ' OleDb binds parameters by position, so these calls must follow the column order of
            ' the insert.
            cmd.Parameters.AddWithValue("@d1", txthardwareid.Text)
            cmd.Parameters.AddWithValue("@d2", txtserialno.Text)
            cmd.Parameters.AddWithValue("@d3", txtProductKey.Text)
            cmd.Parameters.AddWithValue("@d4", txtname.Text)
            cmd.Parameters.AddWithValue("@d5", txtdate.Text)
            cmd.Parameters.AddWithValue("@d6", txtstartdate.Text)
            cmd.ExecuteReader()
            SQL.conn.Close()
            MsgBox("Activated Successfully")
            LoginForm.Show()
            Me.Hide()
        Else
            MsgBox("Invalid Key")
        End If
    End Sub

End Class
