Imports System.Data.OleDb

Public Class Patient_Entry
    Dim SQL As New Class1
    Dim cmd As OleDbCommand

    Private Sub Patient_Entry_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see keys before the focused control does, so the KeyDown
        ' handler below applies to every field.
        Me.KeyPreview = True
    End Sub

    Private Sub Patient_Entry_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key keeps Enter from reaching the control, and the sent TAB moves
            ' focus to the next field in tab order.
            e.SuppressKeyPress = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Only the patient name is required; every other field is stored as its text, empty or not.
    ''' </summary>
    Private Sub save()
        If txtname.Text = "" Then
            MsgBox("Please Enter Patient Name")
            Exit Sub
        End If
        Try
            ' The values bind by position, in the order of the column list.
            cmd = New OleDbCommand("insert into report_master(Sample_ID, cust_name, age, sex, address, contact, refferedby, r_date) Values (@d1, @d2, @d3, @d4, @d5, @d6, @d7, @d8)", SQL.con)
            cmd.Parameters.AddWithValue("@d1", txtsample.Text)
            cmd.Parameters.AddWithValue("@d2", txtname.Text)
            ' Age is passed as text, so a value the column rejects surfaces as an error message
            ' from the Catch.
            cmd.Parameters.AddWithValue("@d3", txtage.Text)
            cmd.Parameters.AddWithValue("@d4", cmbsex.Text)
            cmd.Parameters.AddWithValue("@d5", txtaddress.Text)
            cmd.Parameters.AddWithValue("@d6", txtcontact.Text)
            cmd.Parameters.AddWithValue("@d7", txtref.Text)
            ' Stores the picker's displayed text, in the picker's current format, as r_date.
            cmd.Parameters.AddWithValue("@d8", DateTimePicker1.Text)
            SQL.con.Open()
            cmd.ExecuteNonQuery()
            ' Runs on the connection still open from the insert, and takes the largest reg_no as
            ' the number just assigned.
            cmd = New OleDbCommand("select max(reg_no) from report_master", SQL.con)
            Dim regno As Object = cmd.ExecuteScalar()
            SQL.con.Close()
            MsgBox("Record Saved. Reg. No. " & regno.ToString)
            clear()
        Catch ex As Exception
            ' Closes the connection whichever step failed, so the next save can open it again.
            SQL.con.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resets every entry field except the date picker, then returns focus to the sample ID for the
    ''' next patient.
    ''' </summary>
    Private Sub clear()
        txtsample.Clear()
        txtname.Clear()
        txtage.Clear()
        cmbsex.Text = ""
        txtaddress.Clear()
        txtcontact.Clear()
        txtref.Clear()
        txtsample.Focus()
    End Sub

    Private Sub btnsave_Click(sender As Object, e As EventArgs) Handles btnsave.Click
        save()
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
