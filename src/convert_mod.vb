''' <summary>
''' Hex text of the calibration image: two upper-case characters a byte, and two-byte values with
''' the low byte first, as the AVR keeps them.
''' </summary>
Module convert_mod

    Function ConvertStrToDec(ByVal hexStr As String) As Integer
        Return Convert.ToInt32(hexStr, 16)
    End Function

    Function ConvertStrToSignedDec(ByVal hexStr As String) As Integer
        Return Convert.ToSByte(hexStr, 16)
    End Function

    Function Convert16StrToDec(ByVal hexStr As String) As Integer
        Return ConvertStrToDec(hexStr.Substring(0, 2)) + ConvertStrToDec(hexStr.Substring(2, 2)) * 256
    End Function

    Function ConvertDecToStr(ByVal value As Integer) As String
        Return (value And &HFF).ToString("X2")
    End Function

    Function Convert16DecToStr(ByVal value As Integer) As String
        Return ConvertDecToStr(value) & ConvertDecToStr(value >> 8)
    End Function

End Module
