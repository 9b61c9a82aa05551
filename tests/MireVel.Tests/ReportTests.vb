Imports System.Diagnostics
Imports System.Text

''' <summary>
''' The report PDFs (GeneratePDFSample1, GeneratePDF_WLH, GeneratePDF through rpt/Default.rdlc)
''' for a registration with readings in two categories. None of the three compresses its
''' content streams, so their text is read from the file as it stands.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    Private ReadOnly ws As New Workspace()
    Private ReadOnly SQL As New MireVel.Class1

    Private Sub Exec(query As String)
        Dim p = Process.Start(New ProcessStartInfo("sqlite3", """D:/LabDatabase/LabData.accdb"" """ & query & """") With {.UseShellExecute = False})
        p.WaitForExit()
        Assert.Equal(0, p.ExitCode)
    End Sub

    Private Function Pdf(generate As Action(Of String)) As String
        Dim out = Path.Combine(ws.Folder, "report.pdf")
        File.Delete(out)
        generate(out)
        Return File.ReadAllText(out, Encoding.GetEncoding(28591))
    End Function

    ' The registration is written straight into the database: Patient_Entry and testreportedit
    ' are not in this build yet.
    Private Sub Registration()
        Exec("INSERT INTO basic (com_name, com_last, address) VALUES ('Citylab', 'Diagnostics', '1 Main Road')")
        Exec("INSERT INTO report_master (Sample_ID, cust_name, age, sex, r_date) VALUES ('S-7', 'Asha Rao', '34', 'Female', 'Monday, 1 June 2026')")
        Exec("INSERT INTO report_detail (reg_no, cd_id, cat_name, test, reading, NR, flag, low, high) VALUES (1, 1, 'Haematology', 'Haemoglobin', '9.5', '12-16', 'L', '12', '16')")
        Exec("INSERT INTO report_detail (reg_no, cd_id, cat_name, test, reading, NR, flag, low, high) VALUES (1, 2, 'Biochemistry', 'Glucose', '182', '70-110', 'H', '70', '110')")
    End Sub

    <Fact>
    Public Sub EachReportHoldsThePatientTheReadingsAndTheirFlags()
        Registration()

        Dim withHead = Pdf(Sub(out) MireVel.GeneratePDFSample1.Run(SQL, "1", out, False))
        For Each s In {"(Citylab) Tj", "(Patient Name: Asha Rao) Tj", "(Haemoglobin) Tj", "(9.5) Tj", "(L) Tj", "(182) Tj", "(H) Tj"}
            Assert.Contains(s, withHead)
        Next

        Dim noHead = Pdf(Sub(out) MireVel.GeneratePDF_WLH.Run(SQL, "1", out, False))
        For Each s In {"(Patient Name: Asha Rao) Tj", "(Haemoglobin) Tj", "(9.5) Tj", "(L) Tj", "(182) Tj", "(H) Tj"}
            Assert.Contains(s, noHead)
        Next
        Assert.DoesNotContain("Citylab", noHead)

        Dim layout = Pdf(Sub(out) MireVel.GeneratePDF.Run(SQL, "1", out, False))
        For Each s In {"com_name: Citylab", "cust_name: Asha Rao", "test: Haemoglobin", "reading: 9.5", "flag: L", "reading: 182", "flag: H"}
            Assert.Contains(s, layout)
        Next
    End Sub

    <Fact>
    Public Sub LayoutReportWithoutSettingsRowSaysReportConfigNotFound()
        Registration()
        Exec("DELETE FROM Basic1")
        Dim ex = Assert.Throws(Of Exception)(Sub() MireVel.GeneratePDF.Run(SQL, "1", Path.Combine(ws.Folder, "report.pdf"), False))
        Assert.Equal("Report config not found", ex.Message)
        Assert.False(File.Exists(Path.Combine(ws.Folder, "report.pdf")))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ws.Dispose()
    End Sub
End Class
