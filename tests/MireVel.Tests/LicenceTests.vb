Imports System.Security.Cryptography
Imports System.Text
Imports MireVel

''' <summary>
''' The licence check and the days file. Licences here are signed with a key pair made by the
''' test and checked by an ActivationManager given its public half; the files the program keeps
''' under CommonApplicationData\WinSysNet are put back as they were after each test.
''' </summary>
Public Class LicenceTests
    Implements IDisposable

    ''' <summary>
    ''' These are the program's machine-wide files, not a per-test folder. The constructor and
    ''' Dispose therefore save and restore them around each test.
    ''' </summary>
    Private Shared ReadOnly folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet")
    Private Shared ReadOnly licPath As String = Path.Combine(folder, "SysNet.dll")
    Private Shared ReadOnly daysPath As String = Path.Combine(folder, "HPMProprmt.dll")
    ''' <summary>
    ''' One 2048-bit key pair is shared by all tests. Only its public half (ToXmlString(False)) goes
    ''' to the manager, which can verify signatures but not make them.
    ''' </summary>
    Private Shared ReadOnly key As New RSACryptoServiceProvider(2048)
    Private ReadOnly manager As New ActivationManager(key.ToXmlString(False))
    ''' <summary>
    ''' A Nothing value records a file that did not exist, so Dispose deletes it instead of
    ''' rewriting it.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of String, Byte())

    Public Sub New()
        For Each p In {licPath, daysPath}
            saved(p) = If(File.Exists(p), File.ReadAllBytes(p), Nothing)
        Next
    End Sub

    ' LICENSE_DATA and SIGNATURE as the vendor issues them, signed with the test's key.
    Private Shared Function Licence(company As String, systemId As String, expiry As Date) As String()
        ' LICENSE_DATA is Base64 of UTF-8 "company|systemId|yyyy-MM-dd". The signature covers the
        ' UTF-8 bytes of that Base64 text, not the raw fields, using SHA-256 with PKCS#1 v1.5
        ' padding.
        Dim data = Convert.ToBase64String(Encoding.UTF8.GetBytes(company & "|" & systemId & "|" & expiry.ToString("yyyy-MM-dd")))
        Return {data, Convert.ToBase64String(key.SignData(Encoding.UTF8.GetBytes(data), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1))}
    End Function

    Private Shared Sub WriteLicence(lic As String())
        Directory.CreateDirectory(folder)
        File.WriteAllLines(licPath, {"LICENSE_DATA=" & lic(0), "SIGNATURE=" & lic(1)})
    End Sub

    <Fact>
    Public Sub LicenceForThisSystemValidThroughTodayGivesCompanyAndExpiry()
        WriteLicence(Licence("Acme Lab", manager.GetCpuId(), Date.Today))
        Dim result = manager.ValidateLicense(True)
        ' Item1 is validity and Item2 the message, shown if the check fails. Item3 and Item4 are
        ' the company and expiry read back from the licence.
        Assert.True(result.Item1, result.Item2)
        Assert.Equal("Acme Lab", result.Item3)
        Assert.Equal(Date.Today, result.Item4)
    End Sub

    <Fact>
    Public Sub ExpiredLicenceIsRefused()
        ' An expiry of yesterday is refused, while today passes in the test above.
        WriteLicence(Licence("Acme Lab", manager.GetCpuId(), Date.Today.AddDays(-1)))
        Assert.False(manager.ValidateLicense(True).Item1)
    End Sub

    <Fact>
    Public Sub LicenceForAnotherSystemIsRefusedWhenHardwareIsChecked()
        WriteLicence(Licence("Acme Lab", "BFEBFBFF000906EA-OTHER", Date.Today.AddDays(30)))
        Assert.False(manager.ValidateLicense(True).Item1)
        ' The same licence passes when ValidateLicense is told not to compare the system id.
        Assert.True(manager.ValidateLicense(False).Item1)
    End Sub

    <Fact>
    Public Sub AlteredOrForeignSignedLicenceIsRefused()
        Dim cpu = manager.GetCpuId()
        Dim lic = Licence("Acme Lab", cpu, Date.Today.AddDays(30))
        ' Signed with the test's key: the vendor's public key lets it not pass.
        WriteLicence(lic)
        ' The signature was made with the test key, so a manager holding LicenseKeys.PublicKeyXml
        ' rejects it.
        Assert.False(New ActivationManager(LicenseKeys.PublicKeyXml).ValidateLicense(True).Item1)
        ' The expiry moved on after signing.
        WriteLicence({Licence("Acme Lab", cpu, Date.Today.AddYears(5))(0), lic(1)})
        Dim result = manager.ValidateLicense(True)
        Assert.False(result.Item1)
        Assert.NotEmpty(result.Item2)
        ' A signature that is not Base64 gives False instead of an exception.
        Assert.False(manager.VerifySignature(lic(0), "not a signature"))
    End Sub

    <Fact>
    Public Sub SavedLicenceIsReadBack()
        ' With no licence file the check fails first. It then passes only through what SaveLicense
        ' wrote.
        If File.Exists(licPath) Then File.Delete(licPath)
        Assert.False(manager.ValidateLicense(True).Item1)
        Dim expiry = Date.Today.AddDays(365)
        Dim lic = Licence("Acme Lab", manager.GetCpuId(), expiry)
        manager.SaveLicense(lic(0), lic(1))
        Dim result = manager.ValidateLicense(True)
        Assert.True(result.Item1, result.Item2)
        Assert.Equal("Acme Lab", result.Item3)
        Assert.Equal(expiry, result.Item4)
    End Sub

    <Fact>
    Public Sub ResetDays365IsReadByMain()
        Using ws As New Workspace()
            AddCompany()
            If File.Exists(licPath) Then File.Delete(licPath)
            Directory.CreateDirectory(folder)
            ' No days left, last counted long ago.
            File.WriteAllText(daysPath, "<para><totdays>MA==</totdays><lastcheck>MjAwMC0wMS0wMQ==</lastcheck></para>")
            Days_Calculation.ResetDays365()
            ' main counts the days (UpdateLicenseDays, vdays, val) before its licence check.
            Assert.Equal({"License not found."}, MessageBoxes.Closing(Sub() MireVel.My.MyProject.Forms.main.Show()))
            Assert.Equal("365", MireVel.My.MyProject.Forms.main.totdays.Text)
        End Using
    End Sub

    ' The company row the Company screen keeps in basic (OleDb reached through MireVel's assembly).
    Private Shared Sub AddCompany()
        Dim db As New Class1()
        ' Late-bound like DatabaseTests.Command; the connection is open only around this one
        ' insert.
        Dim cmd As Object = Activator.CreateInstance(db.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"), "INSERT INTO basic (com_name) VALUES ('Acme Lab')", db.con)
        db.con.Open()
        cmd.ExecuteNonQuery()
        db.con.Close()
    End Sub

    <Fact>
    Public Sub RenewalRefusesAFileWithoutTheTwoLinesAndAWrongSignatureChangingNothing()
        Using ws As New Workspace()
            AddCompany()
            Dim renewal = MireVel.My.MyProject.Forms.frmrenewal
            ' Show raises no message once the company row exists, and fills txtname from it.
            Assert.Empty(MessageBoxes.Closing(Sub() renewal.Show()))
            Assert.Equal("Acme Lab", renewal.txtname.Text)
            renewal.btngetid.PerformClick()
            Assert.Equal(manager.GetCpuId(), renewal.txtproductid.Text)

            ' btnGenerate is looked up by name in the form's own Controls collection.
            Dim activate = CType(renewal.Controls("btnGenerate"), Button)
            Dim picked = Path.Combine(ws.Folder, "licence.dat")
            File.WriteAllText(picked, "LICENSE_DATA=only the data")
            ' A file with only the LICENSE_DATA line is refused as badly formed.
            Assert.Equal({"Invalid license file format."}, Picking(picked, Sub() activate.PerformClick()))
            Dim lic = Licence("Acme Lab", renewal.txtproductid.Text, Date.Today.AddDays(365))
            File.WriteAllLines(picked, {"LICENSE_DATA=" & lic(0), "SIGNATURE=" & lic(1)})
            ' A well-formed file signed with the test key is still refused by the form.
            Assert.Equal({"License signature invalid."}, Picking(picked, Sub() activate.PerformClick()))
            ' After both refusals, each saved file is byte for byte as before the test, or still
            ' absent.
            For Each p In saved
                Assert.Equal(p.Value, If(File.Exists(p.Key), File.ReadAllBytes(p.Key), Nothing))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Rewrites each saved file, or deletes one the test created where none existed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p In saved
            If p.Value IsNot Nothing Then
                File.WriteAllBytes(p.Key, p.Value)
            ElseIf File.Exists(p.Key) Then
                File.Delete(p.Key)
            End If
        Next
    End Sub
End Class
