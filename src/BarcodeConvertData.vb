''' <summary>
''' Turns text into the character string that a Code 128 barcode font draws: the start character
''' of code set B, the data, the modulo-103 check character and the stop character.
''' </summary>
Public Class BarcodeConvertData

    ''' <summary>
    ''' Mode 0 is the only one: code set B in the font layout where values 0 to 94 are the
    ''' characters 32 to 126 and values 95 to 106 are the characters 195 to 206.
    ''' </summary>
    Public Function Code128(ByVal Text As String, ByVal Mode As Integer) As String
        Dim Sum As Integer = 104
        For i As Integer = 0 To Text.Length - 1
            Sum += (AscW(Text(i)) - 32) * (i + 1)
        Next
        Return FontChar(104) & Text & FontChar(Sum Mod 103) & FontChar(106)
    End Function

    Private Function FontChar(ByVal Value As Integer) As String
        If Value < 95 Then Return ChrW(Value + 32)
        Return ChrW(Value + 100)
    End Function

End Class
