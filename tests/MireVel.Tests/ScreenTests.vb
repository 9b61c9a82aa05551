''' <summary>
''' The lab screens as main opens them: Patient_Entry, searchform with frmlock, testgroup with
''' Add_Category and add_test, and testreportedit. main is shown first, as the program shows it:
''' with no licence signed by the vendor it refuses and opens frmrenewal; once shown, its panel
''' holds the screens its menu opens, as in the program.
''' </summary>
Public Class ScreenTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own Workspace, so every test starts on a freshly built database and a
    ''' temporary current folder; Dispose then closes every form the test left open.
    ''' </summary>
    Private ReadOnly ws As New Workspace()
    ''' <summary>
    ''' These are the project's default form instances: within one test, each property returns the
    ''' same form, so a screen opened through main's menu is the one the test reads.
    ''' </summary>
    Private ReadOnly F As MireVel.My.MyProject.MyForms = MireVel.My.MyProject.Forms

    Public Sub New()
        ' Main is shown inside MessageBoxes.Closing so that any message it raises while starting
        ' is dismissed rather than blocking the test; every test then reaches its screens through
        ' main's menu items.
        MessageBoxes.Closing(Sub() F.main.Show())
    End Sub

    <Fact>
    Public Sub PatientEntryRefusesAnEmptyNameAndSavesARegistration()
        Dim pe = F.Patient_Entry
        ' The date is read from the open form because the saved row ends with the picker's text,
        ' so the expected row never depends on today's date.
        Dim day As String = Nothing
        Dim texts = MessageBoxes.Closing(
            Sub() InDialog(pe, Sub() F.main.ToolStripMenuItem2.PerformClick(),
                           Sub()
                               ' Saving with every field still empty gives the first expected
                               ' message, "Please Enter Patient Name".
                               pe.btnsave.PerformClick()
                               pe.txtsample.Text = "S7"
                               pe.txtname.Text = "Ann Lee"
                               pe.txtage.Text = "34"
                               pe.cmbsex.Text = "Female"
                               pe.txtaddress.Text = "Hill Road"
                               pe.txtcontact.Text = "5550101"
                               pe.txtref.Text = "Dr Rao"
                               day = pe.DateTimePicker1.Text
                               pe.btnsave.PerformClick()
                               ' Closing the dialog lets InDialog's open call return; without it
                               ' the modal form would never finish.
                               pe.btnclose.PerformClick()
                           End Sub))
        ' Reg. No. 1 holds because the Workspace database starts empty.
        Assert.Equal({"Please Enter Patient Name", "Record Saved. Reg. No. 1"}, texts)
        ' Query joins the fields with |, so this single line is the one report_master row with its
        ' columns in table order.
        Assert.Equal("1|S7|Ann Lee|34|Female|Hill Road|5550101|Dr Rao|" & day, Query("select * from report_master"))
    End Sub

    <Fact>
    Public Sub SearchFiltersByNameAndChoosesTheClickedRegistration()
        MessageBoxes.Closing(Sub()
                                 Register("Ann Lee")
                                 Register("Bob Stone")
                             End Sub)
        ' The search screen is opened only after both registrations exist (reg nos 1 and 2), so
        ' its grid lists both.
        F.main.SearchToolStripMenuItem.PerformClick()
        Dim s = F.searchform
        Assert.Equal({"Select Report First"}, MessageBoxes.Closing(Sub() s.ReportToolStripMenuItem.PerformClick()))
        ' "sto" matches only "Bob Stone", and only when matching ignores case; the one remaining
        ' row shows that it does.
        s.TextBox2.Text = "sto"
        Assert.Equal(1, s.DataGridView1.Rows.Count)
        ' ClickRow raises the grid's CellClick for column 0, so choosing the row fills TextBox1
        ' with its reg no, 2.
        ClickRow(s.DataGridView1, 0)
        Assert.Equal("2", s.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub UnlockWithTheCodeThenUpdateAndDeleteTheRegistration()
        MessageBoxes.Closing(Sub()
                                 Register("Ann Lee")
                                 Register("Bob Stone")
                             End Sub)
        ' Detail and bill rows are seeded so the delete below can be checked against the rows that
        ' depend on a registration.
        Query("insert into report_detail(reg_no, test) values (1, 'HB'), (2, 'HB'); insert into bill(reg_no, test) values (1, 'HB')")
        F.main.SearchToolStripMenuItem.PerformClick()
        Dim s = F.searchform
        ' The unlock helper opens frmlock modally from the search screen, types the code and
        ' presses unlock.
        Dim unlock = Sub(code As String) InDialog(F.frmlock, Sub() s.UnlockToolStripMenuItem.PerformClick(),
                                                   Sub()
                                                       F.frmlock.txtunlock.Text = code
                                                       F.frmlock.btnunlock.PerformClick()
                                                   End Sub)
        ' A wrong code leaves both editing items disabled.
        Assert.Equal({"Wrong Code"}, MessageBoxes.Closing(Sub() unlock("4321")))
        Assert.False(s.DeleteToolStripMenuItem.Enabled)
        Assert.False(s.UpdateToolStripMenuItem.Enabled)
        MessageBoxes.Closing(Sub() unlock("1234"))
        Assert.True(s.DeleteToolStripMenuItem.Enabled)

        ' Newest first: row 0 is reg no 2, row 1 reg no 1.
        s.DataGridView1.Rows(0).Cells(2).Value = "Robert Stone"
        ' Update saves the edited name from column 2 of the chosen row.
        Assert.Equal({"Record Updated"}, MessageBoxes.Closing(Sub() s.UpdateToolStripMenuItem.PerformClick()))
        Assert.Equal("Robert Stone", Query("select cust_name from report_master where reg_no = 2"))

        ClickRow(s.DataGridView1, 1)
        ' Answering replies Yes to the confirmation, so the delete goes ahead.
        Assert.Equal({"Are you sure to Delete ?", "Succesfully Deleted"}, MessageBoxes.Answering(DialogResult.Yes, Sub() s.DeleteToolStripMenuItem.PerformClick()))
        ' Traced: only reg no 2 remains, giving "2"; reg no 2 keeps its one detail row, giving
        ' "1"; reg no 1's detail row and its bill row add up to 0, so the delete removed both.
        Assert.Equal("2|1|0", Query("select group_concat(reg_no), (select count(*) from report_detail where reg_no = 2), (select count(*) from report_detail where reg_no = 1) + (select count(*) from bill) from report_master"))
    End Sub

    <Fact>
    Public Sub CategoriesAndTestsAddedAreShownInTestGroup()
        F.main.TestGroupToolStripMenuItem.PerformClick()
        Dim texts = MessageBoxes.Closing(
            Sub()
                Dim c = F.Add_Category
                InDialog(c, Sub() F.testgroup.ADDCATEGORYToolStripMenuItem.PerformClick(),
                         Sub()
                             ' The first click has an empty name, the second saves it, and the
                             ' third repeats the same name and gives "Duplicate Record Found";
                             ' Button2 then closes the dialog.
                             c.Button1.PerformClick()
                             c.TextBox1.Text = "Haematology"
                             c.Button1.PerformClick()
                             c.TextBox1.Text = "Haematology"
                             c.Button1.PerformClick()
                             c.Button2.PerformClick()
                         End Sub)
                Dim t = F.add_test
                InDialog(t, Sub() F.testgroup.ADDTESTToolStripMenuItem.PerformClick(),
                         Sub()
                             ' An empty test name gives the "Please Select Category" message
                             ' before a valid test is saved.
                             t.Button1.PerformClick()
                             t.TextBox1.Text = "HB"
                             t.TextBox2.Text = "12-16 g/dl"
                             t.TextBox3.Text = "12"
                             t.TextBox4.Text = "16"
                             t.Button1.PerformClick()
                             t.Button2.PerformClick()
                         End Sub)
            End Sub)
        Assert.Equal({"Please Enter Category Name", "Category Saved", "Duplicate Record Found",
                      "Please Select Category and Enter Test Name", "Test Saved"}, texts)
        Dim g = F.testgroup
        ' The test group screen is the first control in main's panel, which is where main places
        ' the screens its menu opens.
        Assert.Same(g, F.main.Panel1.Controls(0))
        Assert.Equal("Haematology", g.ComboBox1.Text)
        Dim row = g.DataGridView1.Rows(0).Cells
        ' Cells 2 to 5 hold the test name, normal range, low and high.
        Assert.Equal({"HB", "12-16 g/dl", "12", "16"}, {row(2).Value, row(3).Value, row(4).Value, row(5).Value})
    End Sub

    <Fact>
    Public Sub ReadingsAreFlaggedSavedAndShownAgain()
        ' HIV has empty low and high values, so its flag has to come from the reading text rather
        ' than a number.
        Query("insert into category(cat_name) values ('Haem'); insert into category_details(cat_name, test, NR, low, high) values ('Haem', 'HB', '12-16', '12', '16'), ('Haem', 'WBC', '4-11', '4', '11'), ('Haem', 'HIV', 'Non Reactive', '', '')")
        MessageBoxes.Closing(Sub() Register("Ann Lee"))
        ' With no report chosen, the report screen shows both messages but still opens in main's
        ' panel.
        Assert.Equal({"Select Report First", "No Record Found"}, MessageBoxes.Closing(Sub() F.main.TestReportToolStripMenuItem.PerformClick()))
        Assert.Same(F.testreportedit, F.main.Panel1.Controls(0))
        F.testreportedit.EToolStripMenuItem.PerformClick()

        ' Row 0 is the only registration, Ann Lee, reg no 1.
        ClickRow(F.searchform.DataGridView1, 0)
        F.searchform.ReportToolStripMenuItem.PerformClick()
        Dim r = F.testreportedit
        Assert.Equal("Ann Lee", r.txtpatient.Text)
        Dim readings = {"10", "12", "Reactive"}
        For i = 0 To 2
            r.DataGridView1.Rows(i).Cells(4).Value = readings(i)
        Next
        ' Traced: 10 is below the low of 12, giving L; 12 is above the high of 11, giving H;
        ' "Reactive" differs from "Non Reactive", giving +.
        Assert.Equal({"L", "H", "+"}, r.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells(6).Value))
        ' Exit saves the readings, so report_detail gains the three rows in grid order.
        Assert.Equal({"Report Updated"}, MessageBoxes.Closing(Sub() r.ExitToolStripMenuItem.PerformClick()))
        Assert.Equal("1|HB|10|L;1|WBC|12|H;1|HIV|Reactive|+", Query("select reg_no, test, reading, flag from report_detail order by rp_id"))

        ' Reopening the report reads the saved rows back into DataGridView3, where columns 4, 5
        ' and 7 hold the test, reading and flag.
        F.searchform.ReportToolStripMenuItem.PerformClick()
        Dim shown = F.testreportedit.DataGridView3.Rows.Cast(Of DataGridViewRow).Select(Function(x) x.Cells(4).Value & " " & x.Cells(5).Value & " " & x.Cells(7).Value)
        Assert.Equal({"HB 10 L", "WBC 12 H", "HIV Reactive +"}, shown)
    End Sub

    <Fact>
    Public Sub CompanySettingsLoadAndSaveAddingMissingBasic1Columns()
        ' The logo2 column is dropped, so the save below can succeed only if the Company screen
        ' adds the column back.
        Query("INSERT INTO basic (com_name, proprietor) VALUES ('Citylab', 'Dr Old'); ALTER TABLE Basic1 DROP COLUMN logo2")
        Dim co = F.Company
        Dim loaded As String = Nothing
        Dim texts = MessageBoxes.Closing(
            Sub() InDialog(co, Sub() F.main.CompanyInfoToolStripMenuItem.PerformClick(),
                           Sub()
                               loaded = co.txtproprietor.Text & " " & co.txtreport.Text
                               co.txtproprietor.Text = "Dr New"
                               co.txtreport.Text = "Lab2"
                               co.txtLogo2Path.Text = "seal.png"
                               co.UPDATEToolStripMenuItem.PerformClick()
                           End Sub))
        Assert.Equal("Dr Old Default", loaded)
        Assert.Equal({"Updated!"}, texts)
        ' The two statements' outputs are joined by ";"; reading logo2 at all shows the column was
        ' restored.
        Assert.Equal("Dr New;Lab2|seal.png", Query("select proprietor from basic; select rptname, logo2 from Basic1"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ws.Dispose()
    End Sub
End Class
