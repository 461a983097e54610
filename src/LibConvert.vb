' Converts between binary and hexadecimal strings, integers and characters via Convert with radix
' 2 or 16; Hex2Ascii and Asc2Hex build on Hex2Int and Int2Hex, so Asc2Hex returns two uppercase
' digits.
Imports System.Convert

Class LibConvert

    Public Function Bin2Hex(ByVal bin As String) As String
        Dim hex As String = Convert.ToString(Convert.ToInt32(bin, 2), 16)

        ' Keeping the last two characters pads to two digits and drops higher ones: "1010" gives
        ' "0A"; 256 gives "100", then "00".
        Return Microsoft.VisualBasic.Right("00" + hex, 2).ToUpper()
    End Function

    Public Function Hex2Bin(ByVal hex As String) As String
        Dim bin As String = Convert.ToString(Convert.ToInt32(hex, 16), 2)


        ' Pads to at least eight bits; longer results stay whole, so "A" becomes "00001010".
        While bin.Length < 8
            bin = "0" + bin
        End While

        Return bin
    End Function


    Public Function Int2Hex(ByVal int As Integer, Optional ByVal two_length As Boolean = True) As String
        Dim hex As String = Convert.ToString(int, 16)
        Dim reti As String = ""
        If two_length = True Then
            reti = Microsoft.VisualBasic.Right("00" + hex, 2).ToUpper()
        Else
            reti = hex.ToUpper()
        End If

        Return reti
    End Function

    Public Function Hex2Int(ByVal hex As String) As Integer


        Dim int As Integer = Convert.ToInt32(hex, 16)

        Return int
    End Function


    Public Function Hex2Ascii(ByVal hex As String) As Char

        Return Microsoft.VisualBasic.Chr(Hex2Int(hex))
    End Function


    Public Function Asc2Hex(ByVal ascChar As Char) As String

        Return Int2Hex(Microsoft.VisualBasic.Asc(ascChar))
    End Function
End Class
