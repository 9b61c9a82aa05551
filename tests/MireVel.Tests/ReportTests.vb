Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' The report PDFs from report_form's three buttons, and the bill and its invoice in bill_generate,
''' for a registration made through the screens, reached as main's Search opens them. Each PDF goes
''' to the generator's default path in the temp folder; none compresses its content streams, so
''' their text is read from the file as it stands. Opening the PDF fails here and shows a message,
''' which the test closes.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own workspace, disposed in Dispose; F only shortens access to MireVel's
    ''' default form instances.
    ''' </summary>
    Private ReadOnly ws As New Workspace()
    Private ReadOnly F As MireVel.My.MyProject.MyForms = MireVel.My.MyProject.Forms

    ''' <summary>
    ''' Shows main before every test and closes any message it raises, so the search and report
    ''' screens can be reached from it.
    ''' </summary>
    Public Sub New()
        MessageBoxes.Closing(Sub() F.main.Show())
    End Sub

    Private Shared Function Temp(name As String) As String
        Return Path.Combine(Path.GetTempPath(), name)
    End Function

    ''' <summary>The text of the PDF at file that click writes, closing the messages it shows (Yes to a question).</summary>
    Private Shared Function Pdf(file As String, click As Action) As String
        ' Deleting first means a file left by an earlier click cannot satisfy the reads below;
        ' File.Delete does nothing if the file is missing.
        IO.File.Delete(file)
        MessageBoxes.Answering(DialogResult.Yes, click)
        ' Latin-1 maps each byte to one character, so the uncompressed text operators such as
        ' "(9.5) Tj" read back as written.
        Return IO.File.ReadAllText(file, Encoding.GetEncoding(28591))
    End Function

    <Fact>
    Public Sub EachReportHoldsThePatientTheReadingsAndTheirFlags()
        Query("insert into basic (com_name, com_last, address) values ('Citylab', 'Diagnostics', '1 Main Road'); insert into category(cat_name) values ('Haematology'), ('Biochemistry'); insert into category_details(cat_name, test, NR, low, high) values ('Haematology', 'Haemoglobin', '12-16', '12', '16'), ('Biochemistry', 'Glucose', '70-110', '70', '110')")
        MessageBoxes.Closing(Sub() Register("Asha Rao"))
        F.main.SearchToolStripMenuItem.PerformClick()
        ClickRow(F.searchform.DataGridView1, 0)
        F.searchform.ReportToolStripMenuItem.PerformClick()
        Dim r = F.testreportedit
        ' A reading of 9.5 on Haemoglobin (12-16) is below low, expecting flag L.
        r.DataGridView1.Rows(0).Cells(4).Value = "9.5"
        r.ComboBox1.SelectedIndex = 1
        ' After switching to the second category, 182 on Glucose (70-110) is above high, expecting
        ' flag H. Exit then saves both readings.
        r.DataGridView1.Rows(0).Cells(4).Value = "182"
        MessageBoxes.Closing(Sub() r.ExitToolStripMenuItem.PerformClick())
        F.searchform.ReportToolStripMenuItem.PerformClick()
        F.testreportedit.ToolStripMenuItem1.PerformClick()
        Dim rf = F.report_form

        ' Button1 prints with the letterhead, so the company name appears along with the patient,
        ' readings and flags.
        Dim withHead = Pdf(Temp("Sample1_1.pdf"), Sub() rf.Button1.PerformClick())
        For Each s In {"(Citylab) Tj", "(Patient Name: Asha Rao) Tj", "(Haemoglobin) Tj", "(9.5) Tj", "(L) Tj", "(182) Tj", "(H) Tj"}
            Assert.Contains(s, withHead)
        Next

        Dim noHead = Pdf(Temp("Sample1_1.pdf"), Sub() rf.Button2.PerformClick())
        For Each s In {"(Patient Name: Asha Rao) Tj", "(Haemoglobin) Tj", "(9.5) Tj", "(L) Tj", "(182) Tj", "(H) Tj"}
            Assert.Contains(s, noHead)
        Next
        ' Button2 prints the same content without the letterhead, so the company name must be
        ' absent.
        Assert.DoesNotContain("Citylab", noHead)

        ' Button3 goes through the LocalReport stub, whose output is "field: value" text, hence
        ' the different strings checked here.
        Dim layout = Pdf(Temp("1.pdf"), Sub() rf.Button3.PerformClick())
        For Each s In {"com_name: Citylab", "cust_name: Asha Rao", "test: Haemoglobin", "reading: 9.5", "flag: L", "reading: 182", "flag: H"}
            Assert.Contains(s, layout)
        Next

        ' A layout named in Company with no file under rpt/ is an error message, not a crash.
        Query("update Basic1 set rptname = 'Missing'")
        ' The message names the missing Missing.rdlc file and is the only message raised.
        Dim texts = MessageBoxes.Closing(Sub() rf.Button3.PerformClick())
        Assert.Contains("Missing.rdlc", Assert.Single(texts))
    End Sub

    <Fact>
    Public Sub LayoutReportWithoutSettingsRowSaysReportConfigNotFound()
        MessageBoxes.Closing(Sub() Register("Asha Rao"))
        Query("DELETE FROM Basic1")
        Dim out = Path.Combine(ws.Folder, "report.pdf")
        ' With no Basic1 row, Run throws the plain message and creates no file at out.
        Dim ex = Assert.Throws(Of Exception)(Sub() MireVel.GeneratePDF.Run(New MireVel.Class1, "1", out, False))
        Assert.Equal("Report config not found", ex.Message)
        Assert.False(File.Exists(out))
    End Sub

    <Fact>
    Public Sub LetterheadRuleRunsBelowItsLastLine()
        Query("insert into basic (com_name, com_last, address, contact, email) values ('Citylab', 'Diagnostics', '1 Main Road', '555 0101', 'lab@example.com'); update Basic1 set tag = 'NABL accredited'")
        Dim out = Path.Combine(ws.Folder, "report.pdf")
        Dim text = Pdf(out, Sub() MireVel.GeneratePDFSample1.Run(New MireVel.Class1, "1", out, False))
        ' The header is all text before the first stroke colour set to grey (0.7 0.7 0.7 RG),
        ' which comes before the rule.
        Dim head = text.Substring(0, text.IndexOf("0.7 0.7 0.7 RG"))
        ' PDF y grows upward, so the smallest Tm y among the header's lines is the lowest line.
        Dim lowestLine = Regex.Matches(head, " (\d+) Tm \(").Cast(Of Match).Min(Function(m) CInt(m.Groups(1).Value))
        ' The first moveto after the grey colour gives the rule's y; for example, if the lowest
        ' line is at y 700, the rule must lie between 0 and 699.
        Dim ruleY = CInt(Regex.Match(text.Substring(head.Length), "\d+ (\d+) m ").Groups(1).Value)
        Assert.InRange(ruleY, 0, lowestLine - 1)
    End Sub

    ''' <summary>
    ''' Rows are added one by one until the reports run onto a second page; under every table
    ''' header, with or without letterhead, the next text is a row.
    ''' </summary>
    <Fact>
    Public Sub ReportsPutRowsUnderEveryTableHeader()
        Dim out = Path.Combine(ws.Folder, "report.pdf")
        Dim pages As New List(Of Integer) From {1, 1}
        ' Each pass adds one row and renders both generators, so every table split across pages
        ' from 1 to 60 rows is checked.
        For n = 1 To 60
            Query("insert into report_detail(reg_no, cat_name, test, reading) values (1, 'Haematology', 'Test " & n & "', '5')")
            For g = 0 To 1
                Dim text = Pdf(out, Sub() If g = 0 Then MireVel.GeneratePDFSample1.Run(New MireVel.Class1, "1", out, False) Else MireVel.GeneratePDF_WLH.Run(New MireVel.Class1, "1", out, False))
                Dim shown = Regex.Matches(text, "\((.*?)\) Tj").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToList()
                For i = 0 To shown.Count - 1
                    ' If "Normal Value" were the last text, shown(i + 1) would throw and fail the
                    ' test, as a header with no row under it should.
                    If shown(i) = "Normal Value" Then Assert.StartsWith("Test ", shown(i + 1))
                Next
                ' "/Type /Page " with its trailing space counts page objects but not "/Type
                ' /Pages". The maximum shows each generator reached a second page.
                pages(g) = Math.Max(pages(g), Regex.Matches(text, "/Type /Page ").Count)
            Next
        Next
        Assert.Equal({2, 2}, pages)
    End Sub

    ''' <summary>A price the database refuses keeps the entry, and a lookup with no test chosen changes nothing.</summary>
    <Fact>
    Public Sub BillKeepsARefusedEntryAndALookupOfNoTest()
        Query("insert into billtest(test, category, price) values ('Haemoglobin', 'Haematology', 200), ('Glucose', 'Biochemistry', 150)")
        MessageBoxes.Closing(Sub() Register("Asha Rao"))
        F.main.SearchToolStripMenuItem.PerformClick()
        ClickRow(F.searchform.DataGridView1, 0)
        Dim b = F.bill_generate
        b.Show()
        b.ComboBox1.SelectedIndex = 0
        b.Button1.PerformClick()
        ' A non-numeric price is refused by the database on save. The message must not be the
        ' success text, and both entry fields must keep their values.
        b.TextBox4.Text = "two hundred"
        Dim refused = MessageBoxes.Closing(Sub() b.Button2.PerformClick())
        Assert.NotEqual("Record Saved", Assert.Single(refused))
        Assert.Equal({"Haemoglobin", "two hundred"}, {b.TextBox2.Text, b.TextBox4.Text})

        b.ComboBox1.SelectedIndex = -1
        ' With no test chosen, Button1 raises one message and leaves the earlier lookup in
        ' TextBox2.
        Assert.Single(MessageBoxes.Closing(Sub() b.Button1.PerformClick()))
        Assert.Equal("Haemoglobin", b.TextBox2.Text)
        ' Neither the refused save nor the empty lookup wrote a bill row.
        Assert.Equal("0", Query("select count(*) from bill"))
    End Sub

    <Fact>
    Public Sub BillTakesTestsAPriceChangedAfterUnlockAndADeleteIntoTheInvoice()
        Query("insert into billtest(test, category, price) values ('Haemoglobin', 'Haematology', 200), ('Glucose', 'Biochemistry', 150), ('Lipid Profile', 'Biochemistry', 600)")
        MessageBoxes.Closing(Sub() Register("Asha Rao"))
        F.main.SearchToolStripMenuItem.PerformClick()
        ClickRow(F.searchform.DataGridView1, 0)
        Dim b = F.bill_generate
        Dim invoice = Pdf(Temp("1.pdf"),
            Sub() InDialog(b, Sub() F.searchform.BillToolStripMenuItem.PerformClick(),
                Sub()
                    For i = 0 To 2
                        b.ComboBox1.SelectedIndex = i
                        b.Button1.PerformClick()
                        b.Button2.PerformClick()
                    Next
                    InDialog(F.frmlock, Sub() b.EditToolStripMenuItem.PerformClick(),
                             Sub()
                                 ' The edit lock opens with code 1234, after which row 1's price
                                 ' (Glucose) can be changed to 175.
                                 F.frmlock.txtunlock.Text = "1234"
                                 F.frmlock.btnunlock.PerformClick()
                             End Sub)
                    b.DataGridView1.Rows(1).Cells(5).Value = 175
                    b.ToolStripMenuItem2.PerformClick()
                    ' A header double click on row 2 deletes Lipid Profile; the Yes that Pdf gives
                    ' answers its question.
                    GetType(DataGridView).GetMethod("OnRowHeaderMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.DataGridView1, {New DataGridViewCellMouseEventArgs(-1, 2, 0, 0, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))})
                    b.PrintInvoiceToolStripMenuItem.PerformClick()
                End Sub))
        For Each s In {"cust_name: Asha Rao", "test: Haemoglobin", "price: 200", "test: Glucose", "price: 175"}
            Assert.Contains(s, invoice)
        Next
        ' The invoice carries the changed price 175, not 150, and no longer lists the deleted
        ' test.
        Assert.DoesNotContain("price: 150", invoice)
        Assert.DoesNotContain("Lipid Profile", invoice)
    End Sub

    ''' <summary>
    ''' The two fixed PDF names live in the shared temp folder, not in the workspace, so they are
    ''' deleted here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(Temp("1.pdf"))
        File.Delete(Temp("Sample1_1.pdf"))
        ws.Dispose()
    End Sub
End Class
