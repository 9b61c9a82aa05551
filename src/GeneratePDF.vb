' Builds a PDF receipt for one registration number. It loads three tables over the shared OleDb
' connection, then chooses an RDLC report file named in the config table. It renders the report to
' PDF, writes the bytes to disk and can open the file afterwards. The connection is opened and
' closed inside the call, so it must not already be open.
Imports System.IO
Imports Microsoft.Reporting.WinForms
Imports System.Data.OleDb

Public Class GeneratePDF
  Public Shared Sub Run(sql As Class1, reg_no As String, Optional outputPath As String = Nothing, Optional openAfter As Boolean = True)
    Dim tbl_reciept As New DataTable
    Dim tbl_basic As New DataTable
    Dim tbl_config As New DataTable

    Try
      sql.con.Open()

      Using cmd As New OleDbCommand("Select * from Query1 where reg_no = @reg_no", sql.con)
        cmd.Parameters.AddWithValue("@reg_no", reg_no)
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(tbl_reciept)
      End Using

      Using cmd As New OleDbCommand("Select * from basic", sql.con)
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(tbl_basic)
      End Using

      Using cmd As New OleDbCommand("Select * from basic1", sql.con)
        Dim da As New OleDbDataAdapter(cmd)
        da.Fill(tbl_config)
      End Using
    Finally
      If sql.con.State = ConnectionState.Open Then
        sql.con.Close()
      End If
    End Try

    If tbl_config.Rows.Count = 0 Then
      Throw New Exception("Report config not found")
    End If

    ' Column 6 of the first config row names the report. For example, "receipt" resolves to
    ' rpt\receipt.rdlc under the application's base directory.
    Dim rpt_name As String = tbl_config.Rows(0)(6).ToString()

    Dim lr As New LocalReport()

    lr.ReportPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "rpt", rpt_name & ".rdlc")

    ' These names are the dataset names the RDLC file binds to.
    lr.DataSources.Add(New ReportDataSource("DataSet1", tbl_reciept))
    lr.DataSources.Add(New ReportDataSource("basic_data_set", tbl_basic))
    lr.DataSources.Add(New ReportDataSource("basic_data_set2", tbl_config))

    Dim mimeType As String = Nothing
    Dim encoding As String = Nothing
    Dim fileNameExtension As String = Nothing
    Dim streamids() As String = Nothing
    Dim warnings() As Warning = Nothing

    Dim pdf As Byte() = lr.Render("PDF", Nothing, mimeType, encoding, fileNameExtension,
                                  streamids, warnings)

    ' With no path given, reg_no "A12" goes to the temp folder as A12.pdf. FileMode.Create
    ' overwrites an earlier file of that name.
    Dim outPath As String = If(String.IsNullOrEmpty(outputPath), Path.Combine(Path.GetTempPath(), reg_no & ".pdf"), outputPath)

    Using fs As New FileStream(outPath, FileMode.Create)
      fs.Write(pdf, 0, pdf.Length)
    End Using

    ' Starts the written file so the system's associated viewer opens it.
    If openAfter Then
      Process.Start(outPath)
    End If
  End Sub
End Class
