''' <summary>
''' Converts between numbers and the hexadecimal fields of the calibration string. A field is two
''' characters, one address; a 16-bit value takes two fields, high byte first.
''' </summary>
Module convert_mod
    ''' <summary>
    ''' The low byte of the value, so -15 (an advance of -1.5 degrees) is written "F1".
    ''' </summary>
    Public Function ConvertDecToStr(ByVal value As Integer) As String
        Return (value And &HFF).ToString("X2")
    End Function
    Public Function Convert16DecToStr(ByVal value As Integer) As String
        Return (value And &HFFFF).ToString("X4")
    End Function
    ''' <summary>
    ''' Two characters to 0 to 255.
    ''' </summary>
    Public Function ConvertStrToDec(ByVal dString As String) As Integer
        Return Convert.ToInt32(dString, 16)
    End Function
    ''' <summary>
    ''' Two characters to -128 to 127, so "F1" gives -15.
    ''' </summary>
    Public Function ConvertStrToSignedDec(ByVal dString As String) As Integer
        Dim value As Integer = ConvertStrToDec(dString)
        If value > 127 Then value -= 256
        Return value
    End Function
    ''' <summary>
    ''' Four characters to 0 to 65535.
    ''' </summary>
    Public Function Convert16StrToDec(ByVal dString As String) As Integer
        Return Convert.ToInt32(dString, 16)
    End Function
End Module
