Imports System.Security.Cryptography
Imports System.Text

Public Module Encryption

    ' The same text and seed always give the same key, in four groups of five for typing.
    Public Function MakeKey(text As String, seed As Integer) As String
        Const chars As String = "ABCDEFGHJKLMNPQRSTUVWXYZ23456789"
        Dim hash As Byte()
        Using sha As SHA256 = SHA256.Create()
            hash = sha.ComputeHash(Encoding.UTF8.GetBytes(seed.ToString() & "|" & text))
        End Using
        Dim key As New StringBuilder()
        For i = 0 To 19
            If i > 0 AndAlso i Mod 5 = 0 Then key.Append("-"c)
            key.Append(chars(hash(i) Mod chars.Length))
        Next
        Return key.ToString()
    End Function

End Module
