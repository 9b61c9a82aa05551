' Stands in for Microsoft.Reporting.WinForms (the RDLC report viewer and its local renderer), which
' no package registry here serves. Only the members the program calls. Render("PDF") reads the
' .rdlc at ReportPath and writes a plain PDF listing, for each data set the layout names, its
' fields row by row from the table supplied under that name.
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Text
Imports System.Xml

Namespace Global.Microsoft.Reporting.WinForms

    Public Class Warning
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As DataTable

        Public Sub New(name As String, dataSourceValue As DataTable)
            Me.Name = name
            Value = dataSourceValue
        End Sub
    End Class

    Public Class ReportViewer
        Inherits Control

        ''' <summary>
        ''' RefreshReport here only repaints the control and never draws LocalReport, while the real
        ''' viewer processes and shows the report.
        ''' </summary>
        Public ReadOnly Property LocalReport As New LocalReport

        Public Sub RefreshReport()
            Invalidate()
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportPath As String
        Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)

        ''' <summary>
        ''' deviceInfo is ignored and any format other than PDF throws here, while the real
        ''' LocalReport.Render also renders formats such as Excel, Word and Image and applies the
        ''' deviceInfo settings.
        ''' </summary>
        Public Function Render(format As String, deviceInfo As String, ByRef mimeType As String, ByRef encoding As String,
                               ByRef fileNameExtension As String, ByRef streams As String(), ByRef warnings As Warning()) As Byte()
            If format <> "PDF" Then Throw New NotSupportedException("Rendering extension not supported: " & format)
            Dim rdl As New XmlDocument
            rdl.Load(ReportPath)
            Dim lines As New List(Of String) From {Path.GetFileNameWithoutExtension(ReportPath)}
            For Each ds As XmlElement In rdl.GetElementsByTagName("DataSet")
                Dim name = ds.GetAttribute("Name")
                Dim src = DataSources.FirstOrDefault(Function(s) s.Name = name)
                If src Is Nothing Then Throw New InvalidOperationException("A data source instance has not been supplied for the data source '" & name & "'.")
                lines.Add("")
                lines.Add(name)
                For Each row As DataRow In src.Value.Rows
                    Dim line = ""
                    For Each f As XmlElement In ds.GetElementsByTagName("Field")
                        Dim cell = f.GetAttribute("Name") & ": " & row(f("DataField").InnerText).ToString()
                        If line.Length > 0 AndAlso line.Length + cell.Length > 110 Then
                            lines.Add(line)
                            line = "    "
                        End If
                        line &= cell & "   "
                    Next
                    lines.Add(line)
                Next
            Next
            mimeType = "application/pdf"
            encoding = Nothing
            fileNameExtension = "pdf"
            streams = {}
            warnings = {}
            Return Pdf(lines)
        End Function

        ' PDF 1.4 with the standard Type1 font Helvetica: catalog, page tree, font, then a page and
        ' its content stream for each 60 lines, and the cross-reference table.
        Private Shared Function Pdf(lines As List(Of String)) As Byte()
            Dim latin1 = Encoding.GetEncoding(28591)
            Dim ms As New MemoryStream
            Dim offsets As New List(Of Long)
            Dim put = Sub(s As String)
                          Dim b = latin1.GetBytes(s)
                          ms.Write(b, 0, b.Length)
                      End Sub
            Dim obj = Sub(s As String)
                          offsets.Add(ms.Position)
                          put(offsets.Count & " 0 obj" & vbLf & s & vbLf & "endobj" & vbLf)
                      End Sub
            Dim pages = Enumerable.Range(0, (lines.Count + 59) \ 60).Select(Function(p) lines.Skip(p * 60).Take(60)).ToList()
            put("%PDF-1.4" & vbLf)
            obj("<< /Type /Catalog /Pages 2 0 R >>")
            obj("<< /Type /Pages /Kids [" & String.Join(" ", Enumerable.Range(0, pages.Count).Select(Function(p) (4 + 2 * p) & " 0 R")) & "] /Count " & pages.Count & " >>")
            obj("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            For Each pg In pages
                Dim text = "BT /F1 9 Tf 12 TL 36 818 Td" & String.Concat(pg.Select(Function(l) vbLf & "(" & l.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)") & ") '")) & vbLf & "ET"
                obj("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /Font << /F1 3 0 R >> >> /Contents " & (offsets.Count + 2) & " 0 R >>")
                obj("<< /Length " & latin1.GetByteCount(text) & " >>" & vbLf & "stream" & vbLf & text & vbLf & "endstream")
            Next
            Dim xref = ms.Position
            put("xref" & vbLf & "0 " & (offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf & String.Concat(offsets.Select(Function(o) o.ToString("0000000000") & " 00000 n " & vbLf)))
            put("trailer" & vbLf & "<< /Size " & (offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF")
            Return ms.ToArray()
        End Function
    End Class

End Namespace
