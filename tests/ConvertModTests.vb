Imports Xunit

Public Class ConvertModTests

    <Fact>
    Sub HexTextHasTwoUpperCaseCharactersAByteAndTheLowByteFirst()
        Assert.Equal(255, ConvertStrToDec("FF"))
        ' F6 read as a signed byte is -10, and ConvertDecToStr keeps only the low eight bits,
        ' which turns -10 back into F6.
        Assert.Equal(-10, ConvertStrToSignedDec("F6"))
        Assert.Equal(&H1234, Convert16StrToDec("3412"))
        Assert.Equal("F6", ConvertDecToStr(-10))
        Assert.Equal("0A", ConvertDecToStr(10))
        Assert.Equal("3412", Convert16DecToStr(&H1234))
    End Sub

End Class
