Imports System.Data
Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Imports lab result rows from a spreadsheet into report_detail, attaching each row to an existing
''' report_master record found by sample ID and finish date.
''' </summary>
Public Class loaddata
    ''' <summary>
    ''' db.con must be closed on entry, because every query below opens and closes it itself and
    ''' opening an already open connection throws. The whole sheet is read into memory first and
    ''' then handled one row at a time. Rows with an empty cell raise none of the summary counters,
    ''' so the counts need not add up to the total.
    ''' </summary>
    Public Sub Execute(owner As Form, db As Class1)
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "Excel Files|*.xlsx;*.xls"
        ofd.Title = "Select Excel file"
        ' The start folder is set only when it exists; otherwise the dialog keeps its own default.
        If Directory.Exists("D:\LabDatabase") Then
            ofd.InitialDirectory = "D:\LabDatabase"
        End If

        ' Ask user to pick an Excel file first
        If ofd.ShowDialog(owner) <> DialogResult.OK Then Return

        Dim excelPath As String = ofd.FileName
        If Not File.Exists(excelPath) Then
            MessageBox.Show(owner, "Selected file not found.")
            Return
        End If

        ' stats
        Dim totalRows As Integer = 0
        Dim matchedSampleDate As Integer = 0
        Dim inserted As Integer = 0
        Dim skippedNoMatch As Integer = 0
        Dim skippedDuplicate As Integer = 0
        Dim errorsCount As Integer = 0

        ' The extension picks the Extended Properties: .xls uses the older binary format and any
        ' other extension uses the Xml format. HDR=YES treats the first row as headers, and IMEX=1
        ' reads mixed-type columns as text.
        Dim ext = IO.Path.GetExtension(excelPath).ToLowerInvariant()
        Dim providerExtended As String = If(ext = ".xls", "Excel 8.0;HDR=YES;IMEX=1", "Excel 12.0 Xml;HDR=YES;IMEX=1")
        Dim selectedConnStr As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & excelPath & ";Extended Properties=""" & providerExtended & """"

        ' olcon stays open only for the schema read and the Fill. The Using block closes it on the
        ' early Returns too. Exceptions from Open, the schema read or Fill are not caught in this
        ' method and reach the caller.
        Using olcon As New OleDbConnection(selectedConnStr)
            olcon.Open()

            ' Only read from the 'MainData' sheet
            Dim chosenSheet = "MainData$"

            ' Inspect headers/columns of the chosen sheet
            Dim schema As DataTable = olcon.GetOleDbSchemaTable(OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, chosenSheet, Nothing})
            If schema Is Nothing OrElse schema.Rows.Count = 0 Then
                MessageBox.Show(owner, "Sheet 'MainData' not found or has no columns")
                Return
            End If

            ' Maps every accepted header spelling to the real column name, compared
            ' case-insensitively. The provider reports a dot in a header as #, so a header typed
            ' as "Conc." arrives as "Conc#". Its alternate key "Conc." still points back to
            ' "Conc#".
            Dim colIndex As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each r As DataRow In schema.Rows
                Dim colName As String = r("COLUMN_NAME").ToString()
                ' When two spellings collide, the first mapping added wins and later ones are
                ' ignored.
                If Not colIndex.ContainsKey(colName) Then colIndex(colName) = colName
                ' also map in case Excel headers used dots instead of #
                Dim alt1 As String = colName.Replace(".", "#")
                If Not String.Equals(alt1, colName, StringComparison.OrdinalIgnoreCase) AndAlso Not colIndex.ContainsKey(alt1) Then colIndex(alt1) = colName
                Dim alt2 As String = colName.Replace("#", ".")
                If Not String.Equals(alt2, colName, StringComparison.OrdinalIgnoreCase) AndAlso Not colIndex.ContainsKey(alt2) Then colIndex(alt2) = colName
            Next

            ' Tries the candidate names in the order given and returns the real column name for
            ' the first one present, or Nothing when none match.
            Dim Find = Function(names As String()) As String
                           For Each n In names
                               For Each k As String In colIndex.Keys
                                   If String.Equals(k, n, StringComparison.OrdinalIgnoreCase) Then Return colIndex(k)
                               Next
                           Next
                           Return Nothing
                       End Function

            ' expected header names
            Dim sampleCol As String = Find(New String() {"Sample ID"})
            Dim assayCol As String = Find(New String() {"Assay"})
            ' "Conc#" is also listed so that a header typed "Conc." still resolves.
            Dim concCol As String = Find(New String() {"Conc", "Conc#"})
            Dim finishCol As String = Find(New String() {"Finish Time"})

            ' All four columns are required; the message lists every key, including the generated
            ' alternate spellings, to help spot a misspelled header.
            If String.IsNullOrEmpty(sampleCol) OrElse String.IsNullOrEmpty(assayCol) OrElse String.IsNullOrEmpty(concCol) OrElse String.IsNullOrEmpty(finishCol) Then
                Dim avail As String = String.Join(", ", colIndex.Keys)
                MessageBox.Show(owner, "Required Excel headers not found." & Environment.NewLine &
                    "Need: Sample ID, Assay, Conc, Finish Time" & Environment.NewLine &
                    "Available: " & avail)
                Return
            End If

            ' Load data rows from the chosen sheet
            Dim sql As String = "SELECT [" & sampleCol & "] AS SampleID, [" & assayCol & "] AS TestName, [" & concCol & "] AS TestResult, [" & finishCol & "] AS DateTimeCol FROM [" & chosenSheet & "]"
            Dim dt As New DataTable()
            Using da As New OleDbDataAdapter(sql, olcon)
                da.Fill(dt)
            End Using
            ' An empty sheet stops here, before the progress form is created.
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                MessageBox.Show(owner, "No data found in MainData")
                Return
            End If
            totalRows = dt.Rows.Count

            ' Progress UI
            Dim pForm As New Form()
            Dim prog As New ProgressBar()
            Dim lbl As New Label()
            Try
                pForm.Text = "Importing..."
                pForm.FormBorderStyle = FormBorderStyle.FixedDialog
                pForm.ControlBox = False
                pForm.StartPosition = FormStartPosition.CenterParent
                pForm.Width = 420
                pForm.Height = 120

                prog.Minimum = 0
                ' Maximum equals the row count, and every update clamps Value with Math.Min so it
                ' never goes past it.
                prog.Maximum = totalRows
                prog.Value = 0
                prog.Width = 380
                prog.Left = 10
                prog.Top = 10

                lbl.AutoSize = True
                lbl.Left = 10
                lbl.Top = 50
                lbl.Text = "Processing 0/" & totalRows.ToString()

                pForm.Controls.Add(prog)
                pForm.Controls.Add(lbl)
                pForm.Show(owner)
                pForm.Refresh()

                Dim processed As Integer = 0
                ' Every exit path for a row increments processed and refreshes the label before
                ' Continue For, so the bar ends at totalRows whichever way rows end.
                For Each dr As DataRow In dt.Rows
                    ' skip rows with any empty field
                    If dr.IsNull(0) Or dr.IsNull(1) Or dr.IsNull(2) Or dr.IsNull(3) Then
                        processed += 1
                        prog.Value = Math.Min(processed, totalRows)
                        lbl.Text = "Processing " & processed.ToString() & "/" & totalRows.ToString() & "  Inserted: " & inserted.ToString()
                        Application.DoEvents()
                        Continue For
                    End If

                    Dim SampleID As String = dr(0).ToString().Trim()
                    Dim test As String = dr(1).ToString().Trim()
                    Dim TestResult As String = dr(2).ToString().Trim()
                    ' Kept as Object because the provider may return a DateTime, a number or text
                    ' for this column.
                    Dim dateVal As Object = dr(3)

                    ' parse date/time from Finish Time
                    Dim parsedDate As DateTime
                    ' Parsing order: a native DateTime is used directly, a number is taken as an
                    ' OLE Automation date, and text is tried in the current culture, then the
                    ' invariant culture. For example, the fraction .5 of a serial number is 12:00.
                    ' Text that neither culture accepts counts as an error.
                    Try
                        If TypeOf dateVal Is DateTime Then
                            parsedDate = CDate(dateVal)
                        ElseIf TypeOf dateVal Is Double OrElse TypeOf dateVal Is Single OrElse TypeOf dateVal Is Decimal Then
                            parsedDate = DateTime.FromOADate(Convert.ToDouble(dateVal))
                        Else
                            If Not DateTime.TryParse(dateVal.ToString(), System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces, parsedDate) Then
                                If Not DateTime.TryParse(dateVal.ToString(), System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.AllowWhiteSpaces, parsedDate) Then
                                    errorsCount += 1
                                    processed += 1
                                    prog.Value = Math.Min(processed, totalRows)
                                    lbl.Text = "Processing " & processed.ToString() & "/" & totalRows.ToString() & "  Inserted: " & inserted.ToString()
                                    Application.DoEvents()
                                    Continue For
                                End If
                            End If
                        End If
                    Catch
                        errorsCount += 1
                        processed += 1
                        prog.Value = Math.Min(processed, totalRows)
                        lbl.Text = "Processing " & processed.ToString() & "/" & totalRows.ToString() & "  Inserted: " & inserted.ToString()
                        Application.DoEvents()
                        Continue For
                    End Try

                    ' find existing report_master (Sample_ID + r_date) using formats
                    Dim regno As Object = Nothing
                    ' r_date is compared as text, so the date is rendered in eight shapes. Only
                    ' the date part is used, so the time of Finish Time has no effect on matching.
                    ' Invariant culture keeps English month and weekday names whatever the machine
                    ' locale.
                    Dim f1 As String = parsedDate.ToString("dddd, MMMM d, yyyy", System.Globalization.CultureInfo.InvariantCulture)  ' Tuesday, October 6, 2025
                    Dim f2 As String = parsedDate.ToString("dddd, MMMM dd, yyyy", System.Globalization.CultureInfo.InvariantCulture) ' Tuesday, October 06, 2025
                    Dim f3 As String = parsedDate.ToString("MMMM d, yyyy", System.Globalization.CultureInfo.InvariantCulture)        ' October 6, 2025
                    Dim f4 As String = parsedDate.ToString("MMMM dd, yyyy", System.Globalization.CultureInfo.InvariantCulture)       ' October 06, 2025
                    Dim f5 As String = parsedDate.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)         ' 06/10/2025
                    Dim f6 As String = parsedDate.ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)         ' 10/06/2025
                    Dim f7 As String = parsedDate.ToString("dd-MM-yyyy", System.Globalization.CultureInfo.InvariantCulture)         ' 06-10-2025
                    Dim f8 As String = parsedDate.ToString("MM-dd-yyyy", System.Globalization.CultureInfo.InvariantCulture)         ' 10-06-2025

                    Dim fullFormats() As String = {f1, f2, f3, f4, f5, f6, f7, f8}
                    ' Exact matches are tried first, in the order of fullFormats, stopping at the
                    ' first non-null reg_no. Each attempt opens and closes db.con.
                    For Each fmt In fullFormats
                        Using cmd2 As New OleDbCommand("SELECT reg_no FROM report_master WHERE Sample_ID = ? AND r_date = ?", db.con)
                            cmd2.Parameters.Add(New OleDbParameter() With {.OleDbType = OleDbType.VarWChar, .Value = SampleID})
                            cmd2.Parameters.Add(New OleDbParameter() With {.OleDbType = OleDbType.VarWChar, .Value = fmt})
                            db.con.Open()
                            regno = cmd2.ExecuteScalar()
                            db.con.Close()
                        End Using
                        If regno IsNot Nothing AndAlso Not IsDBNull(regno) Then Exit For
                    Next

                    ' fallback: try LIKE match with reduced formats
                    If regno Is Nothing OrElse IsDBNull(regno) Then
                        Dim monthFormats() As String = {f3, f4, f5, f6, f7, f8}
                        For Each mf In monthFormats
                            Using cmd3 As New OleDbCommand("SELECT reg_no FROM report_master WHERE Sample_ID = ? AND r_date LIKE ?", db.con)
                                cmd3.Parameters.Add(New OleDbParameter() With {.OleDbType = OleDbType.VarWChar, .Value = SampleID})
                                cmd3.Parameters.Add(New OleDbParameter() With {.OleDbType = OleDbType.VarWChar, .Value = "%" & mf & "%"})
                                db.con.Open()
                                regno = cmd3.ExecuteScalar()
                                db.con.Close()
                            End Using
                            If regno IsNot Nothing AndAlso Not IsDBNull(regno) Then Exit For
                        Next
                    End If

                    ' Both a missing row (Nothing) and a null reg_no count as no match.
                    If regno Is Nothing OrElse regno Is DBNull.Value Then
                        ' no matching report_master found for Sample_ID + date_time -> skip
                        skippedNoMatch += 1
                        processed += 1
                        prog.Value = Math.Min(processed, totalRows)
                        lbl.Text = "Processing " & processed.ToString() & "/" & totalRows.ToString() & "  Inserted: " & inserted.ToString()
                        Application.DoEvents()
                        Continue For
                    End If

                    ' Counts every matched row, including ones later skipped as duplicates or
                    ' failing to insert.
                    matchedSampleDate += 1

                    ' duplicate check - skip if reg_no+test already exists
                    Dim existingCount As Integer = 0
                    ' A duplicate is any report_detail row with the same reg_no and test name; the
                    ' reading is not compared. Because each insert happens before the next row's
                    ' check, a second sheet row for the same sample, date and test is also
                    ' skipped.
                    Using cmdChk As New OleDbCommand("SELECT COUNT(*) FROM report_detail WHERE reg_no = ? AND test = ?", db.con)
                        cmdChk.Parameters.AddWithValue("@p1", regno)
                        cmdChk.Parameters.AddWithValue("@p2", test)
                        db.con.Open()
                        existingCount = Convert.ToInt32(cmdChk.ExecuteScalar())
                        db.con.Close()
                    End Using
                    If existingCount > 0 Then
                        skippedDuplicate += 1
                        processed += 1
                        prog.Value = Math.Min(processed, totalRows)
                        lbl.Text = "Processing " & processed.ToString() & "/" & totalRows.ToString() & "  Inserted: " & inserted.ToString()
                        Application.DoEvents()
                        Continue For
                    End If

                    ' check which optional columns exist
                    Dim hasLow As Boolean = False, hasHigh As Boolean = False, hasFlag As Boolean = False, hasCdId As Boolean = False, hasCatName As Boolean = False, hasNr As Boolean = False
                    Dim dtCols As New DataTable()
                    ' WHERE 1=0 returns no rows but still fills the column list, which shows which
                    ' optional columns report_detail has. The check runs again for every row.
                    Using daCols As New OleDbDataAdapter("SELECT * FROM report_detail WHERE 1=0", db.con)
                        daCols.Fill(dtCols)
                    End Using
                    For Each c As DataColumn In dtCols.Columns
                        If String.Equals(c.ColumnName, "low", StringComparison.OrdinalIgnoreCase) Then hasLow = True
                        If String.Equals(c.ColumnName, "high", StringComparison.OrdinalIgnoreCase) Then hasHigh = True
                        If String.Equals(c.ColumnName, "flag", StringComparison.OrdinalIgnoreCase) Then hasFlag = True
                        If String.Equals(c.ColumnName, "cd_id", StringComparison.OrdinalIgnoreCase) Then hasCdId = True
                        If String.Equals(c.ColumnName, "cat_name", StringComparison.OrdinalIgnoreCase) Then hasCatName = True
                        If String.Equals(c.ColumnName, "nr", StringComparison.OrdinalIgnoreCase) Then hasNr = True
                    Next

                    ' get low/high/cd_id/cat_name/nr from category_details for the test
                    Dim low As String = ""
                    Dim high As String = ""
                    Dim cdId As Integer = 0
                    Dim catName As String = ""
                    Dim nr As String = ""
                    Using cmdLow As New OleDbCommand("SELECT cd_id, cat_name, NR, low, high FROM category_details WHERE test = ?", db.con)
                        cmdLow.Parameters.AddWithValue("@p1", test)
                        db.con.Open()
                        Using rdr As OleDbDataReader = cmdLow.ExecuteReader()
                            If rdr.Read() Then
                                cdId = If(rdr.IsDBNull(0), 0, Convert.ToInt32(rdr.GetValue(0)))
                                catName = If(rdr.IsDBNull(1), "", rdr.GetValue(1).ToString())
                                nr = If(rdr.IsDBNull(2), "", rdr.GetValue(2).ToString())
                                low = If(rdr.IsDBNull(3), "", rdr.GetValue(3).ToString())
                                high = If(rdr.IsDBNull(4), "", rdr.GetValue(4).ToString())
                            End If
                        End Using
                        db.con.Close()
                    End Using

                    ' compute flag
                    Dim flag As String = ""
                    Dim lowVal As Double
                    Dim highVal As Double
                    Dim resVal As Double
                    ' A flag is set only when the reading, low and high all parse as numbers.
                    ' Commas become dots first, so "4,5" reads as 4.5. For example, reading 12
                    ' with low 4 and high 10 gives "H". A value equal to a limit counts as normal
                    ' and leaves the flag empty.
                    If Double.TryParse(TestResult.Replace(",", "."), System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, resVal) AndAlso Double.TryParse(low.Replace(",", "."), System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, lowVal) AndAlso Double.TryParse(high.Replace(",", "."), System.Globalization.NumberStyles.Any, System.Globalization.CultureInfo.InvariantCulture, highVal) Then
                        If resVal < lowVal Then
                            flag = "L"
                        ElseIf resVal > highVal Then
                            flag = "H"
                        Else
                            flag = "" ' Normal: keep empty
                        End If
                    End If

                    ' insert into report_detail using reg_no from report_master
                    Dim inserted_ok As Boolean = False
                    Try
                        ' Build insert dynamically if columns exist
                        Dim cols As New List(Of String)
                        Dim vals As New List(Of Object)

                        ' cols and vals are appended in lockstep, so placeholder i binds to value
                        ' i. OleDb binds ? parameters by position, so the @p names are ignored.
                        cols.Add("reg_no") : vals.Add(regno)
                        If hasCdId Then cols.Add("cd_id") : vals.Add(cdId)
                        If hasCatName Then cols.Add("cat_name") : vals.Add(catName)
                        cols.Add("test") : vals.Add(test)
                        cols.Add("reading") : vals.Add(TestResult)
                        If hasNr Then cols.Add("nr") : vals.Add(nr)
                        If hasLow Then cols.Add("low") : vals.Add(low)
                        If hasHigh Then cols.Add("high") : vals.Add(high)
                        If hasFlag Then cols.Add("flag") : vals.Add(flag)

                        ' Builds one ? per column separated by commas; three columns give "?, ?,
                        ' ?".
                        Dim phs As String = ""
                        For i = 0 To cols.Count - 1
                            phs &= "?"
                            If i < cols.Count - 1 Then phs &= ", "
                        Next
                        Dim insertSql As String = "INSERT INTO report_detail (" & String.Join(", ", cols.ToArray()) & ") VALUES (" & phs & ")"

                        Using cmdIns As New OleDbCommand(insertSql, db.con)
                            For i = 0 To vals.Count - 1
                                cmdIns.Parameters.AddWithValue("@p" & (i + 1).ToString(), vals(i))
                            Next
                            db.con.Open()
                            cmdIns.ExecuteNonQuery()
                            db.con.Close()
                            inserted_ok = True
                        End Using
                    Catch
                        ' The failure may come after Open, so the shared connection is closed
                        ' here. Otherwise the next row's Open would throw.
                        If db.con.State = ConnectionState.Open Then db.con.Close()
                        errorsCount += 1
                    End Try

                    If inserted_ok Then inserted += 1

                    processed += 1
                    prog.Value = Math.Min(processed, totalRows)
                    lbl.Text = "Processing " & processed.ToString() & "/" & totalRows.ToString() & "  Inserted: " & inserted.ToString()
                    Application.DoEvents()
                Next
            Finally
                ' Closes and disposes the progress form even when an exception escapes the loop;
                ' errors while closing it are ignored.
                Try
                    If pForm IsNot Nothing Then
                        pForm.Close()
                        pForm.Dispose()
                    End If
                Catch
                End Try
            End Try
        End Using

        ' Reached only when the loop finishes. Each early Return above shows its own message
        ' instead of this summary.
        MessageBox.Show(owner, "Data import completed." & Environment.NewLine &
                        "Total rows: " & totalRows & Environment.NewLine &
                        "Matched Sample/Date: " & matchedSampleDate & Environment.NewLine &
                        "Inserted: " & inserted & Environment.NewLine &
                        "Skipped (no match): " & skippedNoMatch & Environment.NewLine &
                        "Skipped (duplicate): " & skippedDuplicate & Environment.NewLine &
                        "Errors: " & errorsCount)
    End Sub
End Class
