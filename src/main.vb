Imports System.Data.OleDb
Imports System.Xml
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class main
    ''' <summary>
    ''' Shared connection holder; companydetail opens and closes SQL.con around its reader, and
    ''' ToolStripMenuItem1_Click closes it if loaddata leaves it open.
    ''' </summary>
    Private SQL As New Class1
    Dim cmd As OleDbCommand
    Dim manager As ActivationManager
    ''' <summary>
    ''' Runs on Shown, not Load. UpdateLicenseDays must run before vdays so the counter is
    ''' decremented before it is re-read, and companydetail must fill txtcompany before
    ''' ValidateLicenseAndCompany compares it. If the license file is missing, totdays keeps its
    ''' designer text, and val judges that text.
    ''' </summary>
    Private Sub main_Load(sender As Object, e As EventArgs) Handles MyBase.Shown
        UpdateLicenseDays()
        vdays()
        companydetail()
        val()
        ValidateLicenseAndCompany()
    End Sub
    Public Sub switchpanel(panel As Form)
        ' TopLevel must be False before the form is added to Panel1's controls, because WinForms
        ' refuses to nest a top-level form. Clearing first means only one embedded form is shown
        ' at a time.
        Panel1.Controls.Clear()
        panel.TopLevel = False
        Panel1.Controls.Add(panel)
        panel.Show()
    End Sub

    ''' <summary>
    ''' Only the first row of the basic table is used. Any exception is swallowed, so the labels
    ''' keep their previous text.
    ''' </summary>
    Private Sub companydetail()
        Try
            Using cmd As OleDbCommand = New OleDbCommand("Select * from basic", SQL.con)
                cmd.CommandType = CommandType.Text
                cmd.Connection = SQL.con
                SQL.con.Open()
                Using rdr As OleDbDataReader = cmd.ExecuteReader()
                    If rdr.Read() Then
                        txtcompany.Text = rdr("com_name").ToString()
                        ' This combined name is replaced by "Licensed to ..." when the license
                        ' check matches the company.
                        txtlastname.Text = rdr("com_name").ToString & "  " & rdr("com_last").ToString
                        proplabel.Text = rdr("proprietor").ToString
                        addresslabel.Text = rdr("Address").ToString
                    Else
                        MsgBox("Company name not found")
                        ' "Trial" then goes into the license comparison, so it passes only if the
                        ' license's company name is also "Trial".
                        txtcompany.Text = "Trial"
                    End If
                End Using
                SQL.con.Close()
            End Using


        Catch ex As Exception
        End Try

    End Sub

    Private Sub ValidateLicenseAndCompany()
        manager = New ActivationManager(LicenseKeys.PublicKeyXml)

        ' As used here, the tuple holds success in Item1, the error text in Item2, the licensed
        ' company name in Item3 and the expiry date in Item4.
        Dim result = manager.ValidateLicense(True)
        If Not result.Item1 Then
            MessageBox.Show(result.Item2, "License Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            frmrenewal.Show()
            Me.Hide()
        Else
            lblExpiry.Text = $"License valid until {result.Item4:dd/MM/yyyy}"
            Dim expectedName As String = result.Item3

            ' The comparison is trimmed and case-insensitive, so " abc lab" in the database
            ' matches "ABC LAB" in the license.
            If String.Equals(txtcompany.Text.Trim(), expectedName.Trim(), StringComparison.OrdinalIgnoreCase) Then
                txtlastname.Text = $"Licensed to {expectedName}"
            Else
                MessageBox.Show("License company does not match database record.", "License Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frmrenewal.Show()
                Me.Hide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' totdays.Text must parse as an integer of at least 1. "0" or "-3" gives the counterfeit
    ''' message, and "" or "12a" gives the format message. Both paths open frmrenewal and hide this
    ''' form.
    ''' </summary>
    Private Sub val()
        Dim days As Integer

        ' Try parsing totdays.Text directly as an integer
        If Integer.TryParse(totdays.Text, days) Then

            If days < 1 Then
                MessageBox.Show("Your license isn't genuine, and you may be a victim of software counterfeiting.")
                frmrenewal.Show()
                Me.Hide()
                Return
            End If
        Else
            MessageBox.Show("Invalid license days format.")
            frmrenewal.Show()
            Me.Hide()
            Return
        End If
    End Sub

    Private Sub vdays()
        Dim configFolderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet")
        Dim daysPath As String = Path.Combine(configFolderPath, "HPMProprmt.dll")

        ' When the file is absent, nothing is read and totdays stays hidden with its existing
        ' text.
        If File.Exists(daysPath) Then
            Try
                Using daysReader As XmlReader = New XmlTextReader(daysPath)
                    While daysReader.Read()
                        Select Case daysReader.NodeType
                            Case XmlNodeType.Element
                                If daysReader.Name = "totdays" Then
                                    ' Set the totdays label visible
                                    totdays.Visible = True
                                    ' ReadInnerXml returns the element's content and moves the
                                    ' reader past the element, so the loop continues with the
                                    ' nodes that follow.
                                    Dim encryptedValue As String = daysReader.ReadInnerXml()
                                    Try
                                        totdays.Text = decrypt(encryptedValue)
                                    Catch ex As Exception
                                        MessageBox.Show("Failed to decode license days: " & ex.Message)
                                        frmrenewal.Show()
                                        Me.Hide()
                                    End Try
                                End If
                        End Select
                    End While
                End Using
            Catch ex As Exception
                MessageBox.Show("Error reading license file: " & ex.Message)
                frmrenewal.Show()
                Me.Hide()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Decrements the stored day count at most once per run when the saved check date is before
    ''' today. For example, 30 days with a lastcheck two days ago becomes 29, not 28. Parse errors
    ''' on the file content are not caught here.
    ''' </summary>
    Private Sub UpdateLicenseDays()
        Dim configFolderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet")
        Dim daysPath As String = Path.Combine(configFolderPath, "HPMProprmt.dll")

        If File.Exists(daysPath) Then
            Dim doc As New XmlDocument()
            doc.Load(daysPath)
            Dim daysNode As XmlNode = doc.SelectSingleNode("//totdays")
            Dim checkNode As XmlNode = doc.SelectSingleNode("//lastcheck")

            If daysNode IsNot Nothing AndAlso checkNode IsNot Nothing Then
                Dim savedDays As Integer = Integer.Parse(decrypt(daysNode.InnerText))
                Dim lastCheck As DateTime = DateTime.Parse(decrypt(checkNode.InnerText))

                ' A lastcheck later than today gives a negative difference, so no day is taken
                ' off.
                If (DateTime.Today - lastCheck).Days > 0 Then
                    savedDays -= 1
                    ' Clamped so the stored count never goes below 0, which val then rejects.
                    If savedDays < 0 Then savedDays = 0
                End If

                ' Both nodes are rewritten on every run, and the stored date of today stops a
                ' second launch on the same day from decrementing again.
                daysNode.InnerText = encrypt(savedDays.ToString())
                checkNode.InnerText = encrypt(DateTime.Today.ToString("yyyy-MM-dd"))
                doc.Save(daysPath)

                totdays.Text = savedDays.ToString()
            End If
        End If
    End Sub

    Private Function encrypt(Encryption As String) As String
        ' Encodes the string as UTF-8 bytes and then as Base64, so "29" becomes "Mjk=".
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(Encryption))
    End Function

    Private Function decrypt(Decryption As String) As String
        ' Reverses encrypt. Input that is not valid Base64 makes FromBase64String throw, which
        ' vdays catches and UpdateLicenseDays does not.
        Dim finalDecrypt As Byte() = Convert.FromBase64String(Decryption)
        Return Encoding.UTF8.GetString(finalDecrypt)
    End Function

    Private Sub meexit()
        If MessageBox.Show("confirm if u want to exit", "Data grig view system", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Application.Exit()
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("www.vendor-site.example")
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        System.Diagnostics.Process.Start("www.vendor-site.example")
    End Sub
    Private Sub Label3_Click(sender As Object, e As EventArgs)
        System.Diagnostics.Process.Start("www.vendor-site.example")
    End Sub
    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub
    Private Sub MiniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MiniToolStripMenuItem.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub ExitToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem1.Click
        Application.Exit()
    End Sub
    Private Sub CompanyInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompanyInfoToolStripMenuItem.Click
        Company.ShowDialog()
    End Sub
    Private Sub SearchToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SearchToolStripMenuItem.Click
        ' The four navigation items are disabled once a panel form is embedded, and nothing in
        ' this class enables them again.
        CompanyInfoToolStripMenuItem.Enabled = False
        SearchToolStripMenuItem.Enabled = False
        TestReportToolStripMenuItem.Enabled = False
        TestGroupToolStripMenuItem.Enabled = False
        Call switchpanel(searchform)
    End Sub
    Private Sub TestReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestReportToolStripMenuItem.Click
        CompanyInfoToolStripMenuItem.Enabled = False
        SearchToolStripMenuItem.Enabled = False
        TestReportToolStripMenuItem.Enabled = False
        TestGroupToolStripMenuItem.Enabled = False
        Call switchpanel(testreportedit)
    End Sub
    Private Sub TestGroupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestGroupToolStripMenuItem.Click
        CompanyInfoToolStripMenuItem.Enabled = False
        SearchToolStripMenuItem.Enabled = False
        TestReportToolStripMenuItem.Enabled = False
        TestGroupToolStripMenuItem.Enabled = False
        Call switchpanel(testgroup)
    End Sub
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Patient_Entry.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try
            Dim loaddata1 As New loaddata()
            ' loaddata gets this form and the shared connection holder.
            loaddata1.Execute(Me, SQL)
        Catch ex As Exception
            ' The connection is closed on failure so that a later Open on SQL.con does not fail
            ' because the connection is already open.
            If SQL.con.State = ConnectionState.Open Then
                SQL.con.Close()
            End If
            ' Handle any exceptions
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

End Class
