''' <summary>
''' Holds string fields and joins them, in UpdateText, into one summary line shown as the Text of
''' TabCmd1 on the main form.
''' </summary>
Public Class ModuleProp
    Public StrDDR As String = ""
    Public StrFreq As String = ""
    Public StrDimmType As String = ""
    Public StrRankBit As String = ""
    Public StrEcc As String = ""
    Public StrDensity As String = ""
    Public StrTaa As String = "00"
    Public StrTrcd As String = "00"
    Public StrTrp As String = "00"
    Public StrTras As String = "00"
    Public StrCRC0 As String = "0000"
    Public StrCRC1 As String = "0000"

    Public Sub UpdateText()
        Dim sTmp As String
        ' With the default values, the result is "00-00-00-00 CRC:0000/0000". Only the four timing
        ' fields get dashes, and nothing separates the last field from "CRC:".
        sTmp = StrDDR & StrFreq & StrTaa & "-" & StrTrcd & "-" & StrTrp & "-" & StrTras & " " & StrDensity & StrRankBit & StrEcc & StrDimmType & "CRC:" & StrCRC0 & "/" & StrCRC1
        My.Forms.MainForm.TabCmd1.Text = sTmp
    End Sub
End Class
