Public Class CryptTests

    ' Licence values and stored passwords go through encrypt and come back through Decrypt.
    <Fact>
    Public Sub EncryptRoundTripsAndUsesAFreshIV()
        Dim a As String = modSys.encrypt("Geheim ÄÖÜ 123")
        Dim b As String = modSys.encrypt("Geheim ÄÖÜ 123")
        Assert.NotEqual(a, b)
        Assert.Equal("Geheim ÄÖÜ 123", modSys.Decrypt(a))
        Assert.Equal("Geheim ÄÖÜ 123", modSys.Decrypt(b))
    End Sub

    ' A licence file that does not decrypt gives "" and no exception.
    <Fact>
    Public Sub DecryptOfForeignTextGivesEmpty()
        Assert.Equal("", modSys.Decrypt("kein verschlüsselter Text"))
        Assert.Equal("", modSys.Decrypt(Convert.ToBase64String(New Byte(31) {})))
    End Sub

End Class
