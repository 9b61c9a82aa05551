Imports System.Globalization
Imports System.IO
Imports System.Management
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Checks a signed licence file against an RSA public key. SaveLicense writes the data and
''' signature lines, and ValidateLicense reads them back, verifies the signature, then decodes the
''' fields and checks processor ID and expiry.
''' </summary>
Public Class ActivationManager
    ''' <summary>
    ''' The RSA public key, in the XML form that FromXmlString reads; it is given once through the
    ''' constructor.
    ''' </summary>
    Private ReadOnly publicKeyXml As String
    ' The file frmrenewal.GetLicensePath names.
    Private ReadOnly licensePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet", "SysNet.dll")

    Public Sub New(publicKeyXml As String)
        Me.publicKeyXml = publicKeyXml
    End Sub

    Public Function GetCpuId() As String
        Dim cpuId As String = ""
        Dim searcher As New ManagementObjectSearcher("Select * from win32_Processor")
        ' With several processors, each pass overwrites cpuId, so the last one listed wins; with
        ' none, the result is the empty string.
        For Each mo As ManagementObject In searcher.Get()
            cpuId = mo("ProcessorID").ToString
        Next
        Return cpuId
    End Function

    Public Function VerifySignature(licenseData As String, signature As String) As Boolean
        Try
            Using rsa As New RSACryptoServiceProvider()
                rsa.FromXmlString(publicKeyXml)
                ' The signature covers the UTF-8 bytes of the Base64 licence text itself, not the
                ' decoded fields, hashed with SHA-256 and PKCS#1 v1.5 padding.
                Return rsa.VerifyData(Encoding.UTF8.GetBytes(licenseData), Convert.FromBase64String(signature), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1)
            End Using
        Catch
            ' A malformed key, or a signature that is not valid Base64, throws and is reported as
            ' a failed check instead of being passed on.
            Return False
        End Try
    End Function

    Public Sub SaveLicense(licenseData As String, signature As String)
        Directory.CreateDirectory(Path.GetDirectoryName(licensePath))
        ' Writes two lines, LICENSE_DATA= then SIGNATURE=. ValidateLicense finds each line by its
        ' prefix, so their order in the file does not matter.
        File.WriteAllLines(licensePath, {"LICENSE_DATA=" & licenseData, "SIGNATURE=" & signature})
    End Sub

    ' Item1 valid, Item2 message, Item3 company, Item4 expiry.
    Public Function ValidateLicense(checkHardware As Boolean) As Tuple(Of Boolean, String, String, Date)
        If Not File.Exists(licensePath) Then Return Tuple.Create(False, "License not found.", "", Date.MinValue)
        Try
            Dim lines As String() = File.ReadAllLines(licensePath)
            Dim dataLine As String = lines.FirstOrDefault(Function(l) l.StartsWith("LICENSE_DATA="))
            Dim sigLine As String = lines.FirstOrDefault(Function(l) l.StartsWith("SIGNATURE="))
            If dataLine Is Nothing OrElse sigLine Is Nothing Then Return Tuple.Create(False, "Invalid license file format.", "", Date.MinValue)

            ' Strips the prefix but keeps the Base64 text as it is, because the signature is
            ' checked against that text.
            Dim licenseData As String = dataLine.Substring("LICENSE_DATA=".Length)
            If Not VerifySignature(licenseData, sigLine.Substring("SIGNATURE=".Length)) Then Return Tuple.Create(False, "License signature invalid.", "", Date.MinValue)

            ' CompanyName|SystemID|yyyy-MM-dd
            Dim parts As String() = Encoding.UTF8.GetString(Convert.FromBase64String(licenseData)).Split("|"c)
            ' Fewer than three fields throws IndexOutOfRangeException, and a badly formed date
            ' throws FormatException; both end in the Catch as an error message.
            Dim expiry As Date = Date.ParseExact(parts(2), "yyyy-MM-dd", CultureInfo.InvariantCulture)
            ' The hardware check comes before the expiry check, so a licence for another machine
            ' reports that even when it has also expired. The ID comparison is exact, case
            ' included.
            If checkHardware AndAlso parts(1) <> GetCpuId() Then Return Tuple.Create(False, "License is not valid for this system.", parts(0), expiry)
            ' A licence dated today is still valid; it fails from the next day on.
            If expiry < Date.Today Then Return Tuple.Create(False, "License expired on " & expiry.ToString("dd/MM/yyyy") & ".", parts(0), expiry)
            Return Tuple.Create(True, "License valid.", parts(0), expiry)
        Catch ex As Exception
            Return Tuple.Create(False, "Error reading license: " & ex.Message, "", Date.MinValue)
        End Try
    End Function
End Class
