Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml
Imports MireVel

''' <summary>
''' The licence check and the days file. Licences here are signed with a key pair made by the
''' test and checked by an ActivationManager given its public half; the files the program keeps
''' under CommonApplicationData\WinSysNet are put back as they were after each test.
''' </summary>
Public Class LicenceTests
    Implements IDisposable

    Private Shared ReadOnly folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet")
    Private Shared ReadOnly licPath As String = Path.Combine(folder, "SysNet.dll")
    Private Shared ReadOnly daysPath As String = Path.Combine(folder, "HPMProprmt.dll")
    Private Shared ReadOnly key As New RSACryptoServiceProvider(2048)
    Private ReadOnly manager As New ActivationManager(key.ToXmlString(False))
    Private ReadOnly saved As New Dictionary(Of String, Byte())

    Public Sub New()
        For Each p In {licPath, daysPath}
            saved(p) = If(File.Exists(p), File.ReadAllBytes(p), Nothing)
        Next
    End Sub

    ' LICENSE_DATA and SIGNATURE as the vendor issues them, signed with the test's key.
    Private Shared Function Licence(company As String, systemId As String, expiry As Date) As String()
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
        Assert.True(result.Item1, result.Item2)
        Assert.Equal("Acme Lab", result.Item3)
        Assert.Equal(Date.Today, result.Item4)
    End Sub

    <Fact>
    Public Sub ExpiredLicenceIsRefused()
        WriteLicence(Licence("Acme Lab", manager.GetCpuId(), Date.Today.AddDays(-1)))
        Assert.False(manager.ValidateLicense(True).Item1)
    End Sub

    <Fact>
    Public Sub LicenceForAnotherSystemIsRefusedWhenHardwareIsChecked()
        WriteLicence(Licence("Acme Lab", "BFEBFBFF000906EA-OTHER", Date.Today.AddDays(30)))
        Assert.False(manager.ValidateLicense(True).Item1)
        Assert.True(manager.ValidateLicense(False).Item1)
    End Sub

    <Fact>
    Public Sub AlteredOrForeignSignedLicenceIsRefused()
        Dim cpu = manager.GetCpuId()
        Dim lic = Licence("Acme Lab", cpu, Date.Today.AddDays(30))
        ' Signed with the test's key: the vendor's public key lets it not pass.
        WriteLicence(lic)
        Assert.False(New ActivationManager(LicenseKeys.PublicKeyXml).ValidateLicense(True).Item1)
        ' The expiry moved on after signing.
        WriteLicence({Licence("Acme Lab", cpu, Date.Today.AddYears(5))(0), lic(1)})
        Dim result = manager.ValidateLicense(True)
        Assert.False(result.Item1)
        Assert.NotEmpty(result.Item2)
        Assert.False(manager.VerifySignature(lic(0), "not a signature"))
    End Sub

    <Fact>
    Public Sub SavedLicenceIsReadBack()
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
    Public Sub ResetDays365IsReadByMainsRules()
        Directory.CreateDirectory(folder)
        File.WriteAllText(daysPath, "<para><totdays>MA==</totdays><lastcheck>MjAwMC0wMS0wMQ==</lastcheck></para>")
        Days_Calculation.ResetDays365()
        ' main.UpdateLicenseDays: each node's text is Base64 of UTF-8.
        Dim doc As New XmlDocument()
        doc.Load(daysPath)
        Dim decode = Function(xpath As String) Encoding.UTF8.GetString(Convert.FromBase64String(doc.SelectSingleNode(xpath).InnerText))
        Assert.Equal(365, Integer.Parse(decode("//totdays")))
        Assert.Equal(Date.Today, Date.Parse(decode("//lastcheck")))
    End Sub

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
