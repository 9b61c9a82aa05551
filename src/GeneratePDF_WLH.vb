Imports System.Data.OleDb
Imports System.IO
Imports System.Text

''' <summary>
''' Writes a PDF 1.4 file by hand: layout is emitted as content-stream operators in points with the
''' origin at the bottom left, so y decreases as the page fills.
''' </summary>
Public Class GeneratePDF_WLH

    ''' <summary>
    ''' Loads one registration, lays out all pages into one buffer, then writes objects, xref and
    ''' trailer. reg_no names the default output file and is printed in every page header.
    ''' </summary>
    Public Shared Sub Run(sql As Class1, reg_no As String, Optional outputPath As String = Nothing, Optional openAfter As Boolean = True)

        ' ----- load data into data tables -----
        Dim dt_patient As New DataTable
        Dim dt_report As New DataTable
        Dim dt_lablogo As New DataTable
        Dim dt_footer As New DataTable

        ' ----- load data into separate DataTables (do DB access inside a short try/finally) -----
        Try
            ' The Finally closes the shared connection even when a query throws, but the exception
            ' still reaches the caller.
            sql.con.Open()

            ' patient master
            Using sa As New OleDbCommand("SELECT reg_no, cust_name, age, sex, address, contact, refferedby, r_date FROM report_master WHERE reg_no = @reg_no", sql.con)
                ' OleDb binds parameters by position, so the name is only a label here.
                sa.Parameters.AddWithValue("@reg_no", reg_no)
                Dim da As New OleDbDataAdapter(sa)
                da.Fill(dt_patient)
            End Using

            ' report rows
            Using sr As New OleDbCommand("SELECT rp_id, cat_name, test, reading, nr, flag FROM report_detail WHERE reg_no = @reg_no ORDER BY rp_id ASC", sql.con)
                sr.Parameters.AddWithValue("@reg_no", reg_no)
                Dim da As New OleDbDataAdapter(sr)
                da.Fill(dt_report)
            End Using
            ' client info 
            Using sc As New OleDbCommand("SELECT * FROM basic", sql.con)
                Dim da As New OleDbDataAdapter(sc)
                da.Fill(dt_lablogo)
            End Using
            ' Report Setting
            Using se As New OleDbCommand("SELECT * FROM basic1", sql.con)
                Dim da As New OleDbDataAdapter(se)
                da.Fill(dt_footer)
            End Using
        Finally
            ' Closing here keeps the shared connection free during layout and file I/O.
            If sql.con.State = ConnectionState.Open Then sql.con.Close()
        End Try
        ' ----- close connection before doing file I/O / assembly work -----

        ' ----- extract test / patient fields (handle null) -----
        Dim patientName As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("cust_name")), "")
        Dim age As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("age")), "")
        Dim sex As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("sex")), "")
        Dim contact As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("contact")), "")
        Dim rdate As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("r_date")), "")
        Dim address As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("address")), "")
        Dim ref As String = If(dt_patient.Rows.Count > 0, Convert.ToString(dt_patient.Rows(0)("refferedby")), "")
        ' Format rdate to dd-MMM-yy (Report Date)
        Dim rdateDisplay As String = rdate
        Dim parsedR As DateTime
        ' TryParse uses the current culture; text that does not parse is shown unchanged.
        If DateTime.TryParse(rdate, parsedR) Then
            ' Month abbreviations follow the current culture.
            rdateDisplay = parsedR.ToString("dd-MMM-yy")
        End If
        ' Only the first row of basic1 is used; the legal, sign and rptname1 columns must exist,
        ' or reading them throws.
        Dim legal As String = If(dt_footer.Rows.Count > 0, Convert.ToString(dt_footer.Rows(0)("legal")), "")
        Dim sign As String = If(dt_footer.Rows.Count > 0, Convert.ToString(dt_footer.Rows(0)("sign")), "")

        ' ----- layout parameters (points) -----
        Dim sb As New StringBuilder()
        Dim pageLeft As Integer = 40     ' left margin (points)
        Dim pageRight As Integer = 595   ' right coordinate for right edge (A4 width in points)
        Dim pageRightMargin As Integer = 40 ' margin for right edge
        ' 595 - 40 - 40 = 515 points usable; pageCenter is 40 + 257 = 297.
        Dim usableWidth As Integer = pageRight - pageLeft - pageRightMargin
        Dim pageCenter As Integer = pageLeft + usableWidth \ 2
        Dim pageBottom As Integer = 842

        ' header height (in cm -> in points) read from database if present, fallback to 36 points
        Dim headerMm As Double = 0
        If dt_footer.Rows.Count > 0 AndAlso Not IsDBNull(dt_footer.Rows(0)("rptname1")) Then
            ' TryParse follows the current culture's decimal separator; on failure headerMm stays
            ' 0.
            Double.TryParse(dt_footer.Rows(0)("rptname1").ToString(), headerMm)
        End If
        ' conversion: 1 cm = 28.3465 points
        Dim headerHeight As Integer = CInt(headerMm * 28.3465)
        ' Zero, negative, empty or unparseable settings all fall back to 36 points.
        If headerHeight <= 0 Then headerHeight = 36 ' fallback
        Dim TopFrame As Integer = pageBottom - headerHeight ' top boundary for content area

        ' Pages are found by splitting the content on this string, so it must not occur in any
        ' text written into the stream.
        Dim pageBreakMarker As String = "%%NEW_PAGE%%"
        Dim bottomLimit As Integer = 80   ' where we stop placing normal content and check for new page
        ' TopFrame is the running y position; each block draws below it and then subtracts its own
        ' height.
        Dim rowHeight As Integer = 16 ' height for each row (bar + fields)
        Dim titleOffset As Integer = 12
        Dim gap As Integer = 2 ' small gap between two halves
        Dim topGap As Integer = 1
        Dim rowGap As Integer = 6 ' vertical space below each row


        ' ----- Top header: Patient details block (half page across) -----
        ' layout: two halves -> left column and right column
        Dim halfWidth As Integer = usableWidth \ 2
        Dim leftWidth As Integer = halfWidth
        Dim rightWidth As Integer = usableWidth - leftWidth
        Dim cellLeftX As Integer
        Dim cellRightX As Integer
        Dim leftStart As Integer
        Dim rightStart As Integer
        Dim rightWidthAdj As Integer
        ' compute X positions
        cellLeftX = pageLeft
        cellRightX = pageLeft + leftWidth
        leftStart = cellLeftX
        rightStart = cellRightX
        rightWidthAdj = rightWidth

        ' draw two colored bars side by side: head info
        sb.AppendLine("0.85 0.95 1 rg")
        ' gap \ 2 is 1, so the left bar spans 40 to 296 and the right one 298 to 555, leaving a
        ' two-point split.
        sb.AppendLine(leftStart & " " & (TopFrame - rowHeight) & " " & (leftWidth - gap \ 2) & " " & rowHeight & " re f")
        sb.AppendLine((rightStart + gap \ 2) & " " & (TopFrame - rowHeight) & " " & (rightWidth - gap \ 2) & " " & rowHeight & " re f")
        sb.AppendLine("0 0 0 rg")

        ' Reg No and Report Date
        sb.AppendLine("BT")
        sb.AppendLine("/F1 11 Tf")
        sb.AppendLine("1 0 0 1 " & (leftStart) & " " & (TopFrame - titleOffset) & " Tm (Reg. No.: " & PdfEscape(reg_no) & ") Tj")
        ' The date text starts 150 points in from the right edge of the right half: 297 + 258 -
        ' 150 = 405.
        Dim regXLeft As Integer = (rightStart + rightWidthAdj - 150)
        sb.AppendLine("1 0 0 1 " & regXLeft & " " & (TopFrame - titleOffset) & " Tm (Report Date: " & PdfEscape(rdateDisplay) & ") Tj")
        sb.AppendLine("ET")

        ' move down below bar
        TopFrame = TopFrame - (rowHeight + rowGap)

        ' ----- Draw Patient info in next line -----
        ' Name / Age / Gender / Mobile
        ' widths: give Name a bit larger share
        Dim w1 As Integer = CInt(usableWidth * 0.4)
        Dim w2 As Integer = CInt(usableWidth * 0.15)
        Dim w3 As Integer = CInt(usableWidth * 0.18)
        Dim w4 As Integer = usableWidth - (w1 + w2 + w3)

        Dim x1 As Integer = pageLeft
        Dim x2 As Integer = x1 + w1 + topGap
        Dim x3 As Integer = x2 + w2 + topGap
        Dim x4 As Integer = x3 + w3 + topGap

        Dim w1In As Integer = w1 - topGap
        Dim w2In As Integer = w2 - topGap
        Dim w3In As Integer = w3 - topGap
        Dim w4In As Integer = w4 - topGap

        ' draw small bar row for four fields
        sb.AppendLine("0.85 0.95 1 rg")
        sb.AppendLine(x1 & " " & (TopFrame - rowHeight) & " " & w1In & " " & rowHeight & " re f")
        sb.AppendLine(x2 & " " & (TopFrame - rowHeight) & " " & w2In & " " & rowHeight & " re f")
        sb.AppendLine(x3 & " " & (TopFrame - rowHeight) & " " & w3In & " " & rowHeight & " re f")
        sb.AppendLine(x4 & " " & (TopFrame - rowHeight) & " " & w4In & " " & rowHeight & " re f")
        sb.AppendLine("0 0 0 rg")

        sb.AppendLine("BT")
        sb.AppendLine("/F1 11 Tf")
        sb.AppendLine("1 0 0 1 " & (x1) & " " & (TopFrame - titleOffset) & " Tm (Patient Name: " & PdfEscape(patientName) & ") Tj")
        sb.AppendLine("1 0 0 1 " & (x2) & " " & (TopFrame - titleOffset) & " Tm (Age: " & PdfEscape(age) & ") Tj")
        sb.AppendLine("1 0 0 1 " & (x3) & " " & (TopFrame - titleOffset) & " Tm (Gender: " & PdfEscape(sex) & ") Tj")
        sb.AppendLine("1 0 0 1 " & (x4) & " " & (TopFrame - titleOffset) & " Tm (Mobile: " & PdfEscape(contact) & ") Tj")
        sb.AppendLine("ET")

        ' move down
        TopFrame = TopFrame - (rowHeight + rowGap)

        ' ----- Draw Patient info in next line -----
        ' Address / Ref
        Dim TextWidth As Integer = CInt(usableWidth * 0.7)   ' give a bit wider address cell
        Dim wAt1 As Integer = TextWidth
        Dim wAt2 As Integer = usableWidth - TextWidth

        Dim xA1 As Integer = pageLeft
        Dim xA2 As Integer = pageLeft + TextWidth + topGap

        Dim wAt1In As Integer = wAt1 - topGap
        Dim wAt2In As Integer = wAt2 - topGap

        ' draw row for address /ref
        sb.AppendLine("0.85 0.95 1 rg")
        sb.AppendLine(xA1 & " " & (TopFrame - rowHeight) & " " & wAt1In & " " & rowHeight & " re f")
        sb.AppendLine(xA2 & " " & (TopFrame - rowHeight) & " " & wAt2In & " " & rowHeight & " re f")
        sb.AppendLine("0 0 0 rg")

        sb.AppendLine("BT")
        sb.AppendLine("/F1 11 Tf")
        sb.AppendLine("1 0 0 1 " & (xA1) & " " & (TopFrame - titleOffset) & " Tm (Address: " & PdfEscape(address) & ") Tj")
        sb.AppendLine("1 0 0 1 " & (xA2) & " " & (TopFrame - titleOffset) & " Tm (Ref. By: " & PdfEscape(ref) & ") Tj")
        sb.AppendLine("ET")

        ' move down
        TopFrame = TopFrame - 20

        ' Subheading Report Category 
        Dim titleText As String = "** Test Investigation Report **"
        ' Centring assumes about 6 points per character, so half the text width is Length * 3;
        ' capping at half the usable width keeps x from going left of pageLeft. Here 31 characters
        ' give 297 - 93 = 204.
        Dim titleX As Integer = pageCenter - Math.Min(titleText.Length * 3, usableWidth \ 2)
        sb.AppendLine("BT")
        sb.AppendLine("/F1 12 Tf")
        ' The 0.2 in the third matrix entry shears the text horizontally, giving a slanted
        ' heading.
        sb.AppendLine("1 0 0.2 1 " & (titleX) & " " & (TopFrame - 12) & " Tm (" & PdfEscape(titleText) & ") Tj")
        sb.AppendLine("ET")

        ' move down
        TopFrame = TopFrame - 8

        ' draw horizontal line below header
        sb.AppendLine((pageLeft) & " " & (TopFrame - 4) & " m " & (pageRight - pageRightMargin) & " " & (TopFrame - 4) & " l S")
        TopFrame = TopFrame - 18


        ' ----- Table area: column positions (points) -----
        ' Columns: Investigation, Result, Flag, Normal Value
        Dim col1X As Integer = pageLeft
        Dim COL_WIDTH_ist As Integer = 195
        Dim COL_WIDTH_res As Integer = 113
        Dim COL_WIDTH_fl As Integer = 51
        ' The Double result is rounded on assignment to Integer: 113 * 0.15 = 16.95 becomes 17,
        ' then 96 * 0.15 = 14.4 becomes 14. Net widths are Investigation 226, Result 82, Flag 51.
        Dim pad4 As Integer = COL_WIDTH_res * 0.15
        COL_WIDTH_ist = COL_WIDTH_ist + pad4
        COL_WIDTH_res = COL_WIDTH_res - pad4
        Dim pad5 As Integer = COL_WIDTH_res * 0.15
        COL_WIDTH_ist = COL_WIDTH_ist + pad5
        COL_WIDTH_res = COL_WIDTH_res - pad5

        ' x coordinates for table columns (points)
        Dim col2X As Integer = pageLeft + COL_WIDTH_ist
        Dim col3X As Integer = col2X + COL_WIDTH_res
        Dim col4X As Integer = col3X + COL_WIDTH_fl
        Dim COL_WIDTH_val As Integer = usableWidth - (COL_WIDTH_ist + COL_WIDTH_res + COL_WIDTH_fl)

        ' Collect rows and output report lines, grouping by category
        Dim dv As DataView = dt_report.DefaultView
        ' Sort by category then by rp_id to keep grouping
        dv.Sort = "cat_name ASC, rp_id ASC"

        ' Nothing means "no category yet", which stays distinct from an empty name, so rows with a
        ' null cat_name still get a heading.
        Dim currentCat As String = Nothing


        For i As Integer = 0 To dv.Count - 1
            Dim r As DataRow = dv(i).Row
            ' Convert.ToString turns DBNull into an empty string.
            Dim cat As String = Convert.ToString(r("cat_name"))

            ' Start new category
            If currentCat Is Nothing OrElse Not String.Equals(currentCat, cat, StringComparison.OrdinalIgnoreCase) Then

                ' before starting a new category, ensure there's space; if not, new page and reprint header
                If (TopFrame - 60) < bottomLimit Then
                    sb.AppendLine(pageBreakMarker)
                    TopFrame = pageBottom - headerHeight

                    ' reprint header for next page
                    ' draw two colored bars side by side: head info
                    sb.AppendLine("0.85 0.95 1 rg")
                    sb.AppendLine(leftStart & " " & (TopFrame - rowHeight) & " " & (leftWidth - gap \ 2) & " " & rowHeight & " re f")
                    sb.AppendLine((rightStart + gap \ 2) & " " & (TopFrame - rowHeight) & " " & (rightWidth - gap \ 2) & " " & rowHeight & " re f")
                    sb.AppendLine("0 0 0 rg")

                    ' Reg No and Report Date
                    sb.AppendLine("BT")
                    sb.AppendLine("/F1 11 Tf")
                    sb.AppendLine("1 0 0 1 " & (leftStart) & " " & (TopFrame - titleOffset) & " Tm (Reg. No.: " & PdfEscape(reg_no) & ") Tj")
                    regXLeft = (rightStart + rightWidthAdj - 150)
                    sb.AppendLine("1 0 0 1 " & regXLeft & " " & (TopFrame - titleOffset) & " Tm (Report Date: " & PdfEscape(rdateDisplay) & ") Tj")
                    sb.AppendLine("ET")

                    ' move down below bar
                    TopFrame = TopFrame - (rowHeight + rowGap)

                    ' draw small bar row for four fields
                    sb.AppendLine("0.85 0.95 1 rg")
                    sb.AppendLine(x1 & " " & (TopFrame - rowHeight) & " " & w1In & " " & rowHeight & " re f")
                    sb.AppendLine(x2 & " " & (TopFrame - rowHeight) & " " & w2In & " " & rowHeight & " re f")
                    sb.AppendLine(x3 & " " & (TopFrame - rowHeight) & " " & w3In & " " & rowHeight & " re f")
                    sb.AppendLine(x4 & " " & (TopFrame - rowHeight) & " " & w4In & " " & rowHeight & " re f")
                    sb.AppendLine("0 0 0 rg")

                    sb.AppendLine("BT")
                    sb.AppendLine("/F1 11 Tf")
                    sb.AppendLine("1 0 0 1 " & (x1) & " " & (TopFrame - titleOffset) & " Tm (Patient Name: " & PdfEscape(patientName) & ") Tj")
                    sb.AppendLine("1 0 0 1 " & (x2) & " " & (TopFrame - titleOffset) & " Tm (Age: " & PdfEscape(age) & ") Tj")
                    sb.AppendLine("1 0 0 1 " & (x3) & " " & (TopFrame - titleOffset) & " Tm (Gender: " & PdfEscape(sex) & ") Tj")
                    sb.AppendLine("1 0 0 1 " & (x4) & " " & (TopFrame - titleOffset) & " Tm (Mobile: " & PdfEscape(contact) & ") Tj")
                    sb.AppendLine("ET")

                    ' move down
                    TopFrame = TopFrame - (rowHeight + rowGap)

                    ' draw row for address /ref
                    sb.AppendLine("0.85 0.95 1 rg")
                    sb.AppendLine(xA1 & " " & (TopFrame - rowHeight) & " " & wAt1In & " " & rowHeight & " re f")
                    sb.AppendLine(xA2 & " " & (TopFrame - rowHeight) & " " & wAt2In & " " & rowHeight & " re f")
                    sb.AppendLine("0 0 0 rg")

                    sb.AppendLine("BT")
                    sb.AppendLine("/F1 11 Tf")
                    sb.AppendLine("1 0 0 1 " & (xA1) & " " & (TopFrame - titleOffset) & " Tm (Address: " & PdfEscape(address) & ") Tj")
                    sb.AppendLine("1 0 0 1 " & (xA2) & " " & (TopFrame - titleOffset) & " Tm (Ref. By: " & PdfEscape(ref) & ") Tj")
                    sb.AppendLine("ET")

                    ' move down
                    TopFrame = TopFrame - 20

                    ' Subheading Report Category 
                    titleText = "** Test Investigation Report **"
                    titleX = pageCenter - Math.Min(titleText.Length * 3, usableWidth \ 2)
                    sb.AppendLine("BT")
                    sb.AppendLine("/F1 12 Tf")
                    sb.AppendLine("1 0 0.2 1 " & (titleX) & " " & (TopFrame - 12) & " Tm (" & PdfEscape(titleText) & ") Tj")
                    sb.AppendLine("ET")

                    ' move down
                    TopFrame = TopFrame - 8

                    ' draw horizontal line below header
                    sb.AppendLine((pageLeft) & " " & (TopFrame - 4) & " m " & (pageRight - pageRightMargin) & " " & (TopFrame - 4) & " l S")
                    TopFrame = TopFrame - 18

                End If

                ' The rule only separates categories, so the first category gets none.
                If currentCat IsNot Nothing Then
                    ' thin rule before new category 
                    sb.AppendLine((pageLeft) & " " & (TopFrame - 4) & " m " & (pageRight - pageRightMargin) & " " & (TopFrame - 4) & " l S")
                    TopFrame = TopFrame - 10
                End If

                ' Category start sub-heading: draw a shaded bar across the table width and print category name
                Dim catY As Integer = TopFrame
                ' shaded bar for category
                sb.AppendLine("0.9 0.9 0.9 rg")
                sb.AppendLine(pageLeft & " " & (catY - 12) & " " & usableWidth & " 14 re f")
                sb.AppendLine("0 0 0 rg") ' reset text color

                ' category heading text, bold roughly by using larger font
                Dim catTextX As Integer = pageCenter - Math.Min(cat.Length * 3, usableWidth \ 2)
                sb.AppendLine("BT")
                sb.AppendLine("/F1 12 Tf")
                sb.AppendLine("1 0 0 1 " & (catTextX) & " " & (catY - 10) & " Tm (" & PdfEscape(cat) & ") Tj")
                sb.AppendLine("ET")

                ' move down and draw table header row for the upcoming category
                TopFrame = TopFrame - 18

                ' Header row, printed once per category
                sb.AppendLine("0.85 0.95 1 rg")
                sb.AppendLine(col1X & " " & (TopFrame - 12) & " " & COL_WIDTH_ist & " 14 re f")
                sb.AppendLine(col2X & " " & (TopFrame - 12) & " " & COL_WIDTH_res & " 14 re f")
                sb.AppendLine(col3X & " " & (TopFrame - 12) & " " & COL_WIDTH_fl & " 14 re f")
                sb.AppendLine(col4X & " " & (TopFrame - 12) & " " & COL_WIDTH_val & " 14 re f")
                sb.AppendLine("0 0 0 rg")

                sb.AppendLine("BT")
                sb.AppendLine("/F1 11 Tf")
                ' Fill colour is graphics state and survives ET, so the "0 0 0 rg" after this
                ' block is what keeps later row text black.
                sb.AppendLine("0 0 0.7 rg") ' hex 0000B3 = rgb(0,0,0.7)
                ' Result and Flag titles are centred in their columns with the same
                ' 3-points-per-character estimate.
                Dim resultX As Integer = col2X + (COL_WIDTH_res \ 2) - Math.Min("Result".Length * 3, COL_WIDTH_res \ 2)
                Dim flagX As Integer = col3X + (COL_WIDTH_fl \ 2) - Math.Min("Flag".Length * 3, COL_WIDTH_fl \ 2)
                sb.AppendLine("1 0 0 1 " & (col1X) & " " & (TopFrame - 9) & " Tm (Investigation) Tj")
                sb.AppendLine("1 0 0 1 " & (resultX) & " " & (TopFrame - 9) & " Tm (Result) Tj")
                sb.AppendLine("1 0 0 1 " & (flagX) & " " & (TopFrame - 9) & " Tm (Flag) Tj")
                sb.AppendLine("1 0 0 1 " & (col4X) & " " & (TopFrame - 9) & " Tm (Normal Value) Tj")
                sb.AppendLine("ET")
                ' draw rectangle for styling ( simple border)
                sb.AppendLine("0 0 0 rg")
                sb.AppendLine(col1X & " " & (TopFrame - 12) & " " & COL_WIDTH_ist & " 14 re S")
                sb.AppendLine(col2X & " " & (TopFrame - 12) & " " & COL_WIDTH_res & " 14 re S")
                sb.AppendLine(col3X & " " & (TopFrame - 12) & " " & COL_WIDTH_fl & " 14 re S")
                sb.AppendLine(col4X & " " & (TopFrame - 12) & " " & COL_WIDTH_val & " 14 re S")

                TopFrame = TopFrame - 22

                ' set currentCat
                currentCat = cat
            End If


            ' Emit the test row (row-style line)
            Dim t As String = Convert.ToString(r("test"))
            Dim v As String = Convert.ToString(r("reading"))
            Dim nor As String = If(r.Table.Columns.Contains("nr"), Convert.ToString(r("nr")), "")
            Dim fl As String = If(r.Table.Columns.Contains("flag"), Convert.ToString(r("flag")), "")
            ' Split only for the Investigation (title) column into first and second parts (second line if any)
            Dim part1 As String = t
            Dim part2 As String = ""
            If part1 IsNot Nothing AndAlso part1.Length > 36 Then
                part2 = part1.Substring(36)
                part1 = part1.Substring(0, 36)
            End If
            Dim rowTextHeight As Integer = If(part2 <> "", 28, 14)

            sb.AppendLine("BT")
            sb.AppendLine("/F1 10 Tf")
            ' draw Investigation first part
            sb.AppendLine("1 0 0 1 " & (col1X) & " " & (TopFrame - 9) & " Tm (" & PdfEscape(part1) & ") Tj")
            ' if second part exists, draw it on the next small line within same row
            If part2 <> "" Then
                sb.AppendLine("1 0 0 1 " & (col1X) & " " & (TopFrame - 23) & " Tm (" & PdfEscape(part2) & ") Tj")
            End If
            Dim readingX As Integer = col2X + (COL_WIDTH_res \ 2) - Math.Min((If(v IsNot Nothing, v.Length, 0) * 3), COL_WIDTH_res \ 2)
            Dim flagTextX As Integer = col3X + (COL_WIDTH_fl \ 2) - Math.Min((If(fl IsNot Nothing, fl.Length, 0) * 3), COL_WIDTH_fl \ 2)
            sb.AppendLine("1 0 0 1 " & (readingX) & " " & (TopFrame - 9) & " Tm (" & PdfEscape(v) & ") Tj") ' reading
            sb.AppendLine("1 0 0 1 " & (flagTextX) & " " & (TopFrame - 9) & " Tm (" & PdfEscape(fl) & ") Tj") ' flag
            sb.AppendLine("1 0 0 1 " & (col4X) & " " & (TopFrame - 9) & " Tm (" & PdfEscape(nor) & ") Tj") ' normal/ reference value
            sb.AppendLine("ET")

            ' draw rectangle for styling ( simple border)
            sb.AppendLine(col1X & " " & (TopFrame - (rowTextHeight - 2)) & " " & COL_WIDTH_ist & " " & rowTextHeight & " re S")
            sb.AppendLine(col2X & " " & (TopFrame - (rowTextHeight - 2)) & " " & COL_WIDTH_res & " " & rowTextHeight & " re S")
            sb.AppendLine(col3X & " " & (TopFrame - (rowTextHeight - 2)) & " " & COL_WIDTH_fl & " " & rowTextHeight & " re S")
            sb.AppendLine(col4X & " " & (TopFrame - (rowTextHeight - 2)) & " " & COL_WIDTH_val & " " & rowTextHeight & " re S")

            TopFrame = TopFrame - rowTextHeight

            ' If this is the last row or the next row has a different category, draw category-end line
            If i = dv.Count - 1 OrElse Not String.Equals(Convert.ToString(dv(i + 1)("cat_name")), cat, StringComparison.OrdinalIgnoreCase) Then
                ' draw thin horizontal line indicating end of category
                sb.AppendLine((pageLeft) & " " & (TopFrame - 4) & " m " & (pageRight - pageRightMargin) & " " & (TopFrame - 4) & " l S")
                TopFrame = TopFrame - 10
            End If

            ' overflow check: if near bottom, ensure new page and reprint table header for the current category if it goes on
            If TopFrame < bottomLimit Then
                sb.AppendLine(pageBreakMarker)
                TopFrame = pageBottom - headerHeight

                ' reprint header for next page
                ' draw two colored bars side by side: head info
                sb.AppendLine("0.85 0.95 1 rg")
                sb.AppendLine(leftStart & " " & (TopFrame - rowHeight) & " " & (leftWidth - gap \ 2) & " " & rowHeight & " re f")
                sb.AppendLine((rightStart + gap \ 2) & " " & (TopFrame - rowHeight) & " " & (rightWidth - gap \ 2) & " " & rowHeight & " re f")
                sb.AppendLine("0 0 0 rg")

                ' Reg No and Report Date
                sb.AppendLine("BT")
                sb.AppendLine("/F1 11 Tf")
                sb.AppendLine("1 0 0 1 " & (leftStart) & " " & (TopFrame - titleOffset) & " Tm (Reg. No.: " & PdfEscape(reg_no) & ") Tj")
                regXLeft = (rightStart + rightWidthAdj - 150)
                sb.AppendLine("1 0 0 1 " & regXLeft & " " & (TopFrame - titleOffset) & " Tm (Report Date: " & PdfEscape(rdateDisplay) & ") Tj")
                sb.AppendLine("ET")

                ' move down below bar
                TopFrame = TopFrame - (rowHeight + rowGap)

                ' draw small bar row for four fields
                sb.AppendLine("0.85 0.95 1 rg")
                sb.AppendLine(x1 & " " & (TopFrame - rowHeight) & " " & w1In & " " & rowHeight & " re f")
                sb.AppendLine(x2 & " " & (TopFrame - rowHeight) & " " & w2In & " " & rowHeight & " re f")
                sb.AppendLine(x3 & " " & (TopFrame - rowHeight) & " " & w3In & " " & rowHeight & " re f")
                sb.AppendLine(x4 & " " & (TopFrame - rowHeight) & " " & w4In & " " & rowHeight & " re f")
                sb.AppendLine("0 0 0 rg")

                sb.AppendLine("BT")
                sb.AppendLine("/F1 11 Tf")
                sb.AppendLine("1 0 0 1 " & (x1) & " " & (TopFrame - titleOffset) & " Tm (Patient Name: " & PdfEscape(patientName) & ") Tj")
                sb.AppendLine("1 0 0 1 " & (x2) & " " & (TopFrame - titleOffset) & " Tm (Age: " & PdfEscape(age) & ") Tj")
                sb.AppendLine("1 0 0 1 " & (x3) & " " & (TopFrame - titleOffset) & " Tm (Gender: " & PdfEscape(sex) & ") Tj")
                sb.AppendLine("1 0 0 1 " & (x4) & " " & (TopFrame - titleOffset) & " Tm (Mobile: " & PdfEscape(contact) & ") Tj")
                sb.AppendLine("ET")

                ' move down
                TopFrame = TopFrame - (rowHeight + rowGap)

                ' draw row for address /ref
                sb.AppendLine("0.85 0.95 1 rg")
                sb.AppendLine(xA1 & " " & (TopFrame - rowHeight) & " " & wAt1In & " " & rowHeight & " re f")
                sb.AppendLine(xA2 & " " & (TopFrame - rowHeight) & " " & wAt2In & " " & rowHeight & " re f")
                sb.AppendLine("0 0 0 rg")

                sb.AppendLine("BT")
                sb.AppendLine("/F1 11 Tf")
                sb.AppendLine("1 0 0 1 " & (xA1) & " " & (TopFrame - titleOffset) & " Tm (Address: " & PdfEscape(address) & ") Tj")
                sb.AppendLine("1 0 0 1 " & (xA2) & " " & (TopFrame - titleOffset) & " Tm (Ref. By: " & PdfEscape(ref) & ") Tj")
                sb.AppendLine("ET")

                ' move down
                TopFrame = TopFrame - 20

                ' Subheading Report Category 
                titleText = "** Test Investigation Report **"
                titleX = pageCenter - Math.Min(titleText.Length * 3, usableWidth \ 2)
                sb.AppendLine("BT")
                sb.AppendLine("/F1 12 Tf")
                sb.AppendLine("1 0 0.2 1 " & (titleX) & " " & (TopFrame - 12) & " Tm (" & PdfEscape(titleText) & ") Tj")
                sb.AppendLine("ET")

                ' move down
                TopFrame = TopFrame - 8

                ' draw horizontal line below header
                sb.AppendLine((pageLeft) & " " & (TopFrame - 4) & " m " & (pageRight - pageRightMargin) & " " & (TopFrame - 4) & " l S")
                TopFrame = TopFrame - 18

                ' The category's heading and table header go on only when its rows do.
                If i < dv.Count - 1 AndAlso String.Equals(Convert.ToString(dv(i + 1)("cat_name")), cat, StringComparison.OrdinalIgnoreCase) Then
                    ' Category heading bar for the continued category
                    Dim TempFrame As Integer = TopFrame
                    sb.AppendLine("0.9 0.9 0.9 rg")
                    sb.AppendLine(pageLeft & " " & (TempFrame - 12) & " " & usableWidth & " 14 re f")
                    sb.AppendLine("0 0 0 rg") ' reset text color

                    ' category heading text, bold roughly by using larger font
                    Dim tempcatTextX As Integer = pageCenter - Math.Min(currentCat.Length * 3, usableWidth \ 2)
                    sb.AppendLine("BT")
                    sb.AppendLine("/F1 12 Tf")
                    sb.AppendLine("1 0 0 1 " & (tempcatTextX) & " " & (TempFrame - 10) & " Tm (" & PdfEscape(currentCat) & ") Tj")
                    sb.AppendLine("ET")
                    ' move down and draw table header row for the continued category
                    TopFrame = TopFrame - 18

                    ' Header row
                    sb.AppendLine("0.85 0.95 1 rg")
                    sb.AppendLine(col1X & " " & (TopFrame - 12) & " " & COL_WIDTH_ist & " 14 re f")
                    sb.AppendLine(col2X & " " & (TopFrame - 12) & " " & COL_WIDTH_res & " 14 re f")
                    sb.AppendLine(col3X & " " & (TopFrame - 12) & " " & COL_WIDTH_fl & " 14 re f")
                    sb.AppendLine(col4X & " " & (TopFrame - 12) & " " & COL_WIDTH_val & " 14 re f")
                    sb.AppendLine("0 0 0 rg")

                    sb.AppendLine("BT")
                    sb.AppendLine("/F1 11 Tf")
                    sb.AppendLine("0 0 0.7 rg") ' hex 0000B3 = rgb(0,0,0.7)
                    Dim resultX1 As Integer = col2X + (COL_WIDTH_res \ 2) - Math.Min("Result".Length * 3, COL_WIDTH_res \ 2)
                    Dim flagX1 As Integer = col3X + (COL_WIDTH_fl \ 2) - Math.Min("Flag".Length * 3, COL_WIDTH_fl \ 2)
                    sb.AppendLine("1 0 0 1 " & (col1X) & " " & (TopFrame - 9) & " Tm (Investigation) Tj")
                    sb.AppendLine("1 0 0 1 " & (resultX1) & " " & (TopFrame - 9) & " Tm (Result) Tj")
                    sb.AppendLine("1 0 0 1 " & (flagX1) & " " & (TopFrame - 9) & " Tm (Flag) Tj")
                    sb.AppendLine("1 0 0 1 " & (col4X) & " " & (TopFrame - 9) & " Tm (Normal Value) Tj")
                    sb.AppendLine("ET")
                    ' draw rectangle for styling ( simple border)
                    sb.AppendLine("0 0 0 rg")
                    sb.AppendLine(col1X & " " & (TopFrame - 12) & " " & COL_WIDTH_ist & " 14 re S")
                    sb.AppendLine(col2X & " " & (TopFrame - 12) & " " & COL_WIDTH_res & " 14 re S")
                    sb.AppendLine(col3X & " " & (TopFrame - 12) & " " & COL_WIDTH_fl & " 14 re S")
                    sb.AppendLine(col4X & " " & (TopFrame - 12) & " " & COL_WIDTH_val & " 14 re S")

                    TopFrame = TopFrame - 22
                End If
            End If
        Next

        ' End of report marker centered
        TopFrame = TopFrame - 12
        Dim endText As String = "** End of Report **"
        Dim tx As Integer = pageCenter - Math.Min(endText.Length * 3, usableWidth \ 2)
        sb.AppendLine("BT")
        sb.AppendLine("/F1 10 Tf")
        sb.AppendLine("1 0 0 1 " & (tx) & " " & (TopFrame) & " Tm (" & endText & ") Tj")
        sb.AppendLine("ET")


        ' ---------- build per-page content and create a multi-page PDF using plain PDF 1.4 ----------
        Dim pageBottomLimit As Integer = 40 ' allowed bottom limit (pt)

        ' Split generated content into pages by marker before adding footers and building PDF
        Dim pageContents() As String = sb.ToString().Split(New String() {pageBreakMarker}, StringSplitOptions.None)
        Dim pageCount As Integer = pageContents.Length

        ' Build per-page PDF strings and add footers; collect page bodies into a list
        Dim currenttime As String = DateTime.Now.ToString("dd-MMM-yy h:mm:ss tt")
        Dim pageBodies As New List(Of Byte())

        For p As Integer = 0 To pageCount - 1
            Dim pageSb As New StringBuilder(pageContents(p))

            ' footer line above bottom margin
            pageSb.AppendLine((pageLeft) & " " & (pageBottomLimit + 20) & " m " & (pageRight - pageRightMargin) & " " & (pageBottomLimit + 20) & " l S")

            ' legal text block at left
            pageSb.AppendLine("BT")
            pageSb.AppendLine("/F1 8 Tf")
            pageSb.AppendLine("1 0 0 1 " & (pageLeft) & " " & (pageBottomLimit) & " Tm (" & PdfEscape(legal) & ") Tj")
            pageSb.AppendLine("ET")

            ' date
            pageSb.AppendLine("BT")
            pageSb.AppendLine("/F1 8 Tf")
            pageSb.AppendLine("1 0 0 1 " & (pageLeft) & " " & (pageBottomLimit - 10) & " Tm (" & PdfEscape(currenttime) & ") Tj")
            pageSb.AppendLine("ET")
            ' centre Page no and count 
            Dim pageText As String = "Page " & (p + 1).ToString() & "/" & pageCount.ToString()
            Dim tx1 As Integer = pageCenter - Math.Min(pageText.Length * 3, usableWidth \ 2)
            pageSb.AppendLine("BT")
            pageSb.AppendLine("/F1 8 Tf")
            pageSb.AppendLine("1 0 0 1 " & (tx1) & " " & (pageBottomLimit) & " Tm (" & PdfEscape(pageText) & ") Tj")
            pageSb.AppendLine("ET")
            ' signature block at right
            Dim signX As Integer = pageRight - pageRightMargin - 140
            If signX < pageLeft Then signX = pageLeft
            pageSb.AppendLine("BT")
            pageSb.AppendLine("/F1 8 Tf")
            pageSb.AppendLine("1 0 0 1 " & (signX) & " " & (pageBottomLimit) & " Tm (" & PdfEscape(sign) & ") Tj")
            pageSb.AppendLine("ET")


            ' ASCII encoding turns every character above 127 into "?", so the byte count equals
            ' the character count and /Length stays exact, but accented text prints as question
            ' marks.
            pageBodies.Add(System.Text.Encoding.ASCII.GetBytes(pageSb.ToString()))
        Next

        ' Now build raw PDF file content.
        Dim _buf As New MemoryStream()
        ' ASCIIEncoding writes no byte-order mark, so "%PDF-1.4" starts at offset 0.
        Dim _w As New StreamWriter(_buf, System.Text.Encoding.ASCII)
        ' LF-only line ends keep each newline one byte, which the offset and xref arithmetic rely
        ' on.
        _w.NewLine = Chr(10)
        ' header
        _w.Write("%PDF-1.4" & Chr(10))
        _w.Flush()

        ' We'll allocate objects: 
        ' 1: Catalog
        ' 2: Pages
        ' 3..(2 + N) : Page objects
        ' (N+3): Font object
        ' (N+4)..(2N+3): Content streams for each page
        Dim n As Integer = pageBodies.Count
        Dim objCatalog As Integer = 1
        Dim objPages As Integer = 2
        Dim firstPageObj As Integer = 3
        Dim fontObj As Integer = firstPageObj + n
        Dim firstContentObj As Integer = fontObj + 1
        Dim numObjs As Integer = firstContentObj + n - 1

        ' Track offsets
        Dim offsets(numObjs) As Integer
        offsets(0) = 0

        ' Write Catalog
        offsets(objCatalog) = CInt(_buf.Position)
        _w.Write(objCatalog & " 0 obj" & Chr(10) & "<< /Type /Catalog /Pages " & objPages & " 0 R >>" & Chr(10) & "endobj" & Chr(10))
        _w.Flush()

        ' Build Page kid list
        offsets(objPages) = CInt(_buf.Position)
        Dim kidsSb As New StringBuilder()
        For i As Integer = 0 To n - 1
            kidsSb.Append((firstPageObj + i).ToString() & " 0 R ")
        Next
        _w.Write(objPages & " 0 obj" & Chr(10) & "<< /Type /Pages /Kids [" & kidsSb.ToString().Trim() & "] /Count " & n & " >>" & Chr(10) & "endobj" & Chr(10))
        _w.Flush()

        ' Write Page objects (each references its content object and the font)
        For i As Integer = 0 To n - 1
            Dim pobj As Integer = firstPageObj + i
            offsets(pobj) = CInt(_buf.Position)
            Dim contObj As Integer = firstContentObj + i
            ' The MediaBox is the A4 page the layout uses: pageRight by pageBottom points.
            _w.Write(pobj & " 0 obj" & Chr(10) & "<< /Type /Page /Parent " & objPages & " 0 R /MediaBox [0 0 " & pageRight & " " & pageBottom & "] /Resources << /Font << /F1 " & fontObj & " 0 R >> >> /Contents " & contObj & " 0 R >>" & Chr(10) & "endobj" & Chr(10))
            _w.Flush()
        Next

        ' Write Font object
        offsets(fontObj) = CInt(_buf.Position)
        ' Helvetica is one of the standard Type1 fonts, so no font file is embedded.
        _w.Write(fontObj & " 0 obj" & Chr(10) & "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>" & Chr(10) & "endobj" & Chr(10))
        _w.Flush()

        ' Write content stream objects
        For i As Integer = 0 To n - 1
            Dim contObj As Integer = firstContentObj + i
            offsets(contObj) = CInt(_buf.Position)
            Dim bodyBytes() As Byte = pageBodies(i)
            ' /Length is the byte count of the ASCII body only, not counting the LF after "stream"
            ' or the LF before "endstream".
            _w.Write(contObj & " 0 obj" & Chr(10) & "<< /Length " & bodyBytes.Length & " >>" & Chr(10) & "stream" & Chr(10))
            ' The writer must be flushed before raw bytes go straight into the buffer, or its
            ' pending text would land after the stream data and shift every later offset.
            _w.Flush()
            _buf.Write(bodyBytes, 0, bodyBytes.Length)
            _w.Write(Chr(10) & "endstream" & Chr(10) & "endobj" & Chr(10))
            _w.Flush()
        Next

        ' xref
        Dim _startxref As Integer = CInt(_buf.Position)
        _w.Write("xref" & Chr(10))
        _w.Write("0 " & (numObjs + 1).ToString() & Chr(10))
        ' Object 0 heads the free list and always carries generation 65535.
        _w.Write("0000000000 65535 f " & Chr(10))
        For oi As Integer = 1 To numObjs
            ' Each xref entry must be exactly 20 bytes: a ten-digit offset, a space, a five-digit
            ' generation, a space and the type letter, then a space plus a single LF as the
            ' two-byte end of line.
            _w.Write(offsets(oi).ToString("0000000000") & " 00000 n " & Chr(10))
        Next

        ' trailer
        _w.Write("trailer" & Chr(10))
        _w.Write("<< /Size " & (numObjs + 1).ToString() & " /Root " & objCatalog & " 0 R >>" & Chr(10))
        _w.Write("startxref" & Chr(10))
        _w.Write(_startxref & Chr(10))
        _w.Write("%%EOF")
        _w.Flush()

        ' Save to file and open
        Dim _out As String = If(String.IsNullOrEmpty(outputPath), Path.Combine(Path.GetTempPath(), "Sample1_" & reg_no & ".pdf"), outputPath)
        File.WriteAllBytes(_out, _buf.ToArray())
        If openAfter Then
            ' Process.Start with a file path opens it in the program associated with .pdf files.
            Process.Start(_out)
        End If

    End Sub

    ''' <summary>
    ''' Backslash is replaced first so the backslashes added for parentheses are not doubled; an
    ''' unescaped parenthesis would end the PDF string literal early.
    ''' </summary>
    Private Shared Function PdfEscape(s As String) As String
        If s Is Nothing Then Return ""
        ' backslash, parentheses
        Return s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
    End Function

    ''' <summary>
    ''' Longer strings come back with maxLen - 1 characters, e.g. maxLen 10 keeps 9; maxLen must be
    ''' at least 1 whenever s is longer, or Substring throws.
    ''' </summary>
    Private Shared Function Shorten(s As String, maxLen As Integer) As String
        If s Is Nothing Then Return ""
        If s.Length <= maxLen Then Return s
        Return s.Substring(0, maxLen - 1)
    End Function

End Class
