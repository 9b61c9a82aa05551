Imports System.IO
Imports System.Text
Imports System.Xml

Public Module Days_Calculation

    ' Writes the days file main reads (UpdateLicenseDays, vdays): 365 days counted from today.
    Public Sub ResetDays365()
        ' This is the same WinSysNet folder under the all-users data folder that ActivationManager
        ' keeps its licence in.
        Dim configFolderPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "WinSysNet")
        Directory.CreateDirectory(configFolderPath)
        Dim settings As New XmlWriterSettings()
        settings.Indent = True
        ' Overwrites any existing file, so each call restarts the count with totdays 365 and
        ' lastcheck set to today.
        Using writer As XmlWriter = XmlWriter.Create(Path.Combine(configFolderPath, "HPMProprmt.dll"), settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("para")
            writer.WriteElementString("totdays", encrypt("365"))
            writer.WriteElementString("lastcheck", encrypt(DateTime.Today.ToString("yyyy-MM-dd")))
            writer.WriteEndElement()
            writer.WriteEndDocument()
        End Using
    End Sub

    ''' <summary>
    ''' Only Base64 of the UTF-8 bytes, so "365" is written as MzY1; the yyyy-MM-dd date is encoded
    ''' the same way.
    ''' </summary>
    Private Function encrypt(Encryption As String) As String
        Return Convert.ToBase64String(Encoding.UTF8.GetBytes(Encryption))
    End Function

End Module
