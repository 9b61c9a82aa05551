''' <summary>
''' Shows the billtest table in a grid where investigations and prices can be edited, saved back row
''' by row, or deleted. grid loads the whole table and hides the ID and third columns, so each
''' reload drops unsaved edits. savegrid writes every grid row back by ID, and a row-header
''' double-click deletes that ID after confirmation. Commands share Class1's connection, opened just
''' before execution and closed in Finally.
''' </summary>
Public Class frmmanagebill
    Dim myConString As String
    Private ConCMD As OleDb.OleDbCommand
    Private cmd As OleDb.OleDbCommand
    Dim SQL As New Class1


    Private Sub frmmanagebill_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        grid()
    End Sub
    Private Sub grid()
        cmd = New OleDb.OleDbCommand("Select * from billtest", SQL.con)
        Dim adp As New OleDb.OleDbDataAdapter
        adp.SelectCommand = cmd
        Dim tbl As New DataTable
        adp.Fill(tbl)
        DataGridView1.DataSource = tbl
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(1).HeaderText = "INVESTIGATION"
        DataGridView1.Columns(3).HeaderText = "PRICE"
        ' Only the first row header reads Delete, as a hint that double-clicking a row header
        ' deletes that row.
        If DataGridView1.Rows.Count > 0 Then DataGridView1.Rows(0).HeaderCell.Value = "Delete"
    End Sub
    Private Sub savegrid()
        For C As Integer = 0 To DataGridView1.Rows.Count - 1
            For CC As Integer = 0 To DataGridView1.ColumnCount - 1
                Dim cellValue = DataGridView1.Rows(C).Cells(CC).Value
                ' Blank or null cells become "0" before the update, so an empty price is written
                ' as 0 rather than null.
                If cellValue Is Nothing OrElse IsDBNull(cellValue) OrElse cellValue.ToString = String.Empty Then DataGridView1.Rows(C).Cells(CC).Value = "0"
            Next
            ' OleDb binds parameters by position, so D1, D2, D0 must be added in the order they
            ' appear in the SQL.
            cmd = New OleDb.OleDbCommand("Update billtest set test=@D1,price=@D2 Where ID=@D0", SQL.con)
            cmd.Parameters.AddWithValue("D1", DataGridView1.Rows(C).Cells(1).Value)
            cmd.Parameters.AddWithValue("D2", DataGridView1.Rows(C).Cells(3).Value)
            cmd.Parameters.AddWithValue("D0", DataGridView1.Rows(C).Cells(0).Value)
            SQL.con.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
        Next
        MessageBox.Show("Record Updated")
    End Sub
    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

    End Sub

    Private Sub DataGridView1_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseDoubleClick
        If MessageBox.Show("Are you sure to Delete ?", "Delete Entry", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim x As Integer = DataGridView1.Rows(e.RowIndex).Cells(0).Value
            SQL.con.Open()
            cmd = New OleDb.OleDbCommand("delete from billtest Where ID=" & x & "", SQL.con)
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
            MessageBox.Show("Succesfully Deleted")

        End If
        ' Reloads even when the delete is declined, discarding unsaved edits.
        grid()
    End Sub

    Private Sub EToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        savegrid()
    End Sub
End Class
