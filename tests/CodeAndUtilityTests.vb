''' <summary>
''' Checks the encoder's round trip and some string helpers, which need no host or licence folder,
''' so the class does not inherit HostTest.
''' </summary>
Public Class CodeAndUtilityTests

    <Fact>
    Public Sub DecodeGivesBackWhatEncodeMade()
        Dim coder As New clsEncode_Decode
        Dim code As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ$"
        ' The seed is random, so every position meets every shift over the runs.
        For run As Integer = 1 To 50
            Dim encoded As String = coder.Encode(code)
            Assert.Equal(code, coder.Decode(encoded))
            ' Position 0 of the encoded text holds the seed digit that Decode needs (the next test
            ' decodes input without it to an empty string). The rest must differ from the input.
            Assert.NotEqual(code, encoded.Substring(1))
        Next
    End Sub

    <Fact>
    Public Sub DecodeWithoutSeedDigitGivesNothing()
        Assert.Equal(String.Empty, New clsEncode_Decode().Decode("ABC"))
    End Sub

    <Fact>
    Public Sub MailToStringEscapesQuotesAndAmpersands()
        Assert.Equal("A%26B %22C%22", FixMailToString("A&B ""C"""))
        Assert.Null(FixMailToString(Nothing))
    End Sub

    <Theory>
    <InlineData("42", True)>
    <InlineData("5.0", False)>
    <InlineData("five", False)>
    <InlineData("99999999999", False)>
    Public Sub IsIntegerTakesWholeNumbersThatFit(ByVal value As String, ByVal expected As Boolean)
        ' "99999999999" is a whole number but larger than Int32 can hold, so it is expected to be
        ' refused, the same as "5.0" and "five".
        Assert.Equal(expected, IsInteger(value))
    End Sub

End Class
