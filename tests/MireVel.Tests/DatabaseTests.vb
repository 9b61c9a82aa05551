Imports System.Data
Imports System.IO.Compression
Imports System.Reflection

''' <summary>
''' The lab database through the program's own code: the Excel import (loaddata), frmmanagebill,
''' and the Access SQL the screens rely on. OleDb types are reached through MireVel's assembly,
''' since System.Data names the same types.
''' </summary>
Public Class DatabaseTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each test, so each test gets its own Workspace and Class1;
    ''' Dispose disposes the workspace when the test ends.
    ''' </summary>
    Private ReadOnly ws As New Workspace()
    Private ReadOnly db As New MireVel.Class1()

    Private Function Command(sql As String, values As Object()) As Object
        Dim cmd As Object = Activator.CreateInstance(db.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql, db.con)
        For Each v In values
            cmd.Parameters.AddWithValue("@p", v)
        Next
        Return cmd
    End Function

    ''' <summary>
    ''' Opens db.con only around the single statement, so the next helper call finds the connection
    ''' closed again.
    ''' </summary>
    Private Sub Exec(sql As String, ParamArray values As Object())
        db.con.Open()
        Command(sql, values).ExecuteNonQuery()
        db.con.Close()
    End Sub

    ''' <summary>
    ''' Rows does not open db.con itself, because the adapter's Fill opens a closed connection and
    ''' closes it afterwards. Each call returns the rows of a fresh DataTable.
    ''' </summary>
    Private Function Rows(sql As String, ParamArray values As Object()) As DataRowCollection
        Dim t As New DataTable()
        Activator.CreateInstance(db.GetType().Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"), Command(sql, values)).Fill(t)
        Return t.Rows
    End Function

    ''' <summary>A minimal .xlsx: one sheet of inline strings and numbers.</summary>
    Private Shared Sub WriteWorkbook(path As String, sheet As String, cells As Object()())
        ' Each inner array becomes a row and each value a cell, in order, with no cell references.
        ' Nothing gives an empty <c/>, a String an inline string, and anything else a number
        ' written in the invariant culture. For example, 17.2 is written as <v>17.2</v> whatever
        ' the test machine's locale is.
        Dim data = String.Concat(cells.Select(Function(r) "<row>" & String.Concat(r.Select(Function(v) If(v Is Nothing, "<c/>", If(TypeOf v Is String, "<c t=""inlineStr""><is><t>" & v & "</t></is></c>", "<c><v>" & Convert.ToString(v, Globalization.CultureInfo.InvariantCulture) & "</v></c>")))) & "</row>"))
        Const rel = "http://schemas.openxmlformats.org/officeDocument/2006/relationships"
        ' These are the five parts a reader needs: the content types, the root relationship to the
        ' workbook, the workbook naming the one sheet (its sheet argument), the workbook's
        ' relationship to sheet1, and the sheet data.
        Dim parts As New Dictionary(Of String, String) From {
            {"[Content_Types].xml", "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>"},
            {"_rels/.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""r1"" Type=""" & rel & "/officeDocument"" Target=""xl/workbook.xml""/></Relationships>"},
            {"xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""" & rel & """><sheets><sheet name=""" & sheet & """ sheetId=""1"" r:id=""r1""/></sheets></workbook>"},
            {"xl/_rels/workbook.xml.rels", "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""r1"" Type=""" & rel & "/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>"},
            {"xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData>" & data & "</sheetData></worksheet>"}}
        ' Each part is written through a StreamWriter as UTF-8. The inner Using closes each entry
        ' before the next one is created, and the outer Using finishes the archive.
        Using zip As New ZipArchive(File.Create(path), ZipArchiveMode.Create)
            For Each p In parts
                Using w As New StreamWriter(zip.CreateEntry(p.Key).Open())
                    w.Write(p.Value)
                End Using
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ImportCountsRowsAndStoresMatchedReadingsWithLimitsAndFlag()
        ' The limits 12 and 16 are the ones the import copies into the inserted row, along with
        ' the flag.
        Exec("INSERT INTO category_details (cat_name, test, NR, low, high) VALUES ('Haem', 'HB', '12-16', '12', '16')")
        Exec("INSERT INTO report_master (Sample_ID, cust_name, r_date) VALUES ('S1', 'Ann', 'Tuesday, October 7, 2025')")
        Exec("INSERT INTO report_master (Sample_ID, cust_name, r_date) VALUES ('S2', 'Bob', 'Tuesday, October 7, 2025')")
        ' This existing HB reading for reg_no 2 (the second report_master row) makes the S2 line
        ' of the workbook a duplicate.
        Exec("INSERT INTO report_detail (reg_no, test, reading) VALUES (2, 'HB', '14')")
        Dim book = Path.Combine(ws.Folder, "results.xlsx")
        ' The finish time falls on the same day as both report_master rows' r_date, given as an
        ' Excel serial number from ToOADate.
        Dim finish = New DateTime(2025, 10, 7, 10, 30, 0).ToOADate()
        ' Of the four data rows, S1/HB is new and matched, S2/HB repeats reg 2's reading, S9 has
        ' no report_master row, and S1/WBC has no Conc. The expected counts show that this last
        ' row falls under neither skip count.
        WriteWorkbook(book, "MainData", {
            New Object() {"Sample ID", "Assay", "Conc", "Finish Time"},
            New Object() {"S1", "HB", 17.2, finish},
            New Object() {"S2", "HB", 13, finish},
            New Object() {"S9", "HB", 10, finish},
            New Object() {"S1", "WBC", Nothing, finish}})

        ' loaddata asks for the workbook with an OpenFileDialog.
        Dim texts = Screens.Picking(book, Sub() Call New MireVel.loaddata().Execute(New Form(), New MireVel.Class1()))

        ' The whole summary is one message, lines joined by NewLine, so exactly one text is
        ' expected.
        Assert.Equal({String.Join(Environment.NewLine, "Data import completed.", "Total rows: 4", "Matched Sample/Date: 2", "Inserted: 1",
                                  "Skipped (no match): 1", "Skipped (duplicate): 1", "Errors: 0")}, texts)
        Dim detail = Rows("SELECT reg_no, cd_id, cat_name, test, reading, NR, flag, low, high FROM report_detail ORDER BY rp_id")
        Assert.Equal(2, detail.Count)
        ' Ordered by rp_id, row 0 is the one inserted above and row 1 is the import's. The
        ' import's row has reg_no 1 (S1), cd_id 1, and flag H because 17.2 is above high 16.
        Assert.Equal({1L, 1L, "Haem", "HB", "17.2", "12-16", "H", "12", "16"}, detail(1).ItemArray)
    End Sub

    <Fact>
    Public Sub ParametersBindByPositionNotByName()
        Exec("INSERT INTO report_master (Sample_ID, r_date) VALUES ('S1', 'Monday, October 6, 2025')")
        Exec("INSERT INTO report_master (Sample_ID, r_date) VALUES ('S1', 'Tuesday, October 7, 2025')")
        ' The placeholder names differ from each other and from @p; the values bind in order. Only
        ' the second S1 row (reg_no 2) matches both, and it comes back as a Long.
        Dim found = Rows("SELECT reg_no FROM report_master WHERE Sample_ID = @Sample_ID AND r_date = @r_date", "S1", "Tuesday, October 7, 2025")
        Assert.Equal(2L, found.Cast(Of DataRow)().Single()(0))
    End Sub

    <Fact>
    Public Sub InsertSelectStarCopiesColumnsByName()
        ' testreportedit's template copy, reg no stamp and save, in its own SQL.
        Exec("INSERT INTO category_details (cat_name, test, NR, low, high) VALUES ('Haem', 'HB', '12-16', '12', '16')")
        Exec("INSERT INTO category_details (cat_name, test, NR, low, high) VALUES ('Haem', 'WBC', '4-11', '4', '11')")
        ' This is Access's DELETE * form, as the screens write it, which must run as-is against
        ' the test database.
        Exec("DELETE * from temp_details")
        Exec("INSERT INTO temp_details select * from category_details")
        ' The string "7" is stored in the integer reg_no column and read back as 7L.
        Exec("Update temp_details set reg_no=@reg_no", "7")
        ' Only cd_id 1 (HB) gets a reading. WBC's reading stays null, so the filter reading > ''
        ' leaves it out and one row is copied.
        Exec("Update temp_details set reading=@reading, flag=@flag Where cd_id=@cd_id", "18", "H", 1)
        Exec("INSERT INTO report_detail Select * FROM temp_details WHERE reading > '';")
        Dim detail = Rows("SELECT * FROM report_detail")
        Assert.Equal(1, detail.Count)
        ' The report_detail row has rp_id 1, then the template's columns with reg_no 7 and the
        ' reading and flag set above.
        Assert.Equal({1L, 7L, 1L, "Haem", "HB", "18", "12-16", "H", "12", "16"}, detail(0).ItemArray)
    End Sub

    <Fact>
    Public Sub ManageBillUpdatesPricesAndDeletesARow()
        Exec("INSERT INTO billtest (test, category, price) VALUES ('CBC', 'Haem', 150)")
        Exec("INSERT INTO billtest (test, category, price) VALUES ('LFT', 'Bio', 400)")
        Dim form = MireVel.My.MyProject.Forms.frmmanagebill
        form.Show()
        Dim grid = form.DataGridView1
        ' Only the test and price columns are visible. Cell indexes below still count the hidden
        ' ones, so Cells(3) is the price.
        Assert.Equal({"INVESTIGATION", "PRICE"}, grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))

        grid.Rows(0).Cells(3).Value = 175
        ' Clearing row 1's test cell to DBNull is saved as the text "0", as the next query
        ' expects.
        grid.Rows(1).Cells(1).Value = DBNull.Value
        Assert.Equal({"Record Updated"}, MessageBoxes.Closing(Sub() form.ExitToolStripMenuItem.PerformClick()))
        Assert.Equal({"CBC", "175", "0", "400"}, Rows("SELECT test, price FROM billtest ORDER BY ID").Cast(Of DataRow)().SelectMany(Function(r) {r(0).ToString(), r(1).ToString()}))

        ' OnRowHeaderMouseDoubleClick is protected, so the test calls it by reflection. Column -1
        ' with row 0 is a double click on the first row's header.
        Dim onHeader = GetType(DataGridView).GetMethod("OnRowHeaderMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim texts = MessageBoxes.Answering(DialogResult.Yes, Sub() onHeader.Invoke(grid, {New DataGridViewCellMouseEventArgs(-1, 0, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))}))
        Assert.Equal({"Are you sure to Delete ?", "Succesfully Deleted"}, texts)
        ' Answering Yes deletes CBC, leaving only the row whose test became "0", both in the table
        ' and in the grid.
        Assert.Equal("0", Rows("SELECT test FROM billtest").Cast(Of DataRow)().Single()(0))
        Assert.Equal(1, grid.Rows.Count)
    End Sub

    ''' <summary>
    ''' Disposes the workspace after each test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ws.Dispose()
    End Sub
End Class
