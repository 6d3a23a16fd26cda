' The line encoding, number handling and the duration format.
Public Class RuleTests

    <Fact>
    Public Sub CryptRoundTripsAndGarbageDecryptsToEmpty()
        Ui(Sub()
               Dim fk = F.Funktionen
               Dim text As String = "GETCONTACT|4711|+43316987654|Größer Jürgen|"
               Dim a As String = fk.crypt(text)
               Assert.Equal(text, fk.decrypt(a))
               ' crypt gives a different text each time for the same input, so the tests compare
               ' decrypted lines, never ciphertext.
               Assert.NotEqual(a, fk.crypt(text))
               ' Text that is not Base64, or Base64 that crypt did not make, decrypts to an empty
               ' string rather than throwing.
               Assert.Equal("", fk.decrypt("kein base64!"))
               Assert.Equal("", fk.decrypt(Convert.ToBase64String(New Byte(31) {})))
           End Sub)
    End Sub

    <Fact>
    Public Sub NumberTransformateNormalisesToInternationalForm()
        Ui(Sub()
               Dim fk = F.Funktionen
               ' Spaces, slashes, brackets and a (0) are dropped; a leading 0 or no prefix at all
               ' gains +43, and 00 becomes +.
               Assert.Equal("+43316987654", fk.NumberTransformate("0316 / 98 76 54"))
               Assert.Equal("+491234567", fk.NumberTransformate("0049 1234567"))
               Assert.Equal("+43316987654", fk.NumberTransformate("+43 (0) 316 987654"))
               Assert.Equal("+43316987654", fk.NumberTransformate("316987654"))
           End Sub)
    End Sub

    <Fact>
    Public Sub IsValidNumberWantsAPrefixAndSevenCharacters()
        Ui(Sub()
               Dim fk = F.Funktionen
               ' Seven characters with a + or 0 prefix pass; +43316 has only six, and 43316987654
               ' lacks the prefix.
               Assert.True(fk.IsValidNumber("+433161"))
               Assert.True(fk.IsValidNumber("0316987"))
               Assert.True(fk.IsValidNumber("0049123"))
               Assert.False(fk.IsValidNumber("+43316"))
               Assert.False(fk.IsValidNumber("43316987654"))
           End Sub)
    End Sub

    <Fact>
    Public Sub SecToTimeSplitsSecondsIntoHoursMinutesSeconds()
        Ui(Sub()
               Dim h, m, s As Long
               Assert.Equal("00:00:00", F.Funktionen.SecToTime(0))
               ' 3725 s = 3600 + 120 + 5, so 01:02:05, with 1, 2 and 5 also given back by
               ' reference; hours do not wrap at 24, so 90059 s is 25:00:59.
               Assert.Equal("01:02:05", F.Funktionen.SecToTime(3725, h, m, s))
               Assert.Equal({1L, 2L, 5L}, {h, m, s})
               Assert.Equal("25:00:59", F.Funktionen.SecToTime(90059))
           End Sub)
    End Sub
End Class
