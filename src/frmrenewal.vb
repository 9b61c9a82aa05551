' Renews the program's license through a form. On load it shows the company name from the first
' row of the basic table, sets default dates, and creates the activation manager that every later
' step uses. The user then fetches a machine ID and picks a license file. The file's data and
' signature lines are verified by the manager, compared with the license already stored under the
' common application-data folder, and saved only if they differ. The generate button is disabled
' on load and enabled only after an ID is fetched, so a file can be loaded only once the ID is
' shown.
Imports System.Data.OleDb
Imports System.IO

Public Class frmrenewal
    ''' <summary>
    ''' Shared connection holder; getdetail opens its connection and closes it in Finally, whether
    ''' or not the read succeeds.
    ''' </summary>
    Private SQL As New Class1
    Private manager As ActivationManager


    Private Sub frmrenewal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Built first because getid and btnGenerate_Click both call into it.
        manager = New ActivationManager(LicenseKeys.PublicKeyXml)

        getdetail()
        txtstartdate.Value = DateTime.Today
        Dim currentYear As Integer = DateTime.Now.Year
        ' Expiry defaults to 31 December of the current year, whatever day the form is opened.
        Dim expdate As New DateTime(currentYear, 12, 31)
        txtexpdate.Value = expdate
        btnGenerate.Enabled = False
    End Sub

    Private Sub getdetail()
        Try
            Using cmd As New OleDbCommand("Select * from basic", SQL.con)
                cmd.CommandType = CommandType.Text
                SQL.con.Open()

                Using dr As OleDbDataReader = cmd.ExecuteReader()
                    ' Only the first row is read; an empty table shows a message and leaves the
                    ' name box unchanged.
                    If dr.Read() Then
                        txtname.Text = dr("com_name").ToString()
                    Else
                        MessageBox.Show("No company found in 'basic' table.")
                    End If
                End Using
            End Using
        Catch ex As Exception
            MessageBox.Show("Database error: " & ex.Message)
        Finally
            If SQL.con IsNot Nothing AndAlso SQL.con.State = ConnectionState.Open Then
                SQL.con.Close()
            End If
        End Try
    End Sub

    Public Sub getid()
        Dim cpuId As String = manager.GetCpuId()
        txtproductid.Text = cpuId
    End Sub

    Private Sub btngetid_Click(sender As Object, e As EventArgs) Handles btngetid.Click
        ' The name box is checked too, so an empty company name also shows the expiry prompt.
        If String.IsNullOrWhiteSpace(txtname.Text) OrElse String.IsNullOrWhiteSpace(txtexpdate.Text) Then
            MessageBox.Show("Select Date Of Expiry")
            Return
        End If
        getid()
        btnGenerate.Enabled = True
        ' Disabling this button and enabling Generate enforces the order: ID first, then license
        ' file.
        btngetid.Enabled = False
    End Sub
    Public Function GetLicensePath(Optional customBaseDir As String = Nothing) As String
        Dim baseDir As String
        ' Nothing and an empty string both fall back to the WinSysNet folder under common
        ' application data.
        If String.IsNullOrEmpty(customBaseDir) Then
            baseDir = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet")
        Else
            baseDir = customBaseDir
        End If
        If Not Directory.Exists(baseDir) Then
            Directory.CreateDirectory(baseDir)
            Dim dirInfo As New DirectoryInfo(baseDir)
            ' Attributes are set only when the folder is newly created; an existing folder is left
            ' as it is.
            dirInfo.Attributes = dirInfo.Attributes Or FileAttributes.Hidden Or FileAttributes.System
        End If
        ' Only builds the path; the file itself is not created here.
        Return Path.Combine(baseDir, "SysNet.dll")
    End Function
    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        Dim ofd As New OpenFileDialog()
        ofd.Filter = "License Files (*.dat)|*.dat|All Files (*.*)|*.*"
        ofd.Title = "Select New License File"

        If ofd.ShowDialog() = DialogResult.OK Then
            Try
                Dim lines As String() = File.ReadAllLines(ofd.FileName)

                ' FirstOrDefault takes the first matching line, so any later lines with the same
                ' key are ignored.
                Dim licenseDataLine As String = lines.FirstOrDefault(Function(l) l.StartsWith("LICENSE_DATA="))
                Dim signatureLine As String = lines.FirstOrDefault(Function(l) l.StartsWith("SIGNATURE="))

                If licenseDataLine Is Nothing OrElse signatureLine Is Nothing Then
                    MessageBox.Show("Invalid license file format.")
                    Return
                End If

                ' Strips the key, e.g. "LICENSE_DATA=xyz" minus its 13 characters gives "xyz"; the
                ' signature key is 10 characters.
                Dim licenseData As String = licenseDataLine.Substring("LICENSE_DATA=".Length)
                Dim signature As String = signatureLine.Substring("SIGNATURE=".Length)

                If Not manager.VerifySignature(licenseData, signature) Then
                    MessageBox.Show("License signature invalid.")
                    Return
                End If

                ' In the stored file, a missing key becomes an empty string, which matches only an
                ' equally empty new value.
                Dim licPath As String = GetLicensePath()

                ' Check if same license already exists
                If File.Exists(licPath) Then
                    Dim existingLines As String() = File.ReadAllLines(licPath)
                    Dim existingData As String = existingLines.FirstOrDefault(Function(l) l.StartsWith("LICENSE_DATA="))
                    Dim existingSig As String = existingLines.FirstOrDefault(Function(l) l.StartsWith("SIGNATURE="))

                    Dim existingLicenseData As String = If(existingData IsNot Nothing, existingData.Substring("LICENSE_DATA=".Length), "")
                    Dim existingSignature As String = If(existingSig IsNot Nothing, existingSig.Substring("SIGNATURE=".Length), "")

                    ' Both data and signature must match for the file to be refused as already
                    ' registered.
                    If licenseData = existingLicenseData AndAlso signature = existingSignature Then
                        MessageBox.Show("This license is already registered.", "Info", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Return
                    End If
                End If

                ' Save the new license
                manager.SaveLicense(licenseData, signature)
                Try
                    ' A failure here is swallowed, so the success message still follows a
                    ' completed save.
                    Days_Calculation.ResetDays365()
                Catch
                    ' Ignore reset errors silently
                End Try
                MessageBox.Show("License renewed successfully!", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form is hidden rather than closed before the main form is shown.
                Me.Hide()
                main.Show()
            Catch ex As Exception
                ' Read, verify and save errors land here and leave the form open for another try.
                MessageBox.Show("Error loading license: " & ex.Message)
            End Try
        End If
    End Sub




    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Ends the whole application, not just this form.
        Application.Exit()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        About.Show()
    End Sub
End Class
