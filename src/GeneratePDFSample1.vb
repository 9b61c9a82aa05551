' Builds a patient test report for one registration number and writes it as a PDF assembled by
' hand, with no PDF library. Run reads the patient row, the test rows and two single-row settings
' tables over one OleDb connection, and closes it before any drawing starts. It then writes PDF
' content-stream operators into one StringBuilder, appending a marker string wherever a page must
' end. A header closure redraws the banner on every new page, and a repeated block redraws the
' patient boxes after it. The text is split at the markers, each page gets a footer, and the
' objects, cross-reference table and trailer are written to a MemoryStream whose byte positions
' feed the xref. Each patient and settings value placed inside a PDF text literal passes through
' PdfEscape first.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.Drawing.Imaging

Public Class GeneratePDFSample1

    ''' <summary>
    ''' Fills four DataTables, lays the report out top-down in PDF points, serializes the file, and
    ''' saves it to outputPath or to a temp file named from reg_no. The caller must pass sql.con
    ''' closed, because Open is called unconditionally and OleDbConnection.Open throws on an already
    ''' open connection. When openAfter is True, the finished file is started with Process.Start.
    ''' </summary>
    Public Shared Sub Run(sql As Class1, reg_no As String, Optional outputPath As String = Nothing, Optional openAfter As Boolean = True)
        Dim repo As New DataTable
        Dim details As New DataTable
        Dim com As New DataTable
        Dim info As New DataTable

        Try
            ' One Open serves all four queries. The Finally below closes the connection even when
            ' a query throws, and the exception still leaves Run before any PDF work starts.
            sql.con.Open()
            Using cmd1 As New OleDbCommand("SELECT reg_no, cust_name, age, sex, address, contact, refferedby, r_date FROM report_master WHERE reg_no = @reg_no", sql.con)
                cmd1.Parameters.AddWithValue("@reg_no", reg_no)
                Dim da As New OleDbDataAdapter(cmd1)
                ' Only the first returned row is read later, so any further rows with the same
                ' reg_no are ignored.
                da.Fill(repo)
            End Using

            ' This ORDER BY is replaced later by the DataView sort on cat_name, then rp_id, so
            ' rp_id only orders rows within a category.
            Using cmd2 As New OleDbCommand("SELECT rp_id, cat_name, test, reading, nr, flag FROM report_detail WHERE reg_no = @reg_no ORDER BY rp_id ASC", sql.con)
                cmd2.Parameters.AddWithValue("@reg_no", reg_no)
                Dim da2 As New OleDbDataAdapter(cmd2)
                da2.Fill(details)
            End Using

            ' SELECT * is used here, so every column read from the first row below must exist in
            ' table basic. Looking up a missing column name on a DataRow throws.
            Using cmd3 As New OleDbCommand("SELECT * FROM basic", sql.con)
                Dim da3 As New OleDbDataAdapter(cmd3)
                da3.Fill(com)
            End Using
            Using cmd4 As New OleDbCommand("SELECT * FROM basic1", sql.con)
                Dim da4 As New OleDbDataAdapter(cmd4)
                da4.Fill(info)
            End Using

        Finally
            ' The connection is closed only if it is open, so a failed Open does not cause a
            ' second exception here.
            If sql.con.State = ConnectionState.Open Then sql.con.Close()
        End Try

        ' An empty patient result leaves each field as an empty string instead of throwing.
        ' Convert.ToString turns a DBNull cell into an empty string as well.
        Dim cust_name As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("cust_name")), "")
        Dim age As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("age")), "")
        Dim sex As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("sex")), "")
        Dim contact As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("contact")), "")
        Dim r_date As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("r_date")), "")
        Dim address1 As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("address")), "")
        Dim refby As String = If(repo.Rows.Count > 0, Convert.ToString(repo.Rows(0)("refferedby")), "")

        ' If parsing fails, the raw database text is shown unchanged. When TryParse succeeds under
        ' the current culture, the value is shown as two-digit day, abbreviated month and
        ' two-digit year.
        Dim r_dateparse As String = r_date
        Dim parsedDate As DateTime
        If DateTime.TryParse(r_date, parsedDate) Then
            r_dateparse = parsedDate.ToString("dd-MMM-yy")
        End If

        ' These company values feed only the banner drawn by drawHeader. An empty basic table
        ' gives empty strings, and those lines are then left out of the banner and its height.
        Dim comname As String = If(com.Rows.Count > 0, Convert.ToString(com.Rows(0)("com_name")), "")
        Dim comlast As String = If(com.Rows.Count > 0, Convert.ToString(com.Rows(0)("com_last")), "")
        Dim comaddress As String = If(com.Rows.Count > 0, Convert.ToString(com.Rows(0)("address")), "")
        Dim commobile As String = If(com.Rows.Count > 0, Convert.ToString(com.Rows(0)("contact")), "")
        Dim commobile_alt As String = If(com.Rows.Count > 0, Convert.ToString(com.Rows(0)("contact2")), "")
        Dim comemail As String = If(com.Rows.Count > 0, Convert.ToString(com.Rows(0)("email")), "")


        ' AndAlso short-circuits, so an empty basic1 table never touches a column and every
        ' setting takes its default: Helvetica, size 22, not bold, not italic, color "0 0 0" and
        ' factor 28. Val reads the leading number of the cell, so "18pt" gives 18. The factor is a
        ' percentage of the font size that centerCom uses as the average character width.
        Dim comfont As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_name")), info.Rows(0)("com_font_name").ToString(), "Helvetica")
        Dim comfont_size As Double = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_size")), Val(info.Rows(0)("com_font_size")), 22)
        Dim comfont_bold As Boolean = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_bold")), CBool(info.Rows(0)("com_font_bold")), False)
        Dim comfont_italic As Boolean = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_italic")), CBool(info.Rows(0)("com_font_italic")), False)
        Dim comfont_color As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_color")), info.Rows(0)("com_font_color").ToString(), "0 0 0")
        Dim comfont_factor As Double = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_factor")), Val(info.Rows(0)("com_font_factor")), 28)

        ' Same default pattern for the second banner line, which defaults to size 14. Its factor
        ' feeds centerLast.
        Dim commflast As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_name_last")), info.Rows(0)("com_font_name_last").ToString(), "Helvetica")
        Dim commfsizelast As Double = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_size_last")), Val(info.Rows(0)("com_font_size_last")), 14)
        Dim commfboldlast As Boolean = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_bold_last")), CBool(info.Rows(0)("com_font_bold_last")), False)
        Dim commfitaliclast As Boolean = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_italic_last")), CBool(info.Rows(0)("com_font_italic_last")), False)
        Dim commfcolorlast As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_color_last")), info.Rows(0)("com_font_color_last").ToString(), "0 0 0")
        Dim commfratiolast As Double = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_factor_last")), Val(info.Rows(0)("com_font_factor_last")), 28)

        ' These settings cover the address, contact and tag lines, which all share one size, color
        ' and width factor through centerOther.
        Dim commfother As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_name_other")), info.Rows(0)("com_font_name_other").ToString(), "Helvetica")
        Dim commfsizeother As Double = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_size_other")), Val(info.Rows(0)("com_font_size_other")), 14)
        Dim commfboldother As Boolean = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_bold_other")), CBool(info.Rows(0)("com_font_bold_other")), False)
        Dim commfitalicother As Boolean = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_italic_other")), CBool(info.Rows(0)("com_font_italic_other")), False)
        Dim commfcolorother As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_color_other")), info.Rows(0)("com_font_color_other").ToString(), "0 0 0")
        Dim commfratioother As Double = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("com_font_factor_other")), Val(info.Rows(0)("com_font_factor_other")), 28)

        ' Both logo values are file names resolved under the Images folder beside the application.
        ' An empty or null cell leaves the name empty, and the lookup below then falls back.
        Dim logo As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("logo")), info.Rows(0)("logo").ToString(), "")
        Dim logo1 As String = If(info.Rows.Count > 0 AndAlso Not IsDBNull(info.Rows(0)("logo2")), info.Rows(0)("logo2").ToString(), "")

        ' tag, regd and auth are joined into one banner line. legal and sign are printed in the
        ' footer of every page.
        Dim com_tag As String = If(info.Rows.Count > 0, Convert.ToString(info.Rows(0)("tag")), "")
        Dim com_auth As String = If(info.Rows.Count > 0, Convert.ToString(info.Rows(0)("auth")), "")
        Dim com_regd As String = If(info.Rows.Count > 0, Convert.ToString(info.Rows(0)("regd")), "")
        Dim com_legal As String = If(info.Rows.Count > 0, Convert.ToString(info.Rows(0)("legal")), "")
        Dim com_sign As String = If(info.Rows.Count > 0, Convert.ToString(info.Rows(0)("sign")), "")

        ' logoBytes stays Nothing unless the image loads and re-encodes. Both the header drawing
        ' and the PDF object numbering test it for Nothing, so they agree on whether an /Img1
        ' object exists.
        Dim logoBytes As Byte() = Nothing
        Dim logoW As Integer = 0
        Dim logoH As Integer = 0
        Dim logoPath As String = ""
        ' If the stored name is an absolute path, Path.Combine returns that path as is, so the
        ' Images folder is bypassed.
        If Not String.IsNullOrEmpty(logo) Then
            logoPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images", logo)
        End If
        ' Fallback order: the named file, then Images\logo.png beside the executable, then a fixed
        ' absolute path. If none of them exists, logoBytes stays Nothing and the banner is drawn
        ' without a left logo.
        If String.IsNullOrEmpty(logoPath) OrElse Not IO.File.Exists(logoPath) Then
            Dim builtIn As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images", "logo.png")
            If IO.File.Exists(builtIn) Then
                logoPath = builtIn
            Else
                logoPath = "k:\Projects\Projects 4\MireVel\CLIENT SITE\MireVel\Images\logo.png"
            End If
        End If
        If IO.File.Exists(logoPath) Then
            Try
                ' The pixel size is recorded for the image dictionary and for scaling. The image
                ' is re-encoded as JPEG because the PDF object declares /DCTDecode. Any failure
                ' here is caught and leaves logoBytes Nothing, which removes the logo from both
                ' the page and the object table.
                Using img As Image = Image.FromFile(logoPath)
                    logoW = img.Width
                    logoH = img.Height
                    Using ms As New MemoryStream()
                        img.Save(ms, ImageFormat.Jpeg)
                        logoBytes = ms.ToArray()
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If

        Dim logoBytes1 As Byte() = Nothing
        Dim logoW1 As Integer = 0
        Dim logoH1 As Integer = 0
        Dim logoPath1 As String = ""
        If Not String.IsNullOrEmpty(logo1) Then
            logoPath1 = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images", logo1)
        End If
        ' The right-hand logo has no fallback. An empty name leaves logoPath1 empty, File.Exists
        ' returns False, and no /Img2 is drawn or written.
        If IO.File.Exists(logoPath1) Then
            Try
                Using img As Image = Image.FromFile(logoPath1)
                    logoW1 = img.Width
                    logoH1 = img.Height
                    Using ms As New MemoryStream()
                        img.Save(ms, ImageFormat.Jpeg)
                        logoBytes1 = ms.ToArray()
                    End Using
                End Using
            Catch ex As Exception

            End Try
        End If

        ' Every page's operators go into this one builder, separated by newPageMarker, and it is
        ' only split into pages once layout ends.
        Dim content As New StringBuilder()

        ' The page is 595 x 842 points, the A4 size. PDF places the origin at the bottom left, so
        ' curY counts down as content moves down the page. The derived values are usableWidth 539,
        ' pageCenterX 297 and a starting curY of 814.
        Dim leftMargin As Integer = 28
        Dim rightLimit As Integer = 595
        Dim rightMargin As Integer = 28

        Dim usableWidth As Integer = rightLimit - leftMargin - rightMargin
        Dim pageCenterX As Integer = rightLimit \ 2
        Dim pageTop As Integer = 842
        Dim pageBottom As Integer = 28
        Dim curY As Integer = pageTop - pageBottom
        ' The closure reads the logo and banner settings captured from Run, draws the banner at
        ' headY, and moves headY ByRef below the banner and a gray rule. It is called for the
        ' first page and again after each page-break marker.
        Dim drawHeader = Sub(sb As StringBuilder, ByRef headY As Integer)
                             Dim logoDrawW As Integer = 0
                             Dim logoDrawH As Integer = 0
                             If logoBytes IsNot Nothing Then
                                 logoDrawH = 60
                                 ' The logo is scaled to 60 points tall, then capped at a third of
                                 ' usableWidth (179). A 300x150 logo gives 120x60. A 600x100 logo
                                 ' first gives 360, is capped to 179 wide, and its height is
                                 ' recomputed as CInt(100*179/600) = 30.
                                 logoDrawW = CInt(logoW * (logoDrawH / logoH))
                                 If logoDrawW > usableWidth \ 3 Then
                                     logoDrawW = usableWidth \ 3
                                     logoDrawH = CInt(logoH * (logoDrawW / logoW))
                                 End If
                             End If

                             Dim logoDrawW2 As Integer = 0
                             Dim logoDrawH2 As Integer = 0
                             If logoBytes1 IsNot Nothing Then
                                 logoDrawH2 = 60
                                 logoDrawW2 = CInt(logoW1 * (logoDrawH2 / logoH1))
                                 If logoDrawW2 > usableWidth \ 3 Then
                                     logoDrawW2 = usableWidth \ 3
                                     logoDrawH2 = CInt(logoH1 * (logoDrawW2 / logoW1))
                                 End If
                             End If

                             ' The text block spans the gap between the two logos, so centered
                             ' lines avoid them. With no logos, textLeft is 33, textRight is 567
                             ' and centerX is 300.
                             Dim textLeft As Integer = leftMargin + logoDrawW + 5
                             Dim textRight As Integer = rightLimit - rightMargin - logoDrawW2
                             Dim centerX As Integer = CInt((textLeft + textRight) / 2)

                             ' Text width is estimated as length x size x factor/100. For example,
                             ' 10 characters at size 22 with factor 28 give 61.6, so x = CInt(300
                             ' - 30.8) = 269. An empty string just returns centerX.
                             Dim centerCom = Function(text As String, fontSize As Double) As Integer
                                                 If String.IsNullOrEmpty(text) Then Return centerX
                                                 Dim textW As Double = text.Length * (fontSize * (comfont_factor / 100))
                                                 Return CInt(centerX - textW / 2)
                                             End Function
                             Dim centerLast = Function(text As String, fontSize As Double) As Integer
                                                  If String.IsNullOrEmpty(text) Then Return centerX
                                                  Dim textW As Double = text.Length * (fontSize * (commfratiolast / 100))
                                                  Return CInt(centerX - textW / 2)
                                              End Function
                             Dim centerOther = Function(text As String, fontSize As Double) As Integer
                                                   If String.IsNullOrEmpty(text) Then Return centerX
                                                   Dim textW As Double = text.Length * (fontSize * commfratioother / 100)
                                                   Return CInt(centerX - textW / 2)
                                               End Function

                             ' Height reserved for the text block is the sum of the font sizes of
                             ' the lines present, the steps the lines are drawn down by.
                             Dim headerTextH As Integer = 0
                             If Not String.IsNullOrEmpty(comname) Then headerTextH += CInt(comfont_size)
                             If Not String.IsNullOrEmpty(comlast) Then headerTextH += CInt(commfsizelast)
                             If Not String.IsNullOrEmpty(comaddress) Then headerTextH += CInt(commfsizeother)

                             Dim contactLine As String = ""
                             ' Both numbers are joined with " / " when present. Otherwise
                             ' whichever one exists is used alone. The result is prefixed with
                             ' "Contact No.:" and may be followed by the email, four spaces apart.
                             If Not String.IsNullOrEmpty(commobile) AndAlso Not String.IsNullOrEmpty(commobile_alt) Then
                                 contactLine = (commobile.Trim() & " / " & commobile_alt.Trim()).Trim()
                             ElseIf Not String.IsNullOrEmpty(commobile) Then
                                 contactLine = commobile.Trim()
                             ElseIf Not String.IsNullOrEmpty(commobile_alt) Then
                                 contactLine = commobile_alt.Trim()
                             End If

                             Dim infoLine As String = ""
                             If Not String.IsNullOrEmpty(contactLine) Then infoLine = "Contact No.: " & contactLine
                             If Not String.IsNullOrEmpty(comemail) Then
                                 If infoLine <> "" Then infoLine &= "    "
                                 infoLine = infoLine & "Email Id: " & comemail.Trim()
                             End If
                             If Not String.IsNullOrEmpty(infoLine) Then headerTextH += CInt(commfsizeother)

                             ' Only non-empty parts are joined with " // ", so no separator is
                             ' left dangling. If all three parts are empty, tagLine is empty and
                             ' takes no height.
                             Dim tagParts As New List(Of String)
                             If Not String.IsNullOrEmpty(com_tag) Then tagParts.Add(com_tag.Trim())
                             If Not String.IsNullOrEmpty(com_regd) Then tagParts.Add(com_regd.Trim())
                             If Not String.IsNullOrEmpty(com_auth) Then tagParts.Add(com_auth.Trim())
                             Dim tagLine As String = String.Join(" // ", tagParts.ToArray())
                             If Not String.IsNullOrEmpty(tagLine) Then headerTextH += CInt(commfsizeother)

                             ' The banner is as tall as the larger of the stacked text and the
                             ' tallest logo. For example, lines of 22+14+14+14+14 give 78, which
                             ' beats a 60-point logo.
                             Dim blockH As Integer = System.Math.Max(headerTextH, System.Math.Max(logoDrawH, logoDrawH2))
                             Dim topY As Integer = headY

                             If logoBytes IsNot Nothing Then
                                 ' Each logo is centered vertically inside blockH. With blockH 78
                                 ' and a 60-point logo, its top sits 9 points below topY. The cm
                                 ' matrix scales the unit image square to the drawn size, and its
                                 ' origin is the logo's bottom-left corner. q and Q keep the
                                 ' matrix from affecting later drawing.
                                 Dim logoTop As Integer = topY - (blockH - logoDrawH) \ 2
                                 sb.AppendLine("q")
                                 sb.AppendLine(logoDrawW & " 0 0 " & logoDrawH & " " & leftMargin & " " & (logoTop - logoDrawH) & " cm")
                                 sb.AppendLine("/Img1 Do")
                                 sb.AppendLine("Q")
                             End If

                             If logoBytes1 IsNot Nothing Then
                                 Dim logoTop2 As Integer = topY - (blockH - logoDrawH2) \ 2
                                 Dim logoX2 As Integer = rightLimit - rightMargin - logoDrawW2
                                 sb.AppendLine("q")
                                 sb.AppendLine(logoDrawW2 & " 0 0 " & logoDrawH2 & " " & logoX2 & " " & (logoTop2 - logoDrawH2) & " cm")
                                 sb.AppendLine("/Img2 Do")
                                 sb.AppendLine("Q")
                             End If

                             ' The text stack is centered within blockH the same way. Each line's
                             ' baseline is then placed one font size below the running textY.
                             Dim textY As Integer = topY - (blockH - headerTextH) \ 2

                             If Not String.IsNullOrEmpty(comname) Then
                                 Dim nameX As Integer = centerCom(comname, comfont_size)
                                 sb.AppendLine("BT")
                                 ' The stored color string is pasted straight before rg, so it
                                 ' must hold three numbers from 0 to 1 separated by spaces, like
                                 ' the default "0 0 0".
                                 sb.AppendLine(comfont_color & " rg")
                                 sb.AppendLine("/F0 " & comfont_size.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Tf")
                                 ' Every banner line uses /F0, the font object whose face is
                                 ' chosen from comfont and its bold and italic flags near the end
                                 ' of Run.
                                 sb.AppendLine("1 0 0 1 " & nameX & " " & (textY - CInt(comfont_size)) & " Tm (" & PdfEscape(comname) & ") Tj")
                                 sb.AppendLine("ET")
                                 textY = textY - CInt(comfont_size)
                             End If

                             If Not String.IsNullOrEmpty(comlast) Then
                                 Dim lastX As Integer = centerLast(comlast, commfsizelast)
                                 sb.AppendLine("BT")
                                 sb.AppendLine(commfcolorlast & " rg")
                                 sb.AppendLine("/F0 " & commfsizelast.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Tf")
                                 sb.AppendLine("1 0 0 1 " & lastX & " " & (textY - CInt(commfsizelast)) & " Tm (" & PdfEscape(comlast) & ") Tj")
                                 sb.AppendLine("ET")
                                 textY = textY - CInt(commfsizelast)
                             End If

                             If Not String.IsNullOrEmpty(comaddress) Then
                                 Dim addrX As Integer = centerOther(comaddress, commfsizeother)
                                 sb.AppendLine("BT")
                                 sb.AppendLine(commfcolorother & " rg")
                                 sb.AppendLine("/F0 " & commfsizeother.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Tf")
                                 sb.AppendLine("1 0 0 1 " & addrX & " " & (textY - CInt(commfsizeother)) & " Tm (" & PdfEscape(comaddress) & ") Tj")
                                 sb.AppendLine("ET")
                                 textY = textY - CInt(commfsizeother)
                             End If

                             If Not String.IsNullOrEmpty(infoLine) Then
                                 Dim infoX As Integer = centerOther(infoLine, commfsizeother)
                                 sb.AppendLine("BT")
                                 sb.AppendLine(commfcolorother & " rg")
                                 sb.AppendLine("/F0 " & commfsizeother.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Tf")
                                 sb.AppendLine("1 0 0 1 " & infoX & " " & (textY - CInt(commfsizeother)) & " Tm (" & PdfEscape(infoLine) & ") Tj")
                                 sb.AppendLine("ET")
                                 textY = textY - CInt(commfsizeother)
                             End If

                             If Not String.IsNullOrEmpty(tagLine) Then
                                 Dim tagX As Integer = centerOther(tagLine, commfsizeother)
                                 sb.AppendLine("BT")
                                 sb.AppendLine(commfcolorother & " rg")
                                 sb.AppendLine("/F0 " & commfsizeother.ToString(System.Globalization.CultureInfo.InvariantCulture) & " Tf")
                                 sb.AppendLine("1 0 0 1 " & tagX & " " & (textY - CInt(commfsizeother)) & " Tm (" & PdfEscape(tagLine) & ") Tj")
                                 sb.AppendLine("ET")
                                 textY = textY - CInt(commfsizeother)
                             End If

                             ' From the starting curY of 814 with blockH 78, headY becomes 736,
                             ' the rule is drawn at 732, and 724 is handed back to the caller.
                             headY = headY - blockH
                             sb.AppendLine("0.4 w")
                             sb.AppendLine("0.7 0.7 0.7 RG")
                             sb.AppendLine(leftMargin & " " & (headY - 4) & " m " & (rightLimit - rightMargin) & " " & (headY - 4) & " l S")
                             headY = headY - 12
                         End Sub
        ' Passing curY ByRef leaves it just below the first page's banner, where the patient boxes
        ' begin.
        drawHeader(content, curY)

        ' Each occurrence of this text in the builder ends a page when the content is split later.
        ' Any data text containing it would therefore split a page as well.
        Dim newPageMarker As String = "%%NEW_PAGE%%"
        ' This threshold does two jobs. A category starts on a new page when curY - 60 would fall
        ' below it, and any row that ends below it forces a page break.
        Dim neededAfterCategoryHeader As Integer = 80

        Dim boxHeight As Integer = 16
        Dim labelHeight As Integer = 12
        Dim gap As Integer = 2

        Dim tableGap As Integer = 1
        Dim rowGap As Integer = 6

        ' With usableWidth 539, the halves are 269 and 270. After the 1-point half-gaps, the first
        ' box is 28..296 and the second starts at 298 and is 269 wide.
        Dim halfUsable As Integer = usableWidth \ 2
        Dim secondHalfWidth As Integer = usableWidth - halfUsable

        Dim headCol1X As Integer = leftMargin
        Dim headCol1W As Integer = halfUsable - gap \ 2
        Dim headCol2X As Integer = leftMargin + halfUsable + gap \ 2
        Dim headCol2W As Integer = secondHalfWidth - gap \ 2


        ' The pale boxes are filled first and the text is drawn over them, because PDF paints in
        ' order. The fill color is reset to black before the text block.
        content.AppendLine("0.85 0.95 1 rg")
        content.AppendLine(headCol1X & " " & (curY - boxHeight) & " " & headCol1W & " " & boxHeight & " re f")
        content.AppendLine(headCol2X & " " & (curY - boxHeight) & " " & headCol2W & " " & boxHeight & " re f")
        content.AppendLine("0 0 0 rg")
        content.AppendLine("BT")
        content.AppendLine("/F1 11 Tf")
        content.AppendLine("1 0 0 1 " & headCol1X & " " & (curY - labelHeight) & " Tm (Reg. No.: " & PdfEscape(reg_no) & ") Tj")
        ' The date label is placed 150 points left of the second box's right edge, at x 417.
        Dim rpX As Integer = (headCol2X + headCol2W) - 150
        content.AppendLine("1 0 0 1 " & rpX & " " & (curY - labelHeight) & " Tm (Report Date: " & PdfEscape(r_dateparse) & ") Tj")
        content.AppendLine("ET")
        curY = curY - (boxHeight + rowGap)


        ' The columns take 40%, 15% and 18% of 539, giving 216, 81 and 97, and the last column
        ' takes the remaining 145 so the row fills exactly. Each x is offset by tableGap and each
        ' drawn width loses 1, leaving visible 1-point gaps.
        Dim col1W As Integer = CInt(usableWidth * 0.4)
        Dim col2W As Integer = CInt(usableWidth * 0.15)
        Dim col3W As Integer = CInt(usableWidth * 0.18)
        Dim col4W As Integer = usableWidth - (col1W + col2W + col3W)

        Dim patientcol1X As Integer = leftMargin
        Dim patientcol2X As Integer = patientcol1X + col1W + tableGap
        Dim patientcol3X As Integer = patientcol2X + col2W + tableGap
        Dim patientcol4X As Integer = patientcol3X + col3W + tableGap

        Dim patientcol1Wreal As Integer = col1W - tableGap
        Dim patientcol2Wreal As Integer = col2W - tableGap
        Dim patientcol3Wreal As Integer = col3W - tableGap
        Dim patientcol4Wreal As Integer = col4W - tableGap


        content.AppendLine("0.85 0.95 1 rg")
        content.AppendLine(patientcol1X & " " & (curY - boxHeight) & " " & patientcol1Wreal & " " & boxHeight & " re f")
        content.AppendLine(patientcol2X & " " & (curY - boxHeight) & " " & patientcol2Wreal & " " & boxHeight & " re f")
        content.AppendLine(patientcol3X & " " & (curY - boxHeight) & " " & patientcol3Wreal & " " & boxHeight & " re f")
        content.AppendLine(patientcol4X & " " & (curY - boxHeight) & " " & patientcol4Wreal & " " & boxHeight & " re f")

        content.AppendLine("0 0 0 rg")
        content.AppendLine("BT")
        content.AppendLine("/F1 11 Tf")
        content.AppendLine("1 0 0 1 " & patientcol1X & " " & (curY - labelHeight) & " Tm (Patient Name: " & PdfEscape(cust_name) & ") Tj")
        content.AppendLine("1 0 0 1 " & patientcol2X & " " & (curY - labelHeight) & " Tm (Age: " & PdfEscape(age) & ") Tj")
        content.AppendLine("1 0 0 1 " & patientcol3X & " " & (curY - labelHeight) & " Tm (Gender: " & PdfEscape(sex) & ") Tj")
        content.AppendLine("1 0 0 1 " & patientcol4X & " " & (curY - labelHeight) & " Tm (Mobile: " & PdfEscape(contact) & ") Tj")
        content.AppendLine("ET")
        curY = curY - (boxHeight + rowGap)

        ' secondBoxX is an offset from leftMargin and not an absolute x. The address box is
        ' 28..404 (width 376), and the Ref. By box starts at 406 with width 161.
        Dim secondBoxX As Integer = CInt(usableWidth * 0.7)
        Dim secondRestW As Integer = usableWidth - secondBoxX
        Dim secondHalfX1 As Integer = leftMargin
        Dim secondHalfW1 As Integer = secondBoxX - gap \ 2
        Dim secondHalfX3 As Integer = leftMargin + secondBoxX + gap \ 2
        Dim secondHalfW2 As Integer = secondRestW - gap \ 2


        content.AppendLine("0.85 0.95 1 rg")
        content.AppendLine(secondHalfX1 & " " & (curY - boxHeight) & " " & secondHalfW1 & " " & boxHeight & " re f")
        content.AppendLine(secondHalfX3 & " " & (curY - boxHeight) & " " & secondHalfW2 & " " & boxHeight & " re f")
        content.AppendLine("0 0 0 rg")
        content.AppendLine("BT")
        content.AppendLine("/F1 11 Tf")
        content.AppendLine("1 0 0 1 " & secondHalfX1 & " " & (curY - labelHeight) & " Tm (Address: " & PdfEscape(address1) & ") Tj")
        content.AppendLine("1 0 0 1 " & secondHalfX3 & " " & (curY - labelHeight) & " Tm (Ref. By: " & PdfEscape(refby) & ") Tj")
        content.AppendLine("ET")
        ' This row moves curY down 20, unlike the 22 used by the rows above.
        curY = curY - 20

        Dim titleText As String = "** Test Investigation Report **"
        ' Centering assumes 3 points per half character. The 31-character title gives x = 297 - 93
        ' = 204. Capping at usableWidth\2 keeps x at or right of leftMargin (297 - 269 = 28).
        Dim titleX As Integer = pageCenterX - System.Math.Min(titleText.Length * 3, usableWidth \ 2)
        content.AppendLine("BT")
        content.AppendLine("/F1 12 Tf")
        ' The 0.2 in the text matrix shears the glyphs, slanting the title to the right by a fifth
        ' of their height.
        content.AppendLine("1 0 0.2 1 " & titleX & " " & (curY - 12) & " Tm (" & PdfEscape(titleText) & ") Tj")
        content.AppendLine("ET")
        curY = curY - 8
        ' The line is stroked in the stroke color last set, the gray from drawHeader, because
        ' nothing in between resets RG.
        content.AppendLine(leftMargin & " " & (curY - 4) & " m " & (rightLimit - rightMargin) & " " & (curY - 4) & " l S")

        curY = curY - 18

        Dim investigationX As Integer = leftMargin
        ' 15% of the result width is moved to the investigation column twice. The first pass moves
        ' 17 (195+17, 113-17) and the second moves CInt(96*0.15) = 14, giving widths 226, 82 and
        ' 51, with x positions 28, 254 and 336. The Normal Value column starts at 387 and is 180
        ' wide, ending at the right margin, 567.
        Dim investigationW As Integer = 195
        Dim resultW As Integer = 113
        Dim flagW As Integer = 51

        Dim investigationPadL As Integer = CType(resultW * 0.15, Integer)
        investigationW += investigationPadL
        resultW -= investigationPadL

        Dim investigationPadR As Integer = CType(resultW * 0.15, Integer)
        investigationW += investigationPadR
        resultW -= investigationPadR

        Dim resultColX As Integer = leftMargin + investigationW
        Dim flagColX As Integer = resultColX + resultW
        Dim normalX As Integer = flagColX + flagW
        Dim normalW As Integer = usableWidth - (investigationW + resultW + flagW)

        ' Sorting the view groups rows of the same category together. The loop relies on this to
        ' start a new category heading only when cat_name changes from the previous row.
        Dim rows As DataView = details.DefaultView
        rows.Sort = "cat_name ASC, rp_id ASC"
        Dim currentInvestigations As String = Nothing

        For i As Integer = 0 To rows.Count - 1
            Dim bRow As DataRow = rows(i).Row
            Dim bcat As String = Convert.ToString(bRow("cat_name"))

            ' The comparison ignores case, so neighboring rows whose category names differ only in
            ' case share one heading. The heading shows the first row's spelling.
            If currentInvestigations Is Nothing OrElse Not String.Equals(currentInvestigations, bcat, StringComparison.OrdinalIgnoreCase) Then

                ' A new category needs room for its heading plus some rows. If curY is below 140,
                ' the page is closed and the banner, patient boxes and title are redrawn before
                ' the heading.
                If (curY - 60) < neededAfterCategoryHeader Then
                    content.AppendLine(newPageMarker)
                    curY = pageTop - pageBottom
                    ' After the banner, curY drops another 12 on continued pages. The first page's
                    ' patient boxes start directly under the banner.
                    drawHeader(content, curY)
                    curY = curY - 12
                    content.AppendLine("0.85 0.95 1 rg")
                    content.AppendLine(headCol1X & " " & (curY - boxHeight) & " " & headCol1W & " " & boxHeight & " re f")
                    content.AppendLine(headCol2X & " " & (curY - boxHeight) & " " & headCol2W & " " & boxHeight & " re f")
                    content.AppendLine("0 0 0 rg")
                    content.AppendLine("BT")
                    content.AppendLine("/F1 11 Tf")
                    content.AppendLine("1 0 0 1 " & headCol1X & " " & (curY - labelHeight) & " Tm (Reg. No.: " & PdfEscape(reg_no) & ") Tj")
                    Dim rpX1 As Integer = (headCol2X + headCol2W) - 150
                    content.AppendLine("1 0 0 1 " & rpX1 & " " & (curY - labelHeight) & " Tm (Report Date: " & PdfEscape(r_dateparse) & ") Tj")
                    content.AppendLine("ET")
                    curY = curY - (boxHeight + rowGap)

                    content.AppendLine("0.85 0.95 1 rg")
                    content.AppendLine(patientcol1X & " " & (curY - boxHeight) & " " & patientcol1Wreal & " " & boxHeight & " re f")
                    content.AppendLine(patientcol2X & " " & (curY - boxHeight) & " " & patientcol2Wreal & " " & boxHeight & " re f")
                    content.AppendLine(patientcol3X & " " & (curY - boxHeight) & " " & patientcol3Wreal & " " & boxHeight & " re f")
                    content.AppendLine(patientcol4X & " " & (curY - boxHeight) & " " & patientcol4Wreal & " " & boxHeight & " re f")
                    content.AppendLine("0 0 0 rg")
                    content.AppendLine("BT")
                    content.AppendLine("/F1 11 Tf")
                    content.AppendLine("1 0 0 1 " & patientcol1X & " " & (curY - labelHeight) & " Tm (Patient Name: " & PdfEscape(cust_name) & ") Tj")
                    content.AppendLine("1 0 0 1 " & patientcol2X & " " & (curY - labelHeight) & " Tm (Age: " & PdfEscape(age) & ") Tj")
                    content.AppendLine("1 0 0 1 " & patientcol3X & " " & (curY - labelHeight) & " Tm (Gender: " & PdfEscape(sex) & ") Tj")
                    content.AppendLine("1 0 0 1 " & patientcol4X & " " & (curY - labelHeight) & " Tm (Mobile: " & PdfEscape(contact) & ") Tj")
                    content.AppendLine("ET")
                    curY = curY - (boxHeight + rowGap)

                    content.AppendLine("0.85 0.95 1 rg")
                    content.AppendLine(secondHalfX1 & " " & (curY - boxHeight) & " " & secondHalfW1 & " " & boxHeight & " re f")
                    content.AppendLine(secondHalfX3 & " " & (curY - boxHeight) & " " & secondHalfW2 & " " & boxHeight & " re f")
                    content.AppendLine("0 0 0 rg")
                    content.AppendLine("BT")
                    content.AppendLine("/F1 11 Tf")
                    content.AppendLine("1 0 0 1 " & secondHalfX1 & " " & (curY - labelHeight) & " Tm (Address: " & PdfEscape(address1) & ") Tj")
                    content.AppendLine("1 0 0 1 " & secondHalfX3 & " " & (curY - labelHeight) & " Tm (Ref. By: " & PdfEscape(refby) & ") Tj")
                    content.AppendLine("ET")
                    curY = curY - 20

                    Dim titleText1 As String = "** Test Investigation Report **"
                    Dim titleX1 As Integer = pageCenterX - System.Math.Min(titleText1.Length * 3, usableWidth \ 2)
                    content.AppendLine("BT")
                    content.AppendLine("/F1 12 Tf")
                    content.AppendLine("1 0 0.2 1 " & titleX1 & " " & (curY - 12) & " Tm (" & PdfEscape(titleText1) & ") Tj")
                    content.AppendLine("ET")
                    curY = curY - 8
                    content.AppendLine(leftMargin & " " & (curY - 4) & " m " & (rightLimit - rightMargin) & " " & (curY - 4) & " l S")
                    curY = curY - 18

                End If

                ' A rule separates this category from the previous one. The first category gets no
                ' rule because currentInvestigations is still Nothing.
                If currentInvestigations IsNot Nothing Then
                    content.AppendLine(leftMargin & " " & (curY - 4) & " m " & (rightLimit - rightMargin) & " " & (curY - 4) & " l S")
                    curY = curY - 10
                End If


                Dim headerCatY As Integer = curY

                ' The gray band runs 12 points below headerCatY to 2 above it. The category name's
                ' baseline sits 10 below, and curY then drops 18 to the column-header row.
                content.AppendLine("0.9 0.9 0.9 rg")
                content.AppendLine(leftMargin & " " & (headerCatY - 12) & " " & usableWidth & " 14 re f")


                content.AppendLine("0 0 0 rg")
                Dim tx As Integer = pageCenterX - System.Math.Min(bcat.Length * 3, usableWidth \ 2)
                content.AppendLine("BT")
                content.AppendLine("/F1 12 Tf")
                content.AppendLine("1 0 0 1 " & tx & " " & (headerCatY - 10) & " Tm (" & PdfEscape(bcat) & ") Tj")
                content.AppendLine("ET")
                curY = curY - 18


                content.AppendLine("0.85 0.95 1 rg")
                content.AppendLine(investigationX & " " & (curY - 12) & " " & investigationW & " 14 re f")
                content.AppendLine(resultColX & " " & (curY - 12) & " " & resultW & " 14 re f")
                content.AppendLine(flagColX & " " & (curY - 12) & " " & flagW & " 14 re f")
                content.AppendLine(normalX & " " & (curY - 12) & " " & normalW & " 14 re f")


                content.AppendLine("0 0 0 rg")
                content.AppendLine("BT")
                content.AppendLine("/F1 11 Tf")
                content.AppendLine("0 0 0.7 rg")
                ' Column labels are centered by the same 3-points-per-half-character rule, capped
                ' at half the column. "Result" lands at 254 + 41 - 18 = 277 and "Flag" at 336 + 25
                ' - 12 = 349.
                Dim resultx As Integer = resultColX + (resultW \ 2) - System.Math.Min("Result".Length * 3, resultW \ 2)
                Dim flagx As Integer = flagColX + (flagW \ 2) - System.Math.Min("Flag".Length * 3, flagW \ 2)
                content.AppendLine("1 0 0 1 " & investigationX & " " & (curY - 9) & " Tm (Investigation) Tj")
                content.AppendLine("1 0 0 1 " & resultx & " " & (curY - 9) & " Tm (Result) Tj")
                content.AppendLine("1 0 0 1 " & flagx & " " & (curY - 9) & " Tm (Flag) Tj")
                content.AppendLine("1 0 0 1 " & normalX & " " & (curY - 9) & " Tm (Normal Value) Tj")
                content.AppendLine("ET")

                ' RG sets the stroke color to black for the cell outlines, replacing the gray used
                ' for rules. Later rules on this page are also drawn black until drawHeader sets
                ' gray again.
                content.AppendLine("0 0 0 rg 0 0 0 RG")         ' black lines
                content.AppendLine(investigationX & " " & (curY - 12) & " " & investigationW & " 14 re S")
                content.AppendLine(resultColX & " " & (curY - 12) & " " & resultW & " 14 re S")
                content.AppendLine(flagColX & " " & (curY - 12) & " " & flagW & " 14 re S")
                content.AppendLine(normalX & " " & (curY - 12) & " " & normalW & " 14 re S")


                curY = curY - 22

                currentInvestigations = bcat
            End If

            Dim btest As String = Convert.ToString(bRow("test"))
            Dim breading As String = Convert.ToString(bRow("reading"))
            ' The guarded lookup yields an empty string when the column is absent, and
            ' Convert.ToString turns a null cell into an empty string, so those cells print blank.
            Dim bnr As String = If(bRow.Table.Columns.Contains("nr"), Convert.ToString(bRow("nr")), "")
            Dim bflag As String = If(bRow.Table.Columns.Contains("flag"), Convert.ToString(bRow("flag")), "")

            ' Wrapping for possible half line in case Description
            Dim wrapT As Integer = 36

            Dim testpart1 As String = btest
            Dim testpart2 As String = ""

            ' Names longer than 36 characters are cut once: a 50-character name prints 36
            ' characters on the first line and 14 on the second, 14 points lower. The row height
            ' doubles from 14 to 28, and a second line is never cut again.
            If testpart1 IsNot Nothing AndAlso testpart1.Length > wrapT Then
                testpart2 = testpart1.Substring(wrapT)
                testpart1 = testpart1.Substring(0, wrapT)
            End If

            Dim rowHt As Integer = If(testpart2 <> "", 28, 14)

            content.AppendLine("BT")
            content.AppendLine("/F1 10 Tf")
            content.AppendLine("1 0 0 1 " & investigationX & " " & (curY - 9) & " Tm (" & PdfEscape(testpart1) & ") Tj")
            If testpart2 <> "" Then
                content.AppendLine("1 0 0 1 " & investigationX & " " & (curY - 23) & " Tm (" & PdfEscape(testpart2) & ") Tj")
            End If
            ' The reading is centered in the result column and capped at half its width (41), so x
            ' never falls left of the column. A 4-character reading starts at 254 + 41 - 12 = 283.
            Dim readingX As Integer = resultColX + (resultW \ 2) - System.Math.Min(If(breading IsNot Nothing, breading.Length, 0) * 3, (resultW \ 2))
            Dim flagTextX As Integer = flagColX + (flagW \ 2) - System.Math.Min(If(bflag IsNot Nothing, bflag.Length, 0) * 3, (flagW \ 2))
            content.AppendLine("1 0 0 1 " & readingX & " " & (curY - 9) & " Tm (" & PdfEscape(breading) & ") Tj")
            content.AppendLine("1 0 0 1 " & flagTextX & " " & (curY - 9) & " Tm (" & PdfEscape(bflag) & ") Tj")
            content.AppendLine("1 0 0 1 " & normalX & " " & (curY - 9) & " Tm (" & PdfEscape(bnr) & ") Tj")
            content.AppendLine("ET")

            ' Each cell rectangle's top is 2 points above curY and it extends rowHt down, matching
            ' the header cells drawn at curY - 12 with height 14.
            content.AppendLine(investigationX & " " & (curY - (rowHt - 2)) & " " & investigationW & " " & rowHt & " re S")
            content.AppendLine(resultColX & " " & (curY - (rowHt - 2)) & " " & resultW & " " & rowHt & " re S")
            content.AppendLine(flagColX & " " & (curY - (rowHt - 2)) & " " & flagW & " " & rowHt & " re S")
            content.AppendLine(normalX & " " & (curY - (rowHt - 2)) & " " & normalW & " " & rowHt & " re S")

            curY = curY - rowHt

            ' It looks ahead one row in the sorted view. The last row, or a row whose next
            ' neighbor has a different category, closes the category with a rule.
            Dim categoryEnds As Boolean = (i = rows.Count - 1) OrElse Not String.Equals(Convert.ToString(rows(i + 1)("cat_name")), bcat, StringComparison.OrdinalIgnoreCase)

            If categoryEnds Then
                content.AppendLine(leftMargin & " " & (curY - 4) & " m " & (rightLimit - rightMargin) & " " & (curY - 4) & " l S")
                curY = curY - 10
            End If

            ' Any row that leaves curY under 80 closes the page. The next page repeats the current
            ' category header when more of its rows follow.
            If curY < neededAfterCategoryHeader Then
                ' The page ends after this row, and curY is reset to the top before the banner and
                ' patient boxes are redrawn, just as in the category-start break.
                content.AppendLine(newPageMarker)

                curY = pageTop - pageBottom
                drawHeader(content, curY)
                curY = curY - 12
                content.AppendLine("0.85 0.95 1 rg")
                content.AppendLine(headCol1X & " " & (curY - boxHeight) & " " & headCol1W & " " & boxHeight & " re f")
                content.AppendLine(headCol2X & " " & (curY - boxHeight) & " " & headCol2W & " " & boxHeight & " re f")
                content.AppendLine("0 0 0 rg")
                content.AppendLine("BT")
                content.AppendLine("/F1 11 Tf")
                content.AppendLine("1 0 0 1 " & headCol1X & " " & (curY - labelHeight) & " Tm (Reg. No.: " & PdfEscape(reg_no) & ") Tj")
                Dim rpX1 As Integer = (headCol2X + headCol2W) - 150
                content.AppendLine("1 0 0 1 " & rpX1 & " " & (curY - labelHeight) & " Tm (Report Date: " & PdfEscape(r_dateparse) & ") Tj")
                content.AppendLine("ET")
                curY = curY - (boxHeight + rowGap)

                content.AppendLine("0.85 0.95 1 rg")
                content.AppendLine(patientcol1X & " " & (curY - boxHeight) & " " & patientcol1Wreal & " " & boxHeight & " re f")
                content.AppendLine(patientcol2X & " " & (curY - boxHeight) & " " & patientcol2Wreal & " " & boxHeight & " re f")
                content.AppendLine(patientcol3X & " " & (curY - boxHeight) & " " & patientcol3Wreal & " " & boxHeight & " re f")
                content.AppendLine(patientcol4X & " " & (curY - boxHeight) & " " & patientcol4Wreal & " " & boxHeight & " re f")
                content.AppendLine("0 0 0 rg")
                content.AppendLine("BT")
                content.AppendLine("/F1 11 Tf")
                content.AppendLine("1 0 0 1 " & patientcol1X & " " & (curY - labelHeight) & " Tm (Patient Name: " & PdfEscape(cust_name) & ") Tj")
                content.AppendLine("1 0 0 1 " & patientcol2X & " " & (curY - labelHeight) & " Tm (Age: " & PdfEscape(age) & ") Tj")
                content.AppendLine("1 0 0 1 " & patientcol3X & " " & (curY - labelHeight) & " Tm (Gender: " & PdfEscape(sex) & ") Tj")
                content.AppendLine("1 0 0 1 " & patientcol4X & " " & (curY - labelHeight) & " Tm (Mobile: " & PdfEscape(contact) & ") Tj")
                content.AppendLine("ET")
                curY = curY - (boxHeight + rowGap)


                content.AppendLine("0.85 0.95 1 rg")
                content.AppendLine(secondHalfX1 & " " & (curY - boxHeight) & " " & secondHalfW1 & " " & boxHeight & " re f")
                content.AppendLine(secondHalfX3 & " " & (curY - boxHeight) & " " & secondHalfW2 & " " & boxHeight & " re f")
                content.AppendLine("0 0 0 rg")
                content.AppendLine("BT")
                content.AppendLine("/F1 11 Tf")
                content.AppendLine("1 0 0 1 " & secondHalfX1 & " " & (curY - labelHeight) & " Tm (Address: " & PdfEscape(address1) & ") Tj")
                content.AppendLine("1 0 0 1 " & secondHalfX3 & " " & (curY - labelHeight) & " Tm (Ref. By: " & PdfEscape(refby) & ") Tj")
                content.AppendLine("ET")
                curY = curY - 20

                Dim titleText1 As String = "** Test Investigation Report **"
                Dim titleX1 As Integer = pageCenterX - System.Math.Min(titleText1.Length * 3, usableWidth \ 2)
                content.AppendLine("BT")
                content.AppendLine("/F1 12 Tf")
                content.AppendLine("1 0 0.2 1 " & titleX1 & " " & (curY - 12) & " Tm (" & PdfEscape(titleText1) & ") Tj")
                content.AppendLine("ET")
                curY = curY - 8
                content.AppendLine(leftMargin & " " & (curY - 4) & " m " & (rightLimit - rightMargin) & " " & (curY - 4) & " l S")
                curY = curY - 18

                ' The category's heading and table header go on only when its rows do.
                If Not categoryEnds Then
                    ' currentInvestigations equals this row's category here, so the repeated
                    ' heading names the category whose rows continue.
                    Dim headerCatY1 As Integer = curY

                    content.AppendLine("0.9 0.9 0.9 rg")
                    content.AppendLine(leftMargin & " " & (headerCatY1 - 12) & " " & usableWidth & " 14 re f")
                    content.AppendLine("0 0 0 rg")
                    Dim tx1 As Integer = pageCenterX - System.Math.Min(currentInvestigations.Length * 3, usableWidth \ 2)
                    content.AppendLine("BT")
                    content.AppendLine("/F1 12 Tf")
                    content.AppendLine("1 0 0 1 " & tx1 & " " & (headerCatY1 - 10) & " Tm (" & PdfEscape(currentInvestigations) & ") Tj")
                    content.AppendLine("ET")
                    curY = curY - 18

                    content.AppendLine("0.85 0.95 1 rg")
                    content.AppendLine(investigationX & " " & (curY - 12) & " " & investigationW & " 14 re f")
                    content.AppendLine(resultColX & " " & (curY - 12) & " " & resultW & " 14 re f")
                    content.AppendLine(flagColX & " " & (curY - 12) & " " & flagW & " 14 re f")
                    content.AppendLine(normalX & " " & (curY - 12) & " " & normalW & " 14 re f")

                    content.AppendLine("0 0 0 rg")
                    content.AppendLine("BT")
                    content.AppendLine("/F1 11 Tf")
                    content.AppendLine("0 0 0.7 rg")
                    Dim resultx1 As Integer = resultColX + (resultW \ 2) - System.Math.Min("Result".Length * 3, resultW \ 2)
                    Dim flagx1 As Integer = flagColX + (flagW \ 2) - System.Math.Min("Flag".Length * 3, flagW \ 2)
                    content.AppendLine("1 0 0 1 " & investigationX & " " & (curY - 9) & " Tm (Investigation) Tj")
                    content.AppendLine("1 0 0 1 " & resultx1 & " " & (curY - 9) & " Tm (Result) Tj")
                    content.AppendLine("1 0 0 1 " & flagx1 & " " & (curY - 9) & " Tm (Flag) Tj")
                    content.AppendLine("1 0 0 1 " & normalX & " " & (curY - 9) & " Tm (Normal Value) Tj")
                    content.AppendLine("ET")

                    content.AppendLine("0 0 0 rg 0 0 0 RG")        '  black line bottom
                    content.AppendLine(investigationX & " " & (curY - 12) & " " & investigationW & " 14 re S")
                    content.AppendLine(resultColX & " " & (curY - 12) & " " & resultW & " 14 re S")
                    content.AppendLine(flagColX & " " & (curY - 12) & " " & flagW & " 14 re S")
                    content.AppendLine(normalX & " " & (curY - 12) & " " & normalW & " 14 re S")
                    curY = curY - 22
                End If
            End If

        Next

        ' The end line sits 12 below the last content. No page-break check runs before it, so it
        ' follows whatever curY the loop left.
        curY = curY - 12

        Dim endtxt As String = "** End of Report **"
        Dim endX As Integer = pageCenterX - System.Math.Min(endtxt.Length * 3, usableWidth \ 2)
        content.AppendLine("BT")
        content.AppendLine("/F1 10 Tf")
        content.AppendLine("1 0 0 1 " & endX & " " & curY & " Tm (" & endtxt & ") Tj")
        content.AppendLine("ET")

        Dim margin As Integer = 40

        ' The page count is the number of markers plus one. Each part keeps the line break that
        ' followed its marker, which a content stream accepts as whitespace.
        Dim pagesContent() As String = content.ToString().Split(New String() {newPageMarker}, StringSplitOptions.None)
        Dim pageCount As Integer = pagesContent.Length


        ' The timestamp is taken once, so every page shows the same generation time.
        Dim currenttime As String = DateTime.Now.ToString("dd-MMM-yy h:mm:ss tt")
        Dim contents As New List(Of Byte())
        For pi As Integer = 0 To pageCount - 1

            Dim btext As String = pagesContent(pi)
            Dim stream As New StringBuilder(btext)

            ' The footer rule sits at y 60. Below it, the legal text and the page number share a
            ' baseline at 40, the time sits at 30, and the sign text starts at x 427.
            stream.AppendLine(leftMargin & " " & (margin + 20) & " m " & (rightLimit - rightMargin) & " " & (margin + 20) & " l S")
            stream.AppendLine("BT")
            stream.AppendLine("/F1 8 Tf")
            stream.AppendLine("1 0 0 1 " & leftMargin & " " & margin & " Tm (" & PdfEscape(com_legal) & ") Tj")
            stream.AppendLine("ET")
            stream.AppendLine("BT")
            stream.AppendLine("/F1 8 Tf")
            stream.AppendLine("1 0 0 1 " & leftMargin & " " & (margin - 10) & " Tm (" & PdfEscape(currenttime) & ") Tj")
            stream.AppendLine("ET")

            ' "Page 2/5" has 8 characters, so footerX = 297 - 24 = 273. The total comes from the
            ' split, so it matches the number of page objects written later.
            Dim pageText As String = "Page " & (pi + 1).ToString() & "/" & pageCount.ToString()
            Dim footerX As Integer = pageCenterX - System.Math.Min(pageText.Length * 3, usableWidth \ 2)
            stream.AppendLine("BT")
            stream.AppendLine("/F1 8 Tf")
            stream.AppendLine("1 0 0 1 " & footerX & " " & margin & " Tm (" & PdfEscape(pageText) & ") Tj")
            stream.AppendLine("ET")

            Dim signX As Integer = rightLimit - rightMargin - 140
            If signX < leftMargin Then signX = leftMargin
            stream.AppendLine("BT")
            stream.AppendLine("/F1 8 Tf")
            stream.AppendLine("1 0 0 1 " & signX & " " & margin & " Tm (" & PdfEscape(com_sign) & ") Tj")
            stream.AppendLine("ET")

            ' ASCII encoding replaces any non-ASCII character with '?'. The resulting byte length
            ' is what the stream's /Length later declares.
            contents.Add(System.Text.Encoding.ASCII.GetBytes(stream.ToString()))

        Next

        ' The configured font name is matched by substring against the standard Type1 families.
        ' Times needs the "-Roman" suffix for its plain face, while plain Courier and Helvetica
        ' take no suffix. Any unrecognised name ends up as Helvetica.
        Dim fname As String = "Helvetica"
        Dim lowerComFont As String = comfont.ToLower()

        If lowerComFont.Contains("times") OrElse lowerComFont.Contains("serif") OrElse lowerComFont.Contains("roman") OrElse lowerComFont.Contains("georgia") Then
            fname = "Times"

            If comfont_bold AndAlso comfont_italic Then
                fname = fname & "-BoldItalic"
            ElseIf comfont_bold Then
                fname = fname & "-Bold"
            ElseIf comfont_italic Then
                fname = fname & "-Italic"
            Else
                fname = fname & "-Roman"
            End If

        ElseIf lowerComFont.Contains("courier") OrElse lowerComFont.Contains("mono") OrElse lowerComFont.Contains("consolas") OrElse lowerComFont.Contains("lucida") Then
            fname = "Courier"

            If comfont_bold AndAlso comfont_italic Then
                fname = fname & "-BoldOblique"
            ElseIf comfont_bold Then
                fname = fname & "-Bold"
            ElseIf comfont_italic Then
                fname = fname & "-Oblique"
            End If

        Else

            fname = "Helvetica"  ' Sans-serif 
            If comfont_bold AndAlso comfont_italic Then
                fname = fname & "-BoldOblique"
            ElseIf comfont_bold Then
                fname = fname & "-Bold"
            ElseIf comfont_italic Then
                fname = fname & "-Oblique"
            End If

        End If

        Dim pdfStream As New MemoryStream()
        ' The ASCII encoding writes no byte-order mark, so "%PDF-1.4" starts at byte 0. The writer
        ' uses bare line feeds, so every offset counts one byte per line end.
        Dim sWriter As New StreamWriter(pdfStream, System.Text.Encoding.ASCII)
        sWriter.NewLine = vbLf

        sWriter.Write("%PDF-1.4" & vbLf)
        ' The writer buffers, so each Flush makes pdfStream.Position reflect everything written
        ' before an offset is recorded or raw bytes are appended.
        sWriter.Flush()

        Dim contentsCount As Integer = contents.Count
        Dim objCatalog As Integer = 1
        Dim objPages As Integer = 2
        Dim objFirstPage As Integer = 3
        ' Objects are numbered in the order they are written. With two pages and both logos:
        ' catalog 1, pages 2, page objects 3 and 4, F1 5, F0 6, Img1 7, Img2 8, contents 9 and 10,
        ' giving an xrefSize of 11.
        Dim objFont As Integer = objFirstPage + contentsCount     ' Helvetica
        Dim objFontCom As Integer = objFont + 1                   ' Font from Banner 
        Dim objImg1 As Integer = 0
        Dim objImg2 As Integer = 0

        If logoBytes IsNot Nothing Then
            objImg1 = objFontCom + 1
        End If

        If logoBytes1 IsNot Nothing Then
            ' Img2 takes the number right after Img1 when the first logo exists, otherwise the one
            ' right after the F0 font. Content objects then follow whichever image came last.
            If objImg1 > 0 Then objImg2 = objImg1 + 1
            If objImg1 = 0 Then objImg2 = objFontCom + 1
        End If

        Dim objFirstContent As Integer = objFontCom + 1

        If objImg1 > 0 Then objFirstContent = objImg1 + 1
        If objImg2 > 0 Then objFirstContent = objImg2 + 1

        Dim objLastContent As Integer = objFirstContent + contentsCount - 1

        Dim xrefSize As Integer = objLastContent + 1
        ' offsets is indexed by object number. Entry 0 is the free-list head, and each later entry
        ' is filled just before its object is written.
        Dim offsets() As Integer = New Integer(xrefSize - 1) {}
        offsets(0) = 0

        offsets(objCatalog) = CInt(pdfStream.Position)
        sWriter.Write(objCatalog & " 0 obj" & vbLf)
        sWriter.Write("<< /Type /Catalog /Pages " & objPages & " 0 R >>" & vbLf & "endobj" & vbLf)
        sWriter.Flush()

        offsets(objPages) = CInt(pdfStream.Position)
        Dim kids As New StringBuilder()
        For pi2 As Integer = 0 To contentsCount - 1
            kids.Append((objFirstPage + pi2).ToString() & " 0 R ")
        Next

        sWriter.Write(objPages & " 0 obj" & vbLf)
        sWriter.Write("<< /Type /Pages /Kids [" & kids.ToString().Trim() & "] /Count " & contentsCount & " >>" & vbLf & "endobj" & vbLf)
        sWriter.Flush()

        ' Every page object lists both fonts and whichever logos exist. The banner on every page
        ' refers to /Img1, /Img2 and /F0, so the resources must match the drawHeader output.
        For pi3 As Integer = 0 To contentsCount - 1
            Dim objPage As Integer = objFirstPage + pi3
            offsets(objPage) = CInt(pdfStream.Position)
            Dim objContent As Integer = objFirstContent + pi3

            Dim fontRes As String = "/Font << /F1 " & objFont & " 0 R /F0 " & objFontCom & " 0 R >>"
            Dim xobjectsRes As String = ""
            If logoBytes IsNot Nothing Then xobjectsRes &= "/Img1 " & objImg1 & " 0 R "
            If logoBytes1 IsNot Nothing Then xobjectsRes &= "/Img2 " & objImg2 & " 0 R "
            If xobjectsRes <> "" Then fontRes &= " /XObject << " & xobjectsRes & " >>"

            sWriter.Write(objPage & " 0 obj" & vbLf)
            sWriter.Write("<< /Type /Page /Parent " & objPages & " 0 R /MediaBox [0 0 " & rightLimit & " " & pageTop & "] /Resources << " & fontRes & " >> /Contents " & objContent & " 0 R >>" & vbLf & "endobj" & vbLf)
            sWriter.Flush()
        Next

        offsets(objFont) = CInt(pdfStream.Position)
        sWriter.Write(objFont & " 0 obj" & vbLf)
        sWriter.Write("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>" & vbLf & "endobj" & vbLf)
        sWriter.Flush()

        offsets(objFontCom) = CInt(pdfStream.Position)
        sWriter.Write(objFontCom & " 0 obj" & vbLf)
        sWriter.Write("<< /Type /Font /Subtype /Type1 /BaseFont /" & fname & " >>" & vbLf & "endobj" & vbLf)
        sWriter.Flush()

        If logoBytes IsNot Nothing Then
            offsets(objImg1) = CInt(pdfStream.Position)
            sWriter.Write(objImg1 & " 0 obj" & vbLf)
            ' Width and Height are the source pixel size. The cm matrix in the content stream, not
            ' this dictionary, sets the drawn size.
            sWriter.Write("<< /Type /XObject /Subtype /Image /Width " & logoW & " /Height " & logoH & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & logoBytes.Length & " >>" & vbLf)
            sWriter.Write("stream" & vbLf)
            sWriter.Flush()
            ' The JPEG bytes bypass the text writer and go straight into the MemoryStream. The
            ' Flush just before ensures they land after the dictionary and the stream keyword.
            pdfStream.Write(logoBytes, 0, logoBytes.Length)
            sWriter.Write(vbLf & "endstream" & vbLf & "endobj" & vbLf)
            sWriter.Flush()
        End If

        If logoBytes1 IsNot Nothing Then
            offsets(objImg2) = CInt(pdfStream.Position)
            sWriter.Write(objImg2 & " 0 obj" & vbLf)
            sWriter.Write("<< /Type /XObject /Subtype /Image /Width " & logoW1 & " /Height " & logoH1 & " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & logoBytes1.Length & " >>" & vbLf)
            sWriter.Write("stream" & vbLf)
            sWriter.Flush()
            pdfStream.Write(logoBytes1, 0, logoBytes1.Length)
            sWriter.Write(vbLf & "endstream" & vbLf & "endobj" & vbLf)
            sWriter.Flush()
        End If

        For pi4 As Integer = 0 To contentsCount - 1
            Dim objContent As Integer = objFirstContent + pi4
            offsets(objContent) = CInt(pdfStream.Position)
            Dim b As Byte() = contents(pi4)
            sWriter.Write(objContent & " 0 obj" & vbLf)
            ' /Length is the byte count of the ASCII content, and the line feed before endstream
            ' is not counted.
            sWriter.Write("<< /Length " & b.Length & " >>" & vbLf & "stream" & vbLf)
            sWriter.Flush()
            pdfStream.Write(b, 0, b.Length)
            sWriter.Write(vbLf & "endstream" & vbLf & "endobj" & vbLf)
            sWriter.Flush()
        Next

        Dim xrefPos As Integer = CInt(pdfStream.Position)
        sWriter.Write("xref" & vbLf)
        sWriter.Write("0 " & xrefSize.ToString() & vbLf)
        ' Each xref entry is 20 bytes: ten offset digits, a space, five generation digits, a
        ' space, the type letter, a space and a line feed. That is why the line ends with a space
        ' before vbLf.
        sWriter.Write("0000000000 65535 f " & vbLf)

        For oi As Integer = 1 To xrefSize - 1
            sWriter.Write(offsets(oi).ToString("0000000000") & " 00000 n " & vbLf)
        Next

        sWriter.Write("trailer" & vbLf)
        sWriter.Write("<< /Size " & (xrefSize).ToString() & " /Root " & objCatalog & " 0 R >>" & vbLf)
        sWriter.Write("startxref" & vbLf)
        ' startxref gives the byte position where the "xref" keyword begins, recorded before it
        ' was written.
        sWriter.Write(xrefPos & vbLf)
        sWriter.Write("%%EOF")
        sWriter.Flush()

        ' When no path is given, the file goes to the temp folder as Sample1_ plus reg_no plus
        ' .pdf. reg_no is used unchanged, so characters invalid in a file name make WriteAllBytes
        ' throw.
        Dim outPath As String = If(String.IsNullOrEmpty(outputPath), IO.Path.Combine(IO.Path.GetTempPath(), "Sample1_" & reg_no & ".pdf"), outputPath)

        IO.File.WriteAllBytes(outPath, pdfStream.ToArray())

        ' Process.Start is given the PDF path itself rather than a program to run.
        If openAfter Then Process.Start(outPath)

    End Sub

    ''' <summary>
    ''' Escapes text destined for a PDF literal string, turning a null input into an empty string.
    ''' For example, a(b)\c becomes a\(b\)\\c.
    ''' </summary>
    Private Shared Function PdfEscape(s As String) As String

        If s Is Nothing Then Return ""

        ' Backslashes are doubled first. Doing it after the parentheses would double the escape
        ' characters just added, turning \( into \\( and leaving an unbalanced parenthesis in the
        ' literal.
        Return s.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")

    End Function

    ''' <summary>
    ''' Returns Nothing as an empty string and returns strings no longer than maxLen as they are. A
    ''' longer string comes back with its first maxLen - 1 characters, so Shorten("abcdef", 4) gives
    ''' "abc".
    ''' </summary>
    Private Shared Function Shorten(s As String, maxLen As Integer) As String

        If s Is Nothing Then Return ""
        If s.Length <= maxLen Then Return s

        Return s.Substring(0, maxLen - 1)

    End Function

End Class
