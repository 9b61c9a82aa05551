' Builds a bill for one patient registration number. On load, the form fills the bill grid and
' patient details from the number typed on searchform, copies that number into TextBox1, and lists
' the tests from billtest in ComboBox1. Choosing a test and pressing Button1 fills the detail
' boxes, and Button2 inserts them as a bill row and reloads the grid. Grid prices are saved back
' after dataunlock enables the save item, and double-clicking a row header deletes that row.
' Printing feeds three tables to the BillManual viewer, also writes the same report as a PDF and
' opens it; all database steps share SQL.con, opened and closed around each step.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.OleDb
Imports System.Linq

Imports Microsoft.Reporting.WinForms


Public Class bill_generate

    Dim Dadapter As OleDbDataAdapter
    Dim ConCMD As OleDbCommand

    ''' <summary>
    ''' Holds the shared connection; each method opens and closes SQL.con itself, so one step must
    ''' finish before the next opens it.
    ''' </summary>
    Dim SQL As New Class1
    Dim cmd As OleDbCommand
    Dim da As OleDbDataAdapter
    ''' <summary>
    ''' get_maxrow leaves its query result here, and Button1_Click reads the rows straight after the
    ''' call.
    ''' </summary>
    Dim dt As DataTable
    Dim sqq As String
    Dim maxrow As Integer
    ''' <summary>
    ''' Copies the number only if it parses as an integer, so "0042" becomes "42"; otherwise
    ''' TextBox1 keeps whatever it held.
    ''' </summary>
    Sub reg_no()
        Dim regNumber As Integer
        If Not Integer.TryParse(searchform.TextBox1.Text, regNumber) Then Return
        TextBox1.Text = regNumber.ToString()
    End Sub

    Private Sub EToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EToolStripMenuItem.Click
        clear()
        Me.Close()
    End Sub

    ''' <summary>
    ''' grid and patientdata read searchform.TextBox1 directly. The save-prices item stays disabled
    ''' until dataunlock enables it.
    ''' </summary>
    Private Sub bill_generate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        grid()
        patientdata()
        ToolStripMenuItem2.Enabled = False
        reg_no()
        sqq = "Select * From billtest"
        load_cbo(sqq, ComboBox1)
    End Sub
    ''' <summary>
    ''' Binds the whole billtest table to the combo box: the test name is shown and ID is returned
    ''' as SelectedValue.
    ''' </summary>
    Private Sub load_cbo(ByVal sqq As String, ByVal cbo As ComboBox)
        Try
            SQL.con.Open()
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            dt = New DataTable
            With cmd
                .Connection = SQL.con
                .CommandText = sqq
            End With
            da.SelectCommand = cmd
            da.Fill(dt)
            cbo.DataSource = dt
            cbo.DisplayMember = "test"
            cbo.ValueMember = "ID"
            ' With more than one test listed, the selection is cleared so no test is preselected,
            ' and the prompt text is shown instead.
            If ComboBox1.Items.Count > 1 Then
                ComboBox1.SelectedIndex = -1
                ComboBox1.SelectedText = "Select Test Name"
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            SQL.con.Close()
            If da IsNot Nothing Then da.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' OleDb binds "?" placeholders by position, so the parameter name is ignored. Only the first
    ''' matching row is read.
    ''' </summary>
    Private Sub patientdata()
        Try
            Using SelectCommand As New OleDbCommand("select * from report_master where reg_no = ?", SQL.con)
                SelectCommand.Parameters.AddWithValue("@reg_no", searchform.TextBox1.Text)
                SelectCommand.CommandType = CommandType.Text
                SelectCommand.Connection = SQL.con
                SQL.con.Open()
                Using dr As OleDbDataReader = SelectCommand.ExecuteReader()
                    If dr.Read() Then
                        txtpatient.Text = dr("cust_name").ToString
                        txtage.Text = dr("age").ToString
                        txtgender.Text = dr("sex").ToString
                    Else
                        MsgBox("No Record Found")
                    End If
                End Using
                SQL.con.Close()
            End Using
        Catch ex As Exception
            SQL.con.Close()
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the row count, or 0 after reporting an error, so callers check for a value greater
    ''' than zero before touching dt.
    ''' </summary>
    Private Function get_maxrow(ByVal sqq) As Object
        Try
            SQL.con.Open()
            cmd = New OleDbCommand
            da = New OleDbDataAdapter
            dt = New DataTable
            With cmd
                .Connection = SQL.con
                .CommandText = sqq
            End With
            da.SelectCommand = cmd
            da.Fill(dt)
            maxrow = dt.Rows.Count

        Catch ex As Exception
            MsgBox(ex.Message)
            maxrow = 0
        Finally
            SQL.con.Close()
            If da IsNot Nothing Then da.Dispose()
        End Try
        Return maxrow

    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' SelectedValue is concatenated into the SQL. With nothing selected it adds an empty
        ' string, so the statement ends at "ID =" and fails; get_maxrow reports this and returns
        ' 0, and no box is filled.
        sqq = "Select * From billtest Where ID = " & ComboBox1.SelectedValue & ""
        maxrow = get_maxrow(sqq)

        If maxrow > 0 Then
            ' Only the first row is used because ID picks out a single test.
            With dt.Rows(0)
                TextBox5.Text = .Item("ID")
                TextBox2.Text = .Item("test")
                TextBox3.Text = .Item("category")
                TextBox4.Text = .Item("price")
            End With
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim runcmd As New OleDbCommand
            runcmd.Connection = SQL.con


            SQL.con.Open()

            runcmd.CommandText = "INSERT INTO bill (ida, reg_no, test, category, price)VALUES(@ida, @reg_no, @test, @category, @price)"
            runcmd.Parameters.AddWithValue("@ida", TextBox5.Text)
            runcmd.Parameters.AddWithValue("@reg_no", TextBox1.Text)
            runcmd.Parameters.AddWithValue("@test", TextBox2.Text)
            runcmd.Parameters.AddWithValue("@category", TextBox3.Text)
            runcmd.Parameters.AddWithValue("@Price", TextBox4.Text)
            runcmd.ExecuteNonQuery()


            SQL.con.Close()

        Catch ex As Exception
            ' Handle any database errors
            MessageBox.Show(ex.Message)
            ' Leaves before the refresh and clear, so the entered values stay in place for another
            ' try.
            Exit Sub
        Finally
            ' Closing an already closed OleDbConnection does nothing, so closing again after the
            ' success path is harmless.
            SQL.con.Close()
        End Try
        MessageBox.Show("Record Saved")
        grid()
        clear()
    End Sub


    ''' <summary>
    ''' No Open call is needed here, because Fill opens a closed connection and closes it again. The
    ''' column indexes assume the bill layout id, ida, reg_no, test, category, price, which matches
    ''' the insert and the id used for updates and deletes.
    ''' </summary>
    Private Sub grid()
        cmd = New OleDbCommand("Select * from bill where reg_no = ?", SQL.con)
        cmd.Parameters.AddWithValue("@reg_no", searchform.TextBox1.Text)

        Dim da = New OleDbDataAdapter
        da.SelectCommand = cmd
        Dim dt = New DataTable
        da.Fill(dt)
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False

        DataGridView1.Columns(2).ReadOnly = True
        DataGridView1.Columns(3).ReadOnly = True
        DataGridView1.Columns(4).ReadOnly = True
        ' Price is the only editable column; updategrid writes back only this cell.
        DataGridView1.Columns(5).ReadOnly = False


        DataGridView1.Columns(2).HeaderText = "Reg. No."
        DataGridView1.Columns(3).HeaderText = "Test Name"
        DataGridView1.Columns(4).HeaderText = "Test Catecory"
        DataGridView1.Columns(5).HeaderText = "Price"

        If DataGridView1.Rows.Count > 0 Then
            ' Labels the first row header to hint that double-clicking a header deletes the row.
            DataGridView1.Rows(0).HeaderCell.Value = "Delete"
        End If
    End Sub

    ''' <summary>
    ''' Sends one UPDATE for each grid row and opens and closes the connection for each. With no
    ''' Catch, a failing row closes the connection and passes the error to the caller, which skips
    ''' the rows after it and the message.
    ''' </summary>
    Private Sub updategrid()


        For i = 0 To DataGridView1.Rows.Count - 1
            cmd = New OleDbCommand("Update bill set price=@price Where id=@id", SQL.con)



            ' Parameters are added as price then id to match the placeholder order, since OleDb
            ' ignores their names.
            cmd.Parameters.AddWithValue("price", DataGridView1.Rows(i).Cells(5).Value)
            cmd.Parameters.AddWithValue("id", DataGridView1.Rows(i).Cells(0).Value)

            SQL.con.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
        Next
        MessageBox.Show("Report Updated")
    End Sub



    ''' <summary>
    ''' TextBox1 is left untouched so the registration number carries over to the next test added.
    ''' </summary>
    Private Sub clear()
        TextBox2.Clear()


        TextBox3.Clear()


        TextBox4.Clear()


        TextBox5.Clear()
    End Sub

    Private Sub EditToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditToolStripMenuItem.Click
        frmlock.ShowDialog()
    End Sub

    Private Sub DataGridView1_RowHeaderMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridView1.RowHeaderMouseDoubleClick


        If MessageBox.Show("Are you sure to Delete ?", "Delete Entry", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            Dim index As Integer
            ' get the index of the selected row
            index = CInt(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            SQL.con.Open()
            cmd = New OleDbCommand("delete from bill Where id=" & index & "", SQL.con)
            Try
                cmd.ExecuteNonQuery()
            Finally
                SQL.con.Close()
            End Try
            MessageBox.Show("Succesfully Deleted")
        End If
        ' The grid is reloaded whether or not the delete was confirmed.
        grid()
    End Sub

    ''' <summary>
    ''' Needs a registration number. The form closes after the viewer is loaded and the PDF has been
    ''' written.
    ''' </summary>
    Private Sub PrintInvoiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintInvoiceToolStripMenuItem.Click
        If TextBox1.Text = "" Then
            MessageBox.Show("Please Select Report to Print Bill")
            Exit Sub

        Else
            Call reportbillauto()
            Close()
        End If

    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        updategrid()

    End Sub
    ''' <summary>
    ''' Public so another form can call it; enabling ToolStripMenuItem2 is what allows grid prices
    ''' to be saved.
    ''' </summary>
    Public Sub dataunlock()
        DataGridView1.Enabled = True
        ToolStripMenuItem2.Enabled = True
    End Sub
    ''' <summary>
    ''' Loads the bill rows for one registration number, plus the basic and basic1 tables, on one
    ''' open connection. It falls back to testreportedit's number when TextBox1 is blank.
    ''' </summary>
    Private Sub reportbillauto()
        Dim dtRef As New DataTable
        Dim dt As New DataTable
        Dim dtb As New DataTable

        Dim orderNumber As String
        If String.IsNullOrWhiteSpace(TextBox1.Text) Then
            orderNumber = testreportedit.TextBox1.Text
        Else
            orderNumber = TextBox1.Text
        End If
        Try
            SQL.con.Open()

            Using selectCommandRef As New OleDbCommand("Select * from bill_query where reg_no = @reg_no", SQL.con)
                selectCommandRef.Parameters.AddWithValue("@reg_no", orderNumber)
                Dim DadapterRef As New OleDbDataAdapter(selectCommandRef)
                DadapterRef.Fill(dtRef)
            End Using
            Using selectCommand As New OleDbCommand("Select * from basic", SQL.con)
                Dim Dadapter As New OleDbDataAdapter(selectCommand)
                Dadapter.Fill(dt)
            End Using
            Using selectCommandb As New OleDbCommand("Select * from basic1", SQL.con)
                Dim DadapterB As New OleDbDataAdapter(selectCommandb)
                DadapterB.Fill(dtb)
            End Using
        Catch ex As Exception
            MessageBox.Show("An error occurred while fetching data: " & ex.Message)
            ' Leaves before the viewer is touched, so a failed fetch never shows a partly filled
            ' report.
            Exit Sub
        Finally
            SQL.con.Close()
        End Try

        BillManual.ReportViewer1.LocalReport.DataSources.Clear()
        ' The report file is looked up in an rpt folder under the application's own directory, not
        ' the working directory.
        BillManual.ReportViewer1.LocalReport.ReportPath = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "rpt", "bi_rptmanual.rdlc")
        ' These data source names must match the dataset names defined in the report file, or the
        ' report cannot bind them.
        BillManual.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("DataSet1", dtRef))
        BillManual.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("basic_data_set", dt))
        BillManual.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("basic_data_set2", dtb))
        BillManual.ReportViewer1.RefreshReport()

        Exportbillauto(dtRef, dt, dtb)

    End Sub
    ''' <summary>
    ''' Renders the same report to PDF through a separate LocalReport, reusing the viewer's path and
    ''' the tables already fetched. This avoids a second trip to the database.
    ''' </summary>
    Private Sub Exportbillauto(dt As DataTable, dt2 As DataTable, dt3 As DataTable)
        Dim previewbytesauto As Byte()
        Dim mimetypeauto As String = Nothing
        Dim encodingauto As String = Nothing
        Dim filenameauto As String = Nothing
        Dim streamsauto As String() = Nothing
        Dim warningsauto As Warning() = Nothing
        Dim orderNumber As String
        If String.IsNullOrWhiteSpace(TextBox1.Text) Then
            orderNumber = testreportedit.TextBox1.Text
        Else
            orderNumber = TextBox1.Text
        End If

        Dim reportAuto As New LocalReport
        reportAuto.ReportPath = BillManual.ReportViewer1.LocalReport.ReportPath

        reportAuto.DataSources.Add(New ReportDataSource("DataSet1", dt))
        reportAuto.DataSources.Add(New ReportDataSource("basic_data_set", dt2))
        reportAuto.DataSources.Add(New ReportDataSource("basic_data_set2", dt3))

        previewbytesauto = reportAuto.Render("PDF", Nothing, mimetypeauto, encodingauto, filenameauto, streamsauto, warningsauto)
        ' The file is named after the registration number in the temp folder, so number 42 gives
        ' 42.pdf there. FileMode.Create overwrites any earlier bill for the same number.
        Dim previewfilenameauto As String = IO.Path.Combine(IO.Path.GetTempPath(), orderNumber & ".pdf")
        Try
            Using fstreamauto As New System.IO.FileStream(previewfilenameauto, IO.FileMode.Create)
                fstreamauto.Write(previewbytesauto, 0, previewbytesauto.Length)
            End Using

            ' Passing a file path opens the PDF in whatever program the system has associated with
            ' .pdf files.
            Process.Start(previewfilenameauto)
        Catch ex As Exception
            MessageBox.Show("An error occurred while saving the PDF: " & ex.Message)
        End Try
    End Sub

End Class
