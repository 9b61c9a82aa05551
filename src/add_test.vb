Imports System.Data.OleDb

Public Class add_test
    Dim SQL As New Class1
    Dim cmd As OleDbCommand

    Private Sub add_test_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CONBO()
    End Sub

    Private Sub CONBO()
        Dim cmd As New OleDbCommand("select * from category", SQL.con)
        Dim oledb As New OleDbDataAdapter(cmd)
        Dim dt As New DataTable
        oledb.Fill(dt)
        ComboBox1.DataSource = dt
        ComboBox1.DisplayMember = "cat_name"
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            If ComboBox1.Text = "" Or TextBox1.Text = "" Then
                MsgBox("Please Select Category and Enter Test Name")
            Else
                ' The values bind by position, in the order of the column list.
                cmd = New OleDbCommand("insert into category_details(cat_name, test, NR, low, high) Values (@d1, @d2, @d3, @d4, @d5)", SQL.con)
                SQL.con.Open()
                cmd.Parameters.AddWithValue("@d1", ComboBox1.Text)
                cmd.Parameters.AddWithValue("@d2", TextBox1.Text)
                cmd.Parameters.AddWithValue("@d3", TextBox2.Text)
                cmd.Parameters.AddWithValue("@d4", TextBox3.Text)
                cmd.Parameters.AddWithValue("@d5", TextBox4.Text)
                cmd.ExecuteNonQuery()
                SQL.con.Close()
                MsgBox("Test Saved")
                ' The category is kept, so the next test of the same group only needs its own fields.
                TextBox1.Clear()
                TextBox2.Clear()
                TextBox3.Clear()
                TextBox4.Clear()
            End If
        Catch ex As Exception
            SQL.con.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' As in Add_Category: testgroup closed itself to open this dialog and comes back when it closes.
    ''' </summary>
    Private Sub add_test_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        main.switchpanel(testgroup)
    End Sub
End Class
