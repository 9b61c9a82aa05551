Imports System.Data.OleDb

Public Class searchform
    ''' <summary>
    ''' SQL.con is the connection each method here opens and closes around its own work.
    ''' </summary>
    Dim SQL As New Class1
    Dim cmd As OleDbCommand

    Private Sub searchform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Delete and Update stay disabled until SearchUnlock enables them, together with grid
        ' editing.
        DeleteToolStripMenuItem.Enabled = False
        UpdateToolStripMenuItem.Enabled = False
        grid()
    End Sub

    ''' <summary>
    ''' Select * keeps the report_master column order: 0 is reg_no, then Sample_ID, cust_name, age,
    ''' sex, address, contact, refferedby and r_date, as savegrid writes them back.
    ''' </summary>
    Private Sub grid()
        ' Filters on a substring of the patient name, newest registration first. An empty search
        ' box gives the pattern %%, which matches every row.
        cmd = New OleDbCommand("Select * from report_master Where cust_name Like @name Order By reg_no Desc", SQL.con)
        ' OleDb binds by position, so the name given here does not matter; this query has one
        ' parameter.
        cmd.Parameters.AddWithValue("name", "%" & TextBox2.Text & "%")
        Dim adapter As New OleDbDataAdapter
        Dim table As New DataTable
        adapter.SelectCommand = cmd
        adapter.Fill(table)
        DataGridView1.DataSource = table
        ' Column 0 is reg_no, the key that savegrid's Where clause and delete use, so it is kept
        ' from being edited.
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(0).HeaderText = "Reg. No."
        DataGridView1.Columns(1).HeaderText = "Sample ID"
        DataGridView1.Columns(2).HeaderText = "Patient Name"
        DataGridView1.Columns(3).HeaderText = "Age"
        DataGridView1.Columns(4).HeaderText = "Sex"
        DataGridView1.Columns(5).HeaderText = "Address"
        DataGridView1.Columns(6).HeaderText = "Contact"
        DataGridView1.Columns(7).HeaderText = "Referred By"
        DataGridView1.Columns(8).HeaderText = "Date"
    End Sub

    ''' <summary>
    ''' Requeries on every keystroke, and rebinding the grid to a new table drops any unsaved edits.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        grid()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex >= 0 Then
            ' Clicking any cell selects its row; the row's reg_no goes to TextBox1, which delete,
            ' the report and the bill act on. Header clicks (row -1) are ignored.
            TextBox1.Text = DataGridView1.Item(0, e.RowIndex).Value.ToString
        End If
    End Sub

    ''' <summary>
    ''' Turns on grid editing and both the Delete and Update menu items at once.
    ''' </summary>
    Public Sub SearchUnlock()
        DataGridView1.ReadOnly = False
        DeleteToolStripMenuItem.Enabled = True
        UpdateToolStripMenuItem.Enabled = True
    End Sub

    Private Sub savegrid()
        Try
            ' Writes back every row shown, changed or not, with one Update per row keyed by its
            ' reg_no.
            For r = 0 To DataGridView1.Rows.Count - 1
                cmd = New OleDbCommand("Update report_master set Sample_ID=@d1, cust_name=@d2, age=@d3, sex=@d4, address=@d5, contact=@d6, refferedby=@d7, r_date=@d8 Where reg_no=@reg_no", SQL.con)
                ' Cells 1 to 8 go in order to @d1 through @d8, matching the column order that grid
                ' loaded, so @d1 is Sample_ID and @d8 is r_date.
                For c = 1 To 8
                    cmd.Parameters.AddWithValue("@d" & c, DataGridView1.Rows(r).Cells(c).Value)
                Next
                cmd.Parameters.AddWithValue("reg_no", DataGridView1.Rows(r).Cells(0).Value)
                ' The connection is opened and closed per row; on an error, earlier rows stay
                ' updated, and the Catch closes the connection and stops the loop.
                SQL.con.Open()
                cmd.ExecuteNonQuery()
                SQL.con.Close()
            Next
            MessageBox.Show("Record Updated")
        Catch ex As Exception
            SQL.con.Close()
            MessageBox.Show(ex.Message)
        End Try
        ' Reloads in either case, so the grid shows what the database now holds.
        grid()
    End Sub

    Private Sub delete()
        If MessageBox.Show("Are you sure to Delete ?", "Delete Entry", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            SQL.con.Open()
            ' Removes the rows of the chosen reg_no from report_detail and bill before
            ' report_master, all on one open connection.
            For Each table In {"report_detail", "bill", "report_master"}
                cmd = New OleDbCommand("delete from " & table & " Where reg_no=@reg_no", SQL.con)
                cmd.Parameters.AddWithValue("reg_no", TextBox1.Text)
                cmd.ExecuteNonQuery()
            Next
            SQL.con.Close()
            TextBox1.Clear()
            MessageBox.Show("Succesfully Deleted")
        End If
        grid()
    End Sub

    Private Sub ReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReportToolStripMenuItem.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("Select Report First")
        Else
            ' Both Report and Bill need a row picked first, since they work from the reg_no in
            ' TextBox1.
            main.switchpanel(testreportedit)
        End If
    End Sub

    Private Sub BillToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BillToolStripMenuItem.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("Select Report First")
        Else
            bill_generate.ShowDialog()
        End If
    End Sub

    Private Sub UnlockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnlockToolStripMenuItem.Click
        frmlock.ShowDialog()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteToolStripMenuItem.Click
        delete()
    End Sub

    Private Sub UpdateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateToolStripMenuItem.Click
        savegrid()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closing this form re-enables main's menu items for company info, search, test report and
        ' test group.
        Me.Close()
        main.CompanyInfoToolStripMenuItem.Enabled = True
        main.SearchToolStripMenuItem.Enabled = True
        main.TestReportToolStripMenuItem.Enabled = True
        main.TestGroupToolStripMenuItem.Enabled = True
    End Sub
End Class
