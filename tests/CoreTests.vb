''' <summary>
''' Checks that encrypting and decrypting with the same settings gives the text back and another
''' passphrase does not, and how StdNum and StdDate format their input.
''' </summary>
Public Class CoreTests

    <Fact>
    Public Sub EncryptThenDecryptGivesTheTextBack()
        Dim Cipher As String = RijndaelSimple.Encrypt("Purchase 123", "Pas5pr@se", "s@1tValue", "SHA1", 2, "@1B2c3D4e5F6g7H8", 256)
        Assert.NotEqual("Purchase 123", Cipher)
        Assert.Equal("Purchase 123", RijndaelSimple.Decrypt(Cipher, "Pas5pr@se", "s@1tValue", "SHA1", 2, "@1B2c3D4e5F6g7H8", 256))
        Dim Other As String
        Try
            Other = RijndaelSimple.Decrypt(Cipher, "another", "s@1tValue", "SHA1", 2, "@1B2c3D4e5F6g7H8", 256)
        Catch ex As Security.Cryptography.CryptographicException
            Other = Nothing
        End Try
        ' A wrong passphrase may either throw or give other text; both pass.
        Assert.NotEqual("Purchase 123", Other)
    End Sub

    <Fact>
    Public Sub StdNumRoundsAndTakesNonNumericTextAsZero()
        Assert.Equal("12.35", StdNum("12.345", 2))
        Assert.Equal("0.00", StdNum("abc", 2))
        ' 12.5 to no decimals gives 13, so a half is not rounded to the even 12.
        Assert.Equal("13", StdNum("12.5", 0))
    End Sub

    <Fact>
    Public Sub StdDateWritesDayMonthYearAndFalseForAnUnparseableDate()
        Dim Day As New Date(2026, 3, 7, 14, 5, 9)
        ' The input is the current culture's text for 7 March, and the output must come out day
        ' first.
        Assert.Equal("07/03/2026", StdDate(Day.ToString()))
        Assert.Equal("07/03/2026 14:05:09", StdDate(Day.ToString(), True))
        Assert.Equal("false", StdDate("not a date"))
    End Sub
End Class
