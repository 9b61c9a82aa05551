' Manages lab test groups: a combo box lists categories, DataGridView1 shows the chosen category's
' test details, and DataGridView2 shows the bill entries. Picking a category reloads
' DataGridView1. The update menu items write each grid back one row at a time, and double-clicking
' a row header deletes that row after a prompt and then reloads the grid. Every statement uses
' SQL.con, which is opened just before the statement runs and closed right after it. Button3
' switches the form from adding bill entries (Button2, into billdata) to adding bill tests
' (Button1, into billtest).
Imports System.Data.OleDb


Public Class testgroup
    Dim myConString As String

    Dim Dadapter As OleDbDataAdapter
    Dim DSet As DataSet
    Dim DSet2 As DataSet
    ''' <summary>
    ''' cmd is shared across methods, but each method assigns a new command to it before use, so
    ''' none depends on a command left by another.
    ''' </summary>
    Dim ConCMD, cmd As OleDbCommand
    Dim SQL As New Class1

    Private Sub testgroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see keys before the focused control, so Enter
        ' can move focus.
        Me.KeyPreview = True
        CONBO()
        gridbill()

        ' Button1 and Label5 stay hidden until Button3 switches the form into test-adding mode.
        Button1.Visible = False
        Label5.Visible = False
    End Sub

    Private Sub testgroup_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SuppressKeyPress stops the Enter key from reaching the control, so Enter acts only
            ' as a Tab to the next control.
            e.SuppressKeyPress = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub grid()
        cmd = New OleDbCommand("Select * from category_details Where cat_name=@cat_name", SQL.con)
        ' OleDb binds parameters by position, not by name, so the single value fills the one
        ' placeholder.
        cmd.Parameters.AddWithValue("cat_name", ComboBox1.Text)
        Dim Dadapter As New OleDb.OleDbDataAdapter
        Dadapter.SelectCommand = cmd 'passing command method to transfer data 
        Dim DT As New DataTable
        Dadapter.Fill(DT)
        DataGridView1.DataSource = DT
        ' These column indexes follow the column order of category_details. Column 0 holds the
        ' cd_id key that savegrid and the delete handler read, so it is hidden but must stay in
        ' the grid.
        DataGridView1.Columns(0).Visible = False

        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(0).HeaderText = "Test ID"

        DataGridView1.Columns(2).HeaderText = "INVESTIGATION"
        DataGridView1.Columns(3).HeaderText = "NORMAL VALUE"
        DataGridView1.Columns(4).HeaderText = "LOWER VALUE"
        DataGridView1.Columns(5).HeaderText = "HIGHER VALUE"

    End Sub

    Private Sub gridbill()
        cmd = New OleDbCommand("Select * from billdata", SQL.con)

        Dim Dadapter As New OleDb.OleDbDataAdapter
        Dadapter.SelectCommand = cmd 'passing command method to transfer data 
        Dim DT As New DataTable
        Dadapter.Fill(DT)
        DataGridView2.DataSource = DT
        ' Column 0 holds the billdata ID used by the update and delete statements, so it is hidden
        ' but kept.
        DataGridView2.Columns(0).Visible = False
        DataGridView2.Columns(1).ReadOnly = True

        DataGridView2.Columns(2).HeaderText = "INVESTIGATION"
        DataGridView2.Columns(3).HeaderText = "PRICE"

        ' Only the first row's header shows "Delete", as a hint that double-clicking a row header
        ' removes that row.
        If DataGridView2.Rows.Count > 0 Then
            DataGridView2.Rows(0).HeaderCell.Value = "Delete"
        End If

    End Sub

    Private Sub CONBO()
        Dim cmd As New OleDbCommand("select * from category", SQL.con)
        Dim oledb As New OleDbDataAdapter(cmd)
        Dim dt As New DataTable
        oledb.Fill(dt)
        ComboBox1.DataSource = dt
        ' grid filters by ComboBox1.Text, which is this displayed cat_name value.
        ComboBox1.DisplayMember = "cat_name"
    End Sub

    Private Sub savegrid()
        ' For each row, empty or null cells are first set to "". Then one UPDATE keyed by column 0
        ' runs on its own open and close of the connection.
        For r = 0 To DataGridView1.Rows.Count - 1
            For c = 0 To DataGridView1.ColumnCount - 1
                Dim sval As Object = DataGridView1.Rows(r).Cells(c).Value
                If sval Is Nothing OrElse IsDBNull(sval) OrElse sval.ToString() = String.Empty Then
                    DataGridView1.Rows(r).Cells(c).Value = ""
                End If
            Next
            ' The Add calls below must stay in the same order as the placeholders (test, NR, low,
            ' high, cd_id), because OleDb matches them by position.
            cmd = New OleDbCommand("Update category_details set test=@test, NR=@NR, low=@low, high=@high Where cd_id=@cd_id", SQL.con)
            cmd.Parameters.AddWithValue("test", DataGridView1.Rows(r).Cells(2).Value)
            cmd.Parameters.AddWithValue("NR", DataGridView1.Rows(r).Cells(3).Value)
            cmd.Parameters.AddWithValue("low", DataGridView1.Rows(r).Cells(4).Value)
            cmd.Parameters.AddWithValue("high", DataGridView1.Rows(r).Cells(5).Value)
            cmd.Parameters.AddWithValue("cd_id", DataGridView1.Rows(r).Cells(0).Value)
            SQL.con.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
        Next
        MessageBox.Show("Record Updated")
    End Sub

    Private Sub savegridbill()
        For r = 0 To DataGridView2.Rows.Count - 1
            For c = 0 To DataGridView2.ColumnCount - 1
                Dim sval As Object = DataGridView2.Rows(r).Cells(c).Value
                If sval Is Nothing OrElse IsDBNull(sval) OrElse sval.ToString() = String.Empty Then
                    ' Blank cells here become "0" rather than "", so a row with an empty price is
                    ' saved with price 0.
                    DataGridView2.Rows(r).Cells(c).Value = "0"

                End If
            Next
            ' Placeholder order (test, price, ID) must match the order of the Add calls below.
            cmd = New OleDbCommand("Update billdata set test=@test, price=@price Where ID=@ID", SQL.con)
            cmd.Parameters.AddWithValue("test", DataGridView2.Rows(r).Cells(2).Value)
            cmd.Parameters.AddWithValue("price", DataGridView2.Rows(r).Cells(3).Value)
            cmd.Parameters.AddWithValue("ID", DataGridView2.Rows(r).Cells(0).Value)
            SQL.con.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
        Next
        MessageBox.Show("Record Updated")
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        grid()
    End Sub

    Private Sub ADDCATEGORYToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ADDCATEGORYToolStripMenuItem.Click
        Me.Close()
        Add_Category.ShowDialog()
    End Sub

    Private Sub ADDTESTToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ADDTESTToolStripMenuItem.Click
        Me.Close()
        add_test.ShowDialog()
    End Sub

    Private Sub EXITToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EXITToolStripMenuItem.Click
        Me.Close()
        ' These main form menu items are set to Enabled again as this form closes.
        main.CompanyInfoToolStripMenuItem.Enabled = True
        main.SearchToolStripMenuItem.Enabled = True
        main.TestReportToolStripMenuItem.Enabled = True
        main.TestGroupToolStripMenuItem.Enabled = True
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Clicking a cell copies the row's ID (column 0) into TextBox1 and its investigation name
        ' (column 2) into TextBox2 and TextBox3, which save and Button1 then use.
        TextBox1.Text = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
        TextBox2.Text = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value
        TextBox3.Text = DataGridView1.Item(2, DataGridView1.CurrentRow.Index).Value

    End Sub

    'save
    Private Sub save()

        Try
            'save
            If TextBox1.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Then
                MsgBox("Please Select test and Fill Price")
            Else
                ' @d1 to @d3 are bound by position, to cd_id, test and price. Any failure goes to
                ' the Catch, which closes the connection and shows the error.
                cmd = New OleDbCommand("insert into billdata(cd_id, test, [price]) Values (@d1, @d2, @d3)", SQL.con)
                SQL.con.Open()
                cmd.Parameters.AddWithValue("@d1", TextBox1.Text)
                cmd.Parameters.AddWithValue("@d2", TextBox3.Text)
                cmd.Parameters.AddWithValue("@d3", TextBox4.Text)

                cmd.ExecuteReader()
                SQL.con.Close()
                MsgBox("Bill Detail Entered")
            End If
        Catch ex As Exception
            SQL.con.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        save()
        ' The bill grid is reloaded so the new entry appears. TextBox3 is cleared, so another row
        ' must be clicked before the next entry passes validation.
        gridbill()
        TextBox3.Clear()
        TextBox4.Clear()
    End Sub

    Private Sub DataGridView2_RowHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.RowHeaderMouseDoubleClick

        If MessageBox.Show("Are you sure to Delete ?", "Delete Entry", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' e.RowIndex identifies the double-clicked row, and its hidden column 0 gives the ID
            ' to delete.
            Dim ID As Integer = DataGridView2.Rows.Item(e.RowIndex).Cells(0).Value
            SQL.con.Open()
            cmd = New OleDbCommand("delete from billdata Where id=@id", SQL.con)
            cmd.Parameters.AddWithValue("id", ID)
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
            MessageBox.Show("Succesfully Deleted")
        End If
        ' The bill grid reloads whether or not the user confirmed the delete.
        gridbill()
    End Sub


    Private Sub DataGridView1_RowHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseDoubleClick
        If MessageBox.Show("Are you sure to Delete ?", "Delete Entry", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            ' The category detail key comes from the hidden column 0 of the double-clicked row.
            Dim ID As Integer = DataGridView1.Rows.Item(e.RowIndex).Cells(0).Value
            SQL.con.Open()
            cmd = New OleDbCommand("delete from category_details Where cd_id=@cd_id", SQL.con)
            cmd.Parameters.AddWithValue("cd_id", ID)
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
            MessageBox.Show("Succesfully Deleted")

        End If
        ' Reloading uses the current ComboBox1.Text, so the grid stays filtered to the same
        ' category.
        grid()
    End Sub

    Private Sub UPDATEToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UPDATEToolStripMenuItem.Click
        savegrid()
    End Sub

    Private Sub UpdateBillToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UpdateBillToolStripMenuItem.Click
        savegridbill()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            'save
            If TextBox2.Text = "" Or TextBox3.Text = "" Or TextBox4.Text = "" Then
                MsgBox("Please Enter Category, Test Name & Price")
            Else
                ' Here TextBox2 supplies the category, and it can only be typed into after Button3
                ' enables it. TextBox3 supplies the test name and TextBox4 the price.
                cmd = New OleDbCommand("insert into billtest(test, category, [price]) Values (@d1, @d2, @d3)", SQL.con)
                SQL.con.Open()
                cmd.Parameters.AddWithValue("@d1", TextBox3.Text)
                cmd.Parameters.AddWithValue("@d2", TextBox2.Text)
                cmd.Parameters.AddWithValue("@d3", TextBox4.Text)

                cmd.ExecuteReader()
                SQL.con.Close()
                MsgBox("Bill Detail Entered")
                ' All three boxes are cleared only after a successful insert. After a failure they
                ' keep their text so it can be corrected.
                TextBox2.Clear()
                TextBox3.Clear()
                TextBox4.Clear()
            End If
        Catch ex As Exception
            SQL.con.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The switch goes one way only: Button3 disables itself, and nothing on this form enables
        ' it again or brings Button2 back.
        TextBox2.Enabled = True
        Button2.Visible = False
        Button1.Visible = True
        Label5.Visible = True
        Button3.Enabled = False

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' frmmanagebill is shown modally, so this form waits until it closes.
        frmmanagebill.ShowDialog()
    End Sub
End Class
