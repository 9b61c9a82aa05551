' Loads a lab report for the registration number typed on searchform, shows the saved results, and
' lets the user enter new readings per category. New readings are staged in temp_details, which is
' refilled from category_details each time the form opens. Grid edits are written back row by row,
' one command per row, opening and closing the shared SQL.con around each call. On exit, edits to
' existing rows go to report_detail and staged rows are appended there. The cell-change handlers
' set a flag from each reading against that row's hidden low and high bounds.
Imports System.Data.OleDb
Public Class testreportedit
    Dim myConString As String
    Dim Dadapter As OleDb.OleDbDataAdapter
    Dim DSet As DataSet
    Dim DSet2 As DataSet
    Dim ConCMD As OleDb.OleDbCommand
    Dim SQL As New Class1
    Dim cmd As OleDbCommand
    Private Sub testreportedit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown see Enter before the focused control, so Enter can
        ' act as Tab.
        Me.KeyPreview = True
        ' Order matters: temp_details is emptied before incerttable refills it, and insert_rpt
        ' stamps reg_no only after the refill. CONBO runs last because binding the combo raises
        ' SelectedIndexChanged, which calls savegrid and grid on the new staging rows.
        deletetable()
        reg_no()
        patientdata()
        ' gridreport filters on TextBox1, so it has to run after reg_no has filled that box.
        gridreport()
        incerttable()
        insert_rpt()
        CONBO()
    End Sub
    Private Sub testreportedit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub grid()
        ' Loads only the staging rows for the category selected in the combo.
        cmd = New OleDbCommand("Select * from temp_details Where cat_name=@cat_name", SQL.con)
        ' OleDb binds parameters by position, not by name, so the order they are added must match
        ' the placeholders.
        cmd.Parameters.AddWithValue("cat_name", ComboBox1.Text)
        Dim adapter As New OleDbDataAdapter
        Dim table As New DataTable
        adapter.SelectCommand = cmd
        adapter.Fill(table)
        DataGridView1.DataSource = table
        ' Hidden columns are used elsewhere: 0 is the row key for savegrid, and 7 and 8 are the
        ' low and high bounds read by DataGridView1_CellValueChanged.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).ReadOnly = True
        DataGridView1.Columns(3).ReadOnly = True
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(8).Visible = False
        DataGridView1.Columns(2).HeaderText = "INVESTIGATION"
        DataGridView1.Columns(3).HeaderText = "NORMAL VALUE"
        DataGridView1.Columns(4).HeaderText = "RESULT"
        DataGridView1.Columns(6).HeaderText = "FLAG"
    End Sub
    Private Sub CONBO()
        Dim cmd As New OleDbCommand("select * from category", SQL.con)
        Dim adapter As New OleDbDataAdapter(cmd)
        Dim table As New DataTable
        adapter.Fill(table)
        ComboBox1.DataSource = table
        ' DisplayMember shows cat_name, and grid filters on ComboBox1.Text, which is that same
        ' value.
        ComboBox1.DisplayMember = "cat_name"
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Saves the edits for the category being left before reloading the grid, so readings are
        ' not lost when switching categories.
        savegrid()
        grid()
    End Sub
    Private Sub savegrid()

        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1

            ' Writes the RESULT (col 4) and FLAG (col 6) cells back to the staging row whose cd_id
            ' is in col 0.
            cmd = New OleDbCommand("Update temp_details set reading=@reading, flag=@flag Where cd_id=@cd_id", SQL.con)
            cmd.Parameters.AddWithValue("reading", DataGridView1.Rows(i).Cells(4).Value)
            cmd.Parameters.AddWithValue("flag", DataGridView1.Rows(i).Cells(6).Value)
            cmd.Parameters.AddWithValue("cd_id", DataGridView1.Rows(i).Cells(0).Value)
            SQL.con.Open()
            cmd.ExecuteNonQuery()
            SQL.con.Close()

        Next
 

    End Sub
    Private Sub report_no()

        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1

            cmd = New OleDbCommand("insert temp_details set reading=@reading Where cd_id=@cd_id", SQL.con)
            cmd.Parameters.AddWithValue("reading", DataGridView1.Rows(i).Cells(5).Value)
            SQL.con.Open()
            cmd.ExecuteNonQuery()
            SQL.con.Close()

        Next


    End Sub
    Private Sub incerttable()
        Dim Query As String
        Query = "INSERT INTO temp_details select * from category_details"
        cmd = New OleDbCommand(Query, SQL.con)
        SQL.con.Open()
        cmd.ExecuteNonQuery()
        SQL.con.Close()
    End Sub
    Private Sub deletetable()
        Dim Query As String
        Query = "DELETE * from temp_details"
        cmd = New OleDbCommand(Query, SQL.con)
        SQL.con.Open()
        cmd.ExecuteNonQuery()
        SQL.con.Close()
    End Sub
    Private Sub save()
        Dim Query As String
        ' Appends the staging rows that pass the reading filter to report_detail. This is the only
        ' step that moves new readings into the saved report.
        Query = "INSERT INTO report_detail Select * FROM temp_details WHERE reading > '';"
        cmd = New OleDbCommand(Query, SQL.con)
        SQL.con.Open()
        cmd.ExecuteNonQuery()
        SQL.con.Close()
    End Sub
    Private Sub reg_no()
        Dim regNumber As Integer
        Dim str As String
        ' Reads the number from searchform. An empty value shows a prompt, and text that is not an
        ' integer returns silently, leaving TextBox1 empty in both cases.
        str = searchform.TextBox1.Text
        If String.IsNullOrEmpty(str) Then
            MessageBox.Show("Select Report First")
            Return
        End If
        If Not Integer.TryParse(str, regNumber) Then Return
        ' Shows the parsed value in normalised form, so "007" becomes "7".
        TextBox1.Text = regNumber.ToString()
    End Sub
    Private Sub patientdata()
        Try
            Using cmd As New OleDbCommand("select * from report_master where reg_no =@reg_no", SQL.con)
                ' Filters on searchform's raw text, not on the parsed TextBox1, so the patient
                ' fields can still fill when reg_no bailed out.
                cmd.Parameters.AddWithValue("reg_no", searchform.TextBox1.Text)
                cmd.CommandType = CommandType.Text
                cmd.Connection = SQL.con
                SQL.con.Open()
                Using reader As OleDbDataReader = cmd.ExecuteReader
                    If reader.Read Then
                        txtpatient.Text = reader("cust_name").ToString
                        txtage.Text = reader("age").ToString
                        txtgender.Text = reader("sex").ToString
                    Else
                        MsgBox("No Record Found")
                    End If
                End Using
                SQL.con.Close()
            End Using
        Catch ex As Exception
            ' Closes the connection if opening or reading threw, so later commands on the shared
            ' connection can open it again.
            SQL.con.Close()
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub gridreport()

        cmd = New OleDbCommand("Select * from report_detail Where reg_no=@reg_no", SQL.con)
        cmd.Parameters.AddWithValue("reg_no", TextBox1.Text)
        Dim adapter As New OleDbDataAdapter
        Dim table As New DataTable
        adapter.SelectCommand = cmd
        adapter.Fill(table)
        DataGridView3.DataSource = table
        ' Hidden columns hold the row key rp_id (col 0), used by updategrid, and the low and high
        ' bounds (cols 8 and 9) used by DataGridView3_CellValueChanged.
        DataGridView3.Columns(0).Visible = False
        DataGridView3.Columns(1).Visible = False
        DataGridView3.Columns(2).Visible = False
        DataGridView3.Columns(3).ReadOnly = True
        DataGridView3.Columns(4).ReadOnly = True
        DataGridView3.Columns(6).ReadOnly = True
        DataGridView3.Columns(8).Visible = False
        DataGridView3.Columns(9).Visible = False
        DataGridView3.Columns(3).HeaderText = "CATEGORY"
        DataGridView3.Columns(4).HeaderText = "TEST"
        DataGridView3.Columns(5).HeaderText = "READING"
        DataGridView3.Columns(6).HeaderText = "NR"
        DataGridView3.Columns(7).HeaderText = "FLAG"
    End Sub
    Private Sub updategrid()


        Dim i As Integer
        For i = 0 To DataGridView3.Rows.Count - 1

            ' Writes READING (col 5) and FLAG (col 7) back to report_detail, keyed by rp_id in col
            ' 0.
            cmd = New OleDbCommand("Update report_detail set reading=@reading, flag=@flag Where rp_id=@rp_id", SQL.con)
            cmd.Parameters.AddWithValue("reading", DataGridView3.Rows(i).Cells(5).Value)
            cmd.Parameters.AddWithValue("flag", DataGridView3.Rows(i).Cells(7).Value)
            cmd.Parameters.AddWithValue("rp_id", DataGridView3.Rows(i).Cells(0).Value)
            SQL.con.Open()
            cmd.ExecuteNonQuery()
            SQL.con.Close()

        Next

    End Sub
    Private Sub insert_rpt()
        ' No WHERE clause: every staging row gets the current registration number, so save copies
        ' them under this report.
        cmd = New OleDbCommand("Update temp_details set reg_no=@reg_no", SQL.con)
        cmd.Parameters.AddWithValue("reg_no", TextBox1.Text)
        SQL.con.Open()
        cmd.ExecuteNonQuery()
        SQL.con.Close()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click

        ' Existing rows are updated first, then staged edits are saved and appended. After that
        ' the saved grid is refreshed and the staging table is reset for the next use.
        updategrid()
        savegrid()
        save()
        gridreport()
        deletetable()
        incerttable()
        ExitToolStripMenuItem.Enabled = False
        DataGridView1.Enabled = False
        MessageBox.Show("Report Updated")
        Me.Close()
        main.switchpanel(searchform)

    End Sub

    Private Sub EToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EToolStripMenuItem.Click
        Me.Close()
        main.switchpanel(searchform)
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' TextBox1 stays empty whenever reg_no returned early, so printing is blocked unless a
        ' valid number was loaded.
        If TextBox1.Text = "" Then
            MessageBox.Show("Please Select Report to Print")
        Else
            report_form.Show()
        End If

    End Sub

    Private Sub DataGridView1_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        Try

            For i = DataGridView1.RowCount - 1 To 0 Step -1
                ' Text results such as "Reactive" get a "+" flag. The numeric test below then
                ' throws on the text, and the empty Catch leaves the "+" in place.
                If DataGridView1.Rows(e.RowIndex).Cells(4).Value.ToString = "Reactive" Or DataGridView1.Rows(e.RowIndex).Cells(4).Value.ToString = "Detected" Or DataGridView1.Rows(e.RowIndex).Cells(4).Value.ToString = "Whitish" Or DataGridView1.Rows(e.RowIndex).Cells(4).Value.ToString = "Reddish" Then

                    DataGridView1.Rows(e.RowIndex).Cells(6).Value = "+"
                End If
                ' Values are scaled by 100 and converted to integers before comparing. For
                ' example, reading 4.5 with low bound 5 gives 450 < 500, so the flag is "L". With
                ' a high bound of 4 it would be 450 > 400, giving "H". Otherwise the flag is
                ' cleared.
                If CInt(Replace(DataGridView1.Rows(e.RowIndex).Cells(4).Value * 100, ",", "")) < CInt(Replace(DataGridView1.Rows(e.RowIndex).Cells(7).Value * 100, ",", "")) Then
                    DataGridView1.Rows(e.RowIndex).Cells(6).Value = "L"
                ElseIf CInt(Replace(DataGridView1.Rows(e.RowIndex).Cells(4).Value * 100, ",", "")) > CInt(Replace(DataGridView1.Rows(e.RowIndex).Cells(8).Value * 100, ",", "")) Then
                    DataGridView1.Rows(e.RowIndex).Cells(6).Value = "H"
                Else
                    DataGridView1.Rows(e.RowIndex).Cells(6).Value = ""
                End If
            Next i
        Catch ex As Exception

        End Try


    End Sub

    Private Sub DataGridView3_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellValueChanged

        Try

            For i = DataGridView3.RowCount - 1 To 0 Step -1
                ' Same flag rules as DataGridView1, but on the saved-report layout: reading in col
                ' 5, flag in col 7, low and high bounds in cols 8 and 9.
                If DataGridView3.Rows(e.RowIndex).Cells(5).Value.ToString = "Reactive" Or DataGridView3.Rows(e.RowIndex).Cells(5).Value.ToString = "Detected" Or DataGridView3.Rows(e.RowIndex).Cells(5).Value.ToString = "Whitish" Or DataGridView3.Rows(e.RowIndex).Cells(5).Value.ToString = "Reddish" Then

                    DataGridView3.Rows(e.RowIndex).Cells(7).Value = "+"
                End If
                ' A blank or non-numeric bound or reading throws here, and the empty Catch ignores
                ' it, leaving the flag unchanged.
                If CInt(Replace(DataGridView3.Rows(e.RowIndex).Cells(5).Value * 100, ",", "")) < CInt(Replace(DataGridView3.Rows(e.RowIndex).Cells(8).Value * 100, ",", "")) Then
                    DataGridView3.Rows(e.RowIndex).Cells(7).Value = "L"
                ElseIf CInt(Replace(DataGridView3.Rows(e.RowIndex).Cells(5).Value * 100, ",", "")) > CInt(Replace(DataGridView3.Rows(e.RowIndex).Cells(9).Value * 100, ",", "")) Then
                    DataGridView3.Rows(e.RowIndex).Cells(7).Value = "H"
                Else
                    DataGridView3.Rows(e.RowIndex).Cells(7).Value = ""
                End If
            Next i
        Catch ex As Exception

        End Try


    End Sub
End Class
