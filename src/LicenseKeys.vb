''' <summary>
''' Supplies one fixed RSA public key as an RSAKeyValue XML string, with the modulus and exponent in
''' Base64; the read-only property returns the same literal on every call.
''' </summary>
Public Module LicenseKeys

    Public ReadOnly Property PublicKeyXml As String
        Get
            Return "<RSAKeyValue><Modulus>2tSAaZYX0nSR1FwJ5X41npYQF9U6UPQ2dD2AM1LJUMpKmI1/E442T7muIkwYJbqSfuUYur3txcSl7APcphS/RUp3cuocFFAB4BaiRtDqWQT41HgWdjTxgqVj228lkBNA6GLBPxs51oN35kTt2WtCM78XvFYS+nqZZack3z/EJwthGq1xwFsS0oXD1Wq6HY06q3KkbeP3nd22GWKtcedjv+ov8tz4WAOV6Oo8gSBD57+DdJvVKni4nFkKkmRiosVXoVThSRX072LrfBKAGbQyTj2U9dMnhxhdm4axgeHoATJhr76udZMZy9qYwQdbRFQYg3P2yVBlnSUijDoA6M0UyQ==</Modulus><Exponent>AQAB</Exponent></RSAKeyValue>"
        End Get
    End Property

End Module
