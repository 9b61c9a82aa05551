' Edits the single stored company profile: contact details from the basic table, and labels,
' report names, three sets of font settings and two logo file names from the Basic1 table. On load
' the form first adds any missing Basic1 columns, then fills its boxes from the first row of each
' table, keeping each row's ID in a box for the later UPDATE. The browse and color buttons change
' only the on-screen boxes. The UPDATE menu writes basic and then Basic1 from those boxes. Every
' database method opens and closes the one shared connection held by SQL, so no two of them can
' overlap.
Imports System.Data.OleDb
Imports System.IO

Public Class Company
    Dim Dadapter As OleDbDataAdapter
    Dim DSet As DataSet
    Dim DSet2 As DataSet
    Dim ConCMD As OleDbCommand
    Dim cmd As OleDbCommand
    ''' <summary>
    ''' Supplies con, the OleDbConnection that every method below opens before its command and
    ''' closes afterwards.
    ''' </summary>
    Dim SQL As New Class1
    Private Sub Company_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' With KeyPreview on, the form's KeyDown handler sees Enter before the focused control
        ' does, which lets it be turned into Tab.
        Me.KeyPreview = True
        ' Must run before gettag. gettag reads every settings column by name, and the reader
        ' throws on a column name the table lacks.
        CheckAndAddColumns()
        getdetail()
        gettag()
    End Sub

    ''' <summary>
    ''' Adds any missing settings columns to Basic1 so that databases created before these fields
    ''' still load and save. An error is shown, and the connection is always closed.
    ''' </summary>
    Private Sub CheckAndAddColumns()
        Try
            SQL.con.Open()
            ' List of columns to check and add if they don't exist
            ' Format: columnName, dataType
            Dim columnsToAdd As New Dictionary(Of String, String) From {
                {"tag", "TEXT(100)"},
                {"regd", "TEXT(100)"},
                {"auth", "TEXT(100)"},
                {"legal", "TEXT(100)"},
                {"sign", "TEXT(100)"},
                {"rptname", "TEXT(100)"},
                {"rptname1", "TEXT(100)"},
                {"com_font_name", "TEXT(50)"},
                {"com_font_size", "DOUBLE"},
                {"com_font_bold", "YESNO"},
                {"com_font_italic", "YESNO"},
                {"com_font_color", "TEXT(50)"},
                {"com_font_factor", "DOUBLE"},
                {"com_font_name_last", "TEXT(50)"},
                {"com_font_size_last", "DOUBLE"},
                {"com_font_bold_last", "YESNO"},
                {"com_font_italic_last", "YESNO"},
                {"com_font_color_last", "TEXT(20)"},
                {"com_font_factor_last", "DOUBLE"},
                {"com_font_name_other", "TEXT(50)"},
                {"com_font_size_other", "DOUBLE"},
                {"com_font_bold_other", "YESNO"},
                {"com_font_italic_other", "YESNO"},
                {"com_font_color_other", "TEXT(20)"},
                {"com_font_factor_other", "DOUBLE"},
                {"logo", "TEXT(255)"},
                {"logo2", "TEXT(255)"}
            }

            ' Try to add each column if it doesn't exist
            For Each col In columnsToAdd
                Try
                    ' Try to select the column to check if it exists
                    Dim checkCmd As New OleDbCommand("SELECT " & col.Key & " FROM Basic1 WHERE 1=0", SQL.con)
                    checkCmd.ExecuteNonQuery()
                Catch
                    ' Column doesn't exist, add it
                    Dim addColumnCmd As New OleDbCommand("ALTER TABLE Basic1 ADD COLUMN " & col.Key & " " & col.Value, SQL.con)
                    ' If this ALTER throws, the outer Catch ends the loop and shows the error,
                    ' and the remaining columns in the list are not added.
                    addColumnCmd.ExecuteNonQuery()
                End Try
            Next
        Catch ex As Exception
            ' A failure here only shows a message. Load then goes on to getdetail and gettag.
            MsgBox(ex.Message)
        Finally
            SQL.con.Close()
        End Try
    End Sub

    Private Sub Company_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is swallowed and a Tab is sent instead, so Enter moves focus to the next control
        ' in tab order.
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True ' prevent default beep or newline
            SendKeys.Send("{TAB}")
        End If
    End Sub
    ''' <summary>
    ''' Fills the contact boxes from the first row of basic. txtid keeps that row's ID for
    ''' updatedetail's WHERE clause. com_name is shown in txtname, but updatedetail does not write
    ''' it back.
    ''' </summary>
    Private Sub getdetail()
        Using cmd As New OleDbCommand("Select * from basic", SQL.con)
            cmd.CommandType = CommandType.Text
            cmd.Connection = SQL.con
            SQL.con.Open()
            Using reader As OleDbDataReader = cmd.ExecuteReader()
                reader.Read()
                txtid.Text = reader("ID").ToString()
                txtname.Text = reader("com_name").ToString()
                txtlastname.Text = reader("com_last").ToString()
                txtproprietor.Text = reader("proprietor").ToString()
                txtcontact.Text = reader("contact").ToString()
                txtmob.Text = reader("contact2").ToString()
                txtemail.Text = reader("email").ToString()
                txtaddress.Text = reader("address").ToString()
                ' The connection is closed at several levels. Close on an already closed
                ' OleDbConnection does nothing, so the later calls are harmless.
                SQL.con.Close()
            End Using
            SQL.con.Close()
        End Using
        SQL.con.Close()
    End Sub

    ''' <summary>
    ''' Loads the first Basic1 row into the label, report, font and logo controls. The ID goes to
    ''' txtid1 for updatetag.
    ''' </summary>
    Private Sub gettag()
        Using cmd As New OleDbCommand("Select * from Basic1", SQL.con)
            cmd.CommandType = CommandType.Text
            cmd.Connection = SQL.con
            SQL.con.Open()
            Using reader As OleDbDataReader = cmd.ExecuteReader()
                reader.Read()
                txtid1.Text = reader("ID").ToString()
                txttag.Text = reader("tag").ToString()
                txtregd.Text = reader("regd").ToString()
                txtauth.Text = reader("auth").ToString()
                txtlegal.Text = reader("legal").ToString()
                txtsign.Text = reader("sign").ToString()
                txtreport.Text = reader("rptname").ToString()
                txtrptwithout.Text = reader("rptname1").ToString()
                ' Rows that existed before CheckAndAddColumns added a column hold DBNull in it.
                ' The If falls back to Arial, size 18, factor 18, not bold or italic, and color "0
                ' 0 0", so a later UPDATE stores these values.
                txtcomfontname.Text = If(IsDBNull(reader("com_font_name")), "Arial", reader("com_font_name").ToString())
                txtcomfontsize.Text = If(IsDBNull(reader("com_font_size")), "18", reader("com_font_size").ToString())
                chkcombold.Checked = If(IsDBNull(reader("com_font_bold")), False, CBool(reader("com_font_bold")))
                chkcomitalic.Checked = If(IsDBNull(reader("com_font_italic")), False, CBool(reader("com_font_italic")))
                txtcomfontcolor.Text = If(IsDBNull(reader("com_font_color")), "0 0 0", reader("com_font_color").ToString())
                com_font_factor.Text = If(IsDBNull(reader("com_font_factor")), "18", reader("com_font_factor").ToString())
                txtcomfontname_last.Text = If(IsDBNull(reader("com_font_name_last")), "Arial", reader("com_font_name_last").ToString())
                txtcomfontsize_last.Text = If(IsDBNull(reader("com_font_size_last")), "18", reader("com_font_size_last").ToString())
                chkcombold_last.Checked = If(IsDBNull(reader("com_font_bold_last")), False, CBool(reader("com_font_bold_last")))
                chkcomitalic_last.Checked = If(IsDBNull(reader("com_font_italic_last")), False, CBool(reader("com_font_italic_last")))
                txtcomfontcolor_last.Text = If(IsDBNull(reader("com_font_color_last")), "0 0 0", reader("com_font_color_last").ToString())
                com_font_factor_last.Text = If(IsDBNull(reader("com_font_factor_last")), "18", reader("com_font_factor_last").ToString())
                txtcomfontname_other.Text = If(IsDBNull(reader("com_font_name_other")), "Arial", reader("com_font_name_other").ToString())
                txtcomfontsize_other.Text = If(IsDBNull(reader("com_font_size_other")), "18", reader("com_font_size_other").ToString())
                chkcombold_other.Checked = If(IsDBNull(reader("com_font_bold_other")), False, CBool(reader("com_font_bold_other")))
                chkcomitalic_other.Checked = If(IsDBNull(reader("com_font_italic_other")), False, CBool(reader("com_font_italic_other")))
                txtcomfontcolor_other.Text = If(IsDBNull(reader("com_font_color_other")), "0 0 0", reader("com_font_color_other").ToString())
                com_font_factor_other.Text = If(IsDBNull(reader("com_font_factor_other")), "18", reader("com_font_factor_other").ToString())
                ' Load logo image if available
                Dim logoPath As String = If(IsDBNull(reader("logo")), "", reader("logo").ToString())
                ' The stored name is kept even when its file is missing or cannot be read, so the
                ' next UPDATE writes it back as it was.
                txtLogoPath.Text = logoPath
                If Not String.IsNullOrEmpty(logoPath) Then
                    ' Only a file name is stored. It is resolved against an Images folder under
                    ' the application's base directory, the same folder the browse buttons copy
                    ' into.
                    Dim fullPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images", logoPath)
                    If File.Exists(fullPath) Then
                        Try
                            Using fs As New FileStream(fullPath, FileMode.Open, FileAccess.Read)
                                ' Image.FromStream needs its stream to stay open for the image's
                                ' lifetime. Copying into a new Bitmap lets the Using close the
                                ' stream and leaves the file unlocked, so a later browse can
                                ' overwrite it with File.Copy.
                                picLogo.Image = New Bitmap(Image.FromStream(fs))
                            End Using
                        Catch ex As Exception
                        End Try
                    End If
                End If

                ' Load second logo image if available
                Dim logo2Path As String = If(IsDBNull(reader("logo2")), "", reader("logo2").ToString())
                txtLogo2Path.Text = logo2Path
                If Not String.IsNullOrEmpty(logo2Path) Then
                    ' Same lookup as the first logo, but the result goes to picLogo2. A missing or
                    ' unreadable file leaves the picture box as it was.
                    Dim fullPath2 As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images", logo2Path)
                    If File.Exists(fullPath2) Then
                        Try
                            Using fs2 As New FileStream(fullPath2, FileMode.Open, FileAccess.Read)
                                picLogo2.Image = New Bitmap(Image.FromStream(fs2))
                            End Using
                        Catch ex As Exception
                        End Try
                    End If
                End If

                SQL.con.Close()
            End Using
            SQL.con.Close()
        End Using
        SQL.con.Close()
    End Sub

    ''' <summary>
    ''' Writes the contact boxes back to the basic row whose ID was loaded by getdetail. The OLE DB
    ''' provider binds ? placeholders by position, so the parameters must be added in the same order
    ''' as the columns in the SQL. The @ names play no part in binding.
    ''' </summary>
    Private Sub updatedetail()
        Dim odbcommand As New OleDbCommand("Update basic set com_last=?, proprietor=?, contact=?, contact2=?, email=?, address=? Where ID=?", SQL.con)
        odbcommand.Parameters.AddWithValue("@com_last", txtlastname.Text)
        odbcommand.Parameters.AddWithValue("@proprietor", txtproprietor.Text)
        odbcommand.Parameters.AddWithValue("@contact", txtcontact.Text)
        odbcommand.Parameters.AddWithValue("@contact2", txtmob.Text)
        odbcommand.Parameters.AddWithValue("@email", txtemail.Text)
        odbcommand.Parameters.AddWithValue("@address", txtaddress.Text)
        ' CInt throws on an empty or non-numeric hidden ID. The caller's Catch then shows that
        ' error.
        odbcommand.Parameters.AddWithValue("@ID", CInt(txtid.Text))
        ' The connection is opened only after all parameters are built, so a CInt failure leaves
        ' it closed.
        SQL.con.Open()
        Try
            odbcommand.ExecuteNonQuery()
        Finally
            SQL.con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes every Basic1 box back to the row loaded by gettag. As in updatedetail, the parameters
    ''' bind by position. The 28 AddWithValue calls below must stay in the exact order of the 27 SET
    ''' columns, followed by ID last.
    ''' </summary>
    Private Sub updatetag()
        Dim odbcommand3 As New OleDbCommand("Update Basic1 set tag=?, regd=?, auth=? , 
legal=?, sign=?, rptname=?, rptname1=?, 
com_font_name=?, com_font_size=?, com_font_bold=?, 
com_font_italic=?, com_font_color=?, com_font_factor=?,
com_font_name_last=?, com_font_size_last=?, com_font_bold_last=?, 
com_font_italic_last=?, com_font_color_last=?, com_font_factor_last=?,
com_font_name_other=?, com_font_size_other=?, com_font_bold_other=?, 
com_font_italic_other=?, com_font_color_other=?, com_font_factor_other=?,
logo=?, logo2=? Where ID=?", SQL.con)
        odbcommand3.Parameters.AddWithValue("@tag", txttag.Text)
        odbcommand3.Parameters.AddWithValue("@regd", txtregd.Text)
        odbcommand3.Parameters.AddWithValue("@auth", txtauth.Text)
        odbcommand3.Parameters.AddWithValue("@legal", txtlegal.Text)
        odbcommand3.Parameters.AddWithValue("@sign", txtsign.Text)
        odbcommand3.Parameters.AddWithValue("@rptname", txtreport.Text)
        odbcommand3.Parameters.AddWithValue("@rptname1", txtrptwithout.Text)
        odbcommand3.Parameters.AddWithValue("@com_font_name", txtcomfontname.Text)
        ' Val reads leading digits with "." as the decimal point, so the comma that some cultures
        ' show in a size is turned into "." first. "12abc" gives 12, and empty or non-numeric text
        ' gives 0.
        odbcommand3.Parameters.AddWithValue("@com_font_size", Val(txtcomfontsize.Text.Replace(",", ".")))
        ' A CheckBox's Checked value is a Boolean, so AddWithValue sends it as a Boolean parameter
        ' for the YESNO column.
        odbcommand3.Parameters.AddWithValue("@com_font_bold", chkcombold.Checked)
        odbcommand3.Parameters.AddWithValue("@com_font_italic", chkcomitalic.Checked)
        odbcommand3.Parameters.AddWithValue("@com_font_color", txtcomfontcolor.Text)
        odbcommand3.Parameters.AddWithValue("@com_font_factor", Val(com_font_factor.Text.Replace(",", ".")))
        odbcommand3.Parameters.AddWithValue("@com_font_name_last", txtcomfontname_last.Text)
        odbcommand3.Parameters.AddWithValue("@com_font_size_last", Val(txtcomfontsize_last.Text.Replace(",", ".")))
        odbcommand3.Parameters.AddWithValue("@com_font_bold_last", chkcombold_last.Checked)
        odbcommand3.Parameters.AddWithValue("@com_font_italic_last", chkcomitalic_last.Checked)
        odbcommand3.Parameters.AddWithValue("@com_font_color_last", txtcomfontcolor_last.Text)
        odbcommand3.Parameters.AddWithValue("@com_font_factor_last", Val(com_font_factor_last.Text.Replace(",", ".")))
        odbcommand3.Parameters.AddWithValue("@com_font_name_other", txtcomfontname_other.Text)
        odbcommand3.Parameters.AddWithValue("@com_font_size_other", Val(txtcomfontsize_other.Text.Replace(",", ".")))
        odbcommand3.Parameters.AddWithValue("@com_font_bold_other", chkcombold_other.Checked)
        odbcommand3.Parameters.AddWithValue("@com_font_italic_other", chkcomitalic_other.Checked)
        odbcommand3.Parameters.AddWithValue("@com_font_color_other", txtcomfontcolor_other.Text)
        odbcommand3.Parameters.AddWithValue("@com_font_factor_other", Val(com_font_factor_other.Text.Replace(",", ".")))
        ' Only the bare file name saved by a browse button, or by gettag, is stored here. The
        ' image itself lives in the Images folder.
        odbcommand3.Parameters.AddWithValue("@logo", txtLogoPath.Text)
        odbcommand3.Parameters.AddWithValue("@logo2", txtLogo2Path.Text)
        ' CInt throws on an empty or non-numeric txtid1, in the same way as the ID in
        ' updatedetail. The caller's Catch then shows that error after basic has already been
        ' updated.
        odbcommand3.Parameters.AddWithValue("@ID", CInt(txtid1.Text))
        SQL.con.Open()
        Try
            odbcommand3.ExecuteNonQuery()
        Finally
            SQL.con.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the chosen image into the Images folder, shows it, and puts its bare file name in
    ''' txtLogoPath. Nothing is written to the database until UPDATE.
    ''' </summary>
    Private Sub btnBrowseLogo_Click(sender As Object, e As EventArgs) Handles btnBrowseLogo.Click
        Try
            OpenFileDialog1.Filter = "Image Files|*.png;*.jpg;*.jpeg;*.bmp"

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                Dim selectedFilePath As String = OpenFileDialog1.FileName

                ' Ensure Images folder exists
                Dim imageFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images")

                If Not Directory.Exists(imageFolder) Then
                    Directory.CreateDirectory(imageFolder)
                End If

                ' Destination path
                Dim fileName As String = Path.GetFileName(selectedFilePath)
                ' Files are keyed by name alone. Picking C:\a\logo.png when Images already has a
                ' logo.png overwrites it, and that changes the image for any field that stores
                ' that name.
                Dim destinationPath As String = Path.Combine(imageFolder, fileName)

                ' Copy image (overwrite if exists)
                If selectedFilePath.ToLower() <> destinationPath.ToLower() Then
                    File.Copy(selectedFilePath, destinationPath, True)
                End If

                ' Now load from NEW path
                Using fs As New FileStream(destinationPath, FileMode.Open, FileAccess.Read)
                    picLogo.Image = New Bitmap(Image.FromStream(fs))
                End Using

                ' Store ONLY filename (better for DB)
                txtLogoPath.Text = fileName

            End If

        Catch ex As Exception
            MsgBox("Error uploading logo: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as btnBrowseLogo_Click, but the result goes to picLogo2 and txtLogo2Path. Both
    ''' buttons share OpenFileDialog1 and the Images folder, so one name can serve both logos.
    ''' </summary>
    Private Sub btnBrowseLogo2_Click(sender As Object, e As EventArgs) Handles btnBrowseLogo2.Click
        Try
            OpenFileDialog1.Filter = "Image Files|*.png;*.jpg;*.jpeg;*.bmp"

            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                Dim selectedFilePath As String = OpenFileDialog1.FileName

                Dim imageFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Images")

                If Not Directory.Exists(imageFolder) Then
                    Directory.CreateDirectory(imageFolder)
                End If

                Dim fileName As String = Path.GetFileName(selectedFilePath)
                Dim destinationPath As String = Path.Combine(imageFolder, fileName)

                If selectedFilePath.ToLower() <> destinationPath.ToLower() Then
                    File.Copy(selectedFilePath, destinationPath, True)
                End If

                Using fs As New FileStream(destinationPath, FileMode.Open, FileAccess.Read)
                    picLogo2.Image = New Bitmap(Image.FromStream(fs))
                End Using

                txtLogo2Path.Text = fileName

            End If

        Catch ex As Exception
            MsgBox("Error uploading logo 2: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the first color box only. The form shows no dialog-to-box conversion in the other
    ''' direction, so ColorDialog1 opens on whatever color was last chosen in any of the three color
    ''' buttons.
    ''' </summary>
    Private Sub btnColor_Click(sender As Object, e As EventArgs) Handles btnColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Dim selectedColor As Color = ColorDialog1.Color
            ' Each channel is scaled to 0..1 with two decimals. For example, R=255, G=128, B=64
            ' gives "1 0.5 0.25", the same space-separated form as the "0 0 0" default, written with
            ' "." in every culture, as the PDF's rg operator reads it.
            Dim rScaled As Double = Math.Round(selectedColor.R / 255, 2)
            Dim gScaled As Double = Math.Round(selectedColor.G / 255, 2)
            Dim bScaled As Double = Math.Round(selectedColor.B / 255, 2)
            txtcomfontcolor.Text = FormattableString.Invariant($"{rScaled} {gScaled} {bScaled}")
        End If
    End Sub

    ''' <summary>
    ''' Seeds the shared FontDialog1 from the first set of font boxes, then copies the user's choice
    ''' back into them.
    ''' </summary>
    Private Sub btnBrowseFont_Click(sender As Object, e As EventArgs) Handles btnBrowseFont.Click
        Try
            ' Try to set initial font from textboxes if possible
            If Not String.IsNullOrEmpty(txtcomfontname.Text) Then
                Dim size As Single = 10
                ' On a failed parse, TryParse sets size to 0 rather than keeping 10. New Font then
                ' throws for the zero size, the inner Catch ignores it, and the dialog opens on
                ' its previous font. The parse uses the current culture, so "10,5" is read as 10.5
                ' in a comma-decimal culture.
                Single.TryParse(txtcomfontsize.Text, size)
                Dim fontStyle As FontStyle = FontStyle.Regular
                If chkcombold.Checked Then fontStyle = fontStyle Or FontStyle.Bold
                If chkcomitalic.Checked Then fontStyle = fontStyle Or FontStyle.Italic
                Try
                    ' An unknown family name or style can also make this constructor throw. The
                    ' empty Catch still lets the dialog open.
                    FontDialog1.Font = New Font(txtcomfontname.Text, size, fontStyle)
                Catch
                End Try
            End If
            If FontDialog1.ShowDialog() = DialogResult.OK Then
                txtcomfontname.Text = FontDialog1.Font.Name
                ' ToString uses the current culture. A 10.5 pt size is written as "10,5" in a
                ' comma-decimal culture, and updatetag turns that into "10.5" before Val reads it.
                txtcomfontsize.Text = FontDialog1.Font.SizeInPoints.ToString()
                chkcombold.Checked = FontDialog1.Font.Bold
                chkcomitalic.Checked = FontDialog1.Font.Italic
            End If
        Catch ex As Exception
            MsgBox("Error selecting font: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Code after Me.Close still runs, so main's menu items are re-enabled once this form is
    ''' closed.
    ''' </summary>
    Private Sub EXITToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EXITToolStripMenuItem.Click
        Me.Close()
        main.CompanyInfoToolStripMenuItem.Enabled = True
        main.SearchToolStripMenuItem.Enabled = True
        main.TestReportToolStripMenuItem.Enabled = True
        main.TestGroupToolStripMenuItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves both tables in a fixed order: basic first, then Basic1. The form is closed only when
    ''' both updates succeed.
    ''' </summary>
    Private Sub UPDATEToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UPDATEToolStripMenuItem.Click
        Try
            ' The two updates are not in one transaction. If updatetag fails, the changes to basic
            ' are already stored. The Catch shows the error, and the form stays open.
            updatedetail()
            updatetag()
            MsgBox("Updated!")
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same seeding and copy-back as btnBrowseFont_Click, applied to the _last set of font boxes
    ''' through the shared FontDialog1.
    ''' </summary>
    Private Sub btnBrowseFont_last_Click(sender As Object, e As EventArgs) Handles btnBrowseFont_last.Click
        Try
            ' Try to set initial font from textboxes if possible
            If Not String.IsNullOrEmpty(txtcomfontname_last.Text) Then
                Dim size As Single = 10
                Single.TryParse(txtcomfontsize_last.Text, size)
                Dim fontStyle As FontStyle = FontStyle.Regular
                If chkcombold_last.Checked Then fontStyle = fontStyle Or FontStyle.Bold
                If chkcomitalic_last.Checked Then fontStyle = fontStyle Or FontStyle.Italic
                Try
                    FontDialog1.Font = New Font(txtcomfontname_last.Text, size, fontStyle)
                Catch
                End Try
            End If
            If FontDialog1.ShowDialog() = DialogResult.OK Then
                txtcomfontname_last.Text = FontDialog1.Font.Name
                txtcomfontsize_last.Text = FontDialog1.Font.SizeInPoints.ToString()
                chkcombold_last.Checked = FontDialog1.Font.Bold
                chkcomitalic_last.Checked = FontDialog1.Font.Italic
            End If
        Catch ex As Exception
            MsgBox("Error selecting font: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same seeding and copy-back as btnBrowseFont_Click, applied to the _other set of font boxes.
    ''' </summary>
    Private Sub btnBrowseFont_other_Click(sender As Object, e As EventArgs) Handles btnBrowseFont_other.Click
        Try
            ' Try to set initial font from textboxes if possible
            If Not String.IsNullOrEmpty(txtcomfontname_other.Text) Then
                Dim size As Single = 10
                Single.TryParse(txtcomfontsize_other.Text, size)
                Dim fontStyle As FontStyle = FontStyle.Regular
                If chkcombold_other.Checked Then fontStyle = fontStyle Or FontStyle.Bold
                If chkcomitalic_other.Checked Then fontStyle = fontStyle Or FontStyle.Italic
                Try
                    FontDialog1.Font = New Font(txtcomfontname_other.Text, size, fontStyle)
                Catch
                End Try
            End If
            If FontDialog1.ShowDialog() = DialogResult.OK Then
                txtcomfontname_other.Text = FontDialog1.Font.Name
                txtcomfontsize_other.Text = FontDialog1.Font.SizeInPoints.ToString()
                chkcombold_other.Checked = FontDialog1.Font.Bold
                chkcomitalic_other.Checked = FontDialog1.Font.Italic
            End If
        Catch ex As Exception
            MsgBox("Error selecting font: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same channel scaling as btnColor_Click, written to the _last color box. With R=0, G=0, B=255
    ''' the box reads "0 0 1".
    ''' </summary>
    Private Sub btnColor_last_Click(sender As Object, e As EventArgs) Handles btnColor_last.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Dim selectedColor As Color = ColorDialog1.Color
            Dim rScaled As Double = Math.Round(selectedColor.R / 255, 2)
            Dim gScaled As Double = Math.Round(selectedColor.G / 255, 2)
            Dim bScaled As Double = Math.Round(selectedColor.B / 255, 2)
            txtcomfontcolor_last.Text = FormattableString.Invariant($"{rScaled} {gScaled} {bScaled}")
        End If
    End Sub
    ''' <summary>
    ''' Same channel scaling as btnColor_Click, written to the _other color box. With R=51, G=102,
    ''' B=153 the box reads "0.2 0.4 0.6".
    ''' </summary>
    Private Sub btnColor_other_Click(sender As Object, e As EventArgs) Handles btnColor_other.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Dim selectedColor As Color = ColorDialog1.Color
            Dim rScaled As Double = Math.Round(selectedColor.R / 255, 2)
            Dim gScaled As Double = Math.Round(selectedColor.G / 255, 2)
            Dim bScaled As Double = Math.Round(selectedColor.B / 255, 2)
            txtcomfontcolor_other.Text = FormattableString.Invariant($"{rScaled} {gScaled} {bScaled}")
        End If
    End Sub

End Class
