''' <summary>
''' Lets the user edit four consecutive SPD bytes as bit checkboxes, each checkbox marking one
''' supported CAS latency. The bytes sit at offsets 20–23 for the plain profile, 397–400 for
''' XMP_PRO1, and 444–447 for other profiles. Any checkbox change rebuilds its whole byte from the
''' checkboxes, writes it into MainForm.HexSpdTmp, and calls MainForm.UpdateSpd(False). The top bit
''' of the fourth byte is driven by Range instead of a checkbox, so every CL label shifts by 16.
''' Toggling CbHighRange rewrites that bit in the buffer and relabels the checkboxes through
''' LoadCLRangeStr.
''' </summary>
Public Class CasLatencies
    ''' <summary>
    ''' Holds LOW or HIGH. GetBin4th writes it as the top bit of the fourth byte, and LoadCLRangeStr
    ''' uses it to pick the label set.
    ''' </summary>
    Public Range As Integer
    Private Const HIGH As Integer = 1
    Private Const LOW As Integer = 0
    ''' <summary>
    ''' Set by the caller before the form loads, because Load and both change handlers read it to
    ''' choose the title text and the SPD offsets.
    ''' </summary>
    Public ProfileNo As Integer = 0
    Private LibConvert As LibConvert = New LibConvert()

    Private Sub CasLatencies_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The title only distinguishes the plain profile from any other numbered profile.
        If ProfileNo = LibCalc.PLAIN Then
            Text = MainForm.formText & MainForm.version & " CL SUPPORTED (Main Profile)"
        Else
            Text = MainForm.formText & MainForm.version & " CL SUPPORTED (Profile" & ProfileNo.ToString() & ")"
        End If

        ' Sizes the window to Panel1 with an 8-pixel margin on each side.
        ClientSize = New System.Drawing.Size(Panel1.Width + 16, Panel1.Height + 16)
        MaximizeBox = False
        ' Range is reset to LOW on every load before the labels are drawn, so the form always
        ' opens showing the CL 7–36 labels.
        Range = LOW
        MainForm.LoadCheckState(ProfileNo)
        ' Runs after LoadCheckState so the labels and CbHighRange reflect Range once the
        ' checkboxes have been set.
        LoadCLRangeStr()
    End Sub

    ''' <summary>
    ''' Each label's CL equals a base plus the bit's position, where position is (byte − 20) × 8 +
    ''' bit. The base is 23 for the high range and 7 for the low range. For example, Byte22 Bit3 has
    ''' position 19, giving CL 42 in the high range and CL 26 in the low range.
    ''' </summary>
    Public Sub LoadCLRangeStr()

        If Range = HIGH Then
            'CL 23-52
            LblByte20_Bit0.Text = "CL=23"
            LblByte20_Bit1.Text = "CL=24"
            LblByte20_Bit2.Text = "CL=25"
            LblByte20_Bit3.Text = "CL=26"
            LblByte20_Bit4.Text = "CL=27"
            LblByte20_Bit5.Text = "CL=28"
            LblByte20_Bit6.Text = "CL=29"
            LblByte20_Bit7.Text = "CL=30"
            LblByte21_Bit0.Text = "CL=31"
            LblByte21_Bit1.Text = "CL=32"
            LblByte21_Bit2.Text = "CL=33"
            LblByte21_Bit3.Text = "CL=34"
            LblByte21_Bit4.Text = "CL=35"
            LblByte21_Bit5.Text = "CL=36"
            LblByte21_Bit6.Text = "CL=37"
            LblByte21_Bit7.Text = "CL=38"
            LblByte22_Bit0.Text = "CL=39"
            LblByte22_Bit1.Text = "CL=40"
            LblByte22_Bit2.Text = "CL=41"
            LblByte22_Bit3.Text = "CL=42"
            LblByte22_Bit4.Text = "CL=43"
            LblByte22_Bit5.Text = "CL=44"
            LblByte22_Bit6.Text = "CL=45"
            LblByte22_Bit7.Text = "CL=46"
            LblByte23_Bit0.Text = "CL=47"
            LblByte23_Bit1.Text = "CL=48"
            LblByte23_Bit2.Text = "CL=49"
            LblByte23_Bit3.Text = "CL=50"
            LblByte23_Bit4.Text = "CL=51"
            LblByte23_Bit5.Text = "CL=52"
            ' Keeps the checkbox in step with Range. When called from CbHighRange_CheckedChanged,
            ' the checkbox already holds this value, so setting it raises no second
            ' CheckedChanged.
            CbHighRange.Checked = True
        Else
            'CL 7-36
            LblByte20_Bit0.Text = "CL=7"
            LblByte20_Bit1.Text = "CL=8"
            LblByte20_Bit2.Text = "CL=9"
            LblByte20_Bit3.Text = "CL=10"
            LblByte20_Bit4.Text = "CL=11"
            LblByte20_Bit5.Text = "CL=12"
            LblByte20_Bit6.Text = "CL=13"
            LblByte20_Bit7.Text = "CL=14"
            LblByte21_Bit0.Text = "CL=15"
            LblByte21_Bit1.Text = "CL=16"
            LblByte21_Bit2.Text = "CL=17"
            LblByte21_Bit3.Text = "CL=18"
            LblByte21_Bit4.Text = "CL=19"
            LblByte21_Bit5.Text = "CL=20"
            LblByte21_Bit6.Text = "CL=21"
            LblByte21_Bit7.Text = "CL=22"
            LblByte22_Bit0.Text = "CL=23"
            LblByte22_Bit1.Text = "CL=24"
            LblByte22_Bit2.Text = "CL=25"
            LblByte22_Bit3.Text = "CL=26"
            LblByte22_Bit4.Text = "CL=27"
            LblByte22_Bit5.Text = "CL=28"
            LblByte22_Bit6.Text = "CL=29"
            LblByte22_Bit7.Text = "CL=30"
            LblByte23_Bit0.Text = "CL=31"
            LblByte23_Bit1.Text = "CL=32"
            LblByte23_Bit2.Text = "CL=33"
            LblByte23_Bit3.Text = "CL=34"
            LblByte23_Bit4.Text = "CL=35"
            LblByte23_Bit5.Text = "CL=36"
            CbHighRange.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all 30 bit checkboxes. It finds the owning byte from the checkbox name,
    ''' rebuilds that entire byte from the current checkbox states rather than flipping a single
    ''' bit, and stores the result.
    ''' </summary>
    Private Sub Cb_CheckedChanged(sender As Object, e As EventArgs) Handles CbByte20_Bit7.CheckedChanged, CbByte20_Bit6.CheckedChanged, CbByte20_Bit5.CheckedChanged, CbByte20_Bit4.CheckedChanged, CbByte20_Bit3.CheckedChanged, CbByte20_Bit2.CheckedChanged, CbByte20_Bit1.CheckedChanged, CbByte20_Bit0.CheckedChanged, CbByte21_Bit7.CheckedChanged, CbByte21_Bit6.CheckedChanged, CbByte21_Bit5.CheckedChanged, CbByte21_Bit4.CheckedChanged, CbByte21_Bit3.CheckedChanged, CbByte21_Bit2.CheckedChanged, CbByte21_Bit1.CheckedChanged, CbByte21_Bit0.CheckedChanged, CbByte22_Bit7.CheckedChanged, CbByte22_Bit6.CheckedChanged, CbByte22_Bit5.CheckedChanged, CbByte22_Bit4.CheckedChanged, CbByte22_Bit3.CheckedChanged, CbByte22_Bit2.CheckedChanged, CbByte22_Bit1.CheckedChanged, CbByte22_Bit0.CheckedChanged, CbByte23_Bit5.CheckedChanged, CbByte23_Bit4.CheckedChanged, CbByte23_Bit3.CheckedChanged, CbByte23_Bit2.CheckedChanged, CbByte23_Bit1.CheckedChanged, CbByte23_Bit0.CheckedChanged
        Dim targetCheckBox As CheckBox = CType(sender, CheckBox)   'Get CheckBox Object
        Dim SpdByteB20Idx As Integer
        Dim SpdByteB21Idx As Integer
        Dim SpdByteB22Idx As Integer
        Dim SpdByteB23Idx As Integer

        ' Maps the profile to the absolute offsets of the four bytes. Any ProfileNo other than
        ' PLAIN or XMP_PRO1 falls to the 444–447 block.
        Select Case ProfileNo
            Case LibCalc.PLAIN
                SpdByteB20Idx = 20
                SpdByteB21Idx = 21
                SpdByteB22Idx = 22
                SpdByteB23Idx = 23
            Case LibCalc.XMP_PRO1
                SpdByteB20Idx = 397
                SpdByteB21Idx = 398
                SpdByteB22Idx = 399
                SpdByteB23Idx = 400
            Case Else
                SpdByteB20Idx = 444
                SpdByteB21Idx = 445
                SpdByteB22Idx = 446
                SpdByteB23Idx = 447
        End Select

        Dim reByte20 As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("Byte20")
        Dim reByte21 As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("Byte21")
        Dim reByte22 As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("Byte22")
        Dim reByte23 As System.Text.RegularExpressions.Regex = New System.Text.RegularExpressions.Regex("Byte23")
        Dim BinTmp As String = ""

        ' Each checkbox name contains exactly one of the four byte tags, so at most one branch
        ' runs. A name matching none of them writes nothing, but UpdateSpd still runs.
        If reByte20.IsMatch(targetCheckBox.Name) Then
            BinTmp = GetBin1st()
            MainForm.HexSpdTmp(SpdByteB20Idx) = LibConvert.Bin2Hex(BinTmp)
        ElseIf reByte21.IsMatch(targetCheckBox.Name) Then
            BinTmp = GetBin2nd()
            MainForm.HexSpdTmp(SpdByteB21Idx) = LibConvert.Bin2Hex(BinTmp)
        ElseIf reByte22.IsMatch(targetCheckBox.Name) Then
            BinTmp = GetBin3rd()
            MainForm.HexSpdTmp(SpdByteB22Idx) = LibConvert.Bin2Hex(BinTmp)
        ElseIf reByte23.IsMatch(targetCheckBox.Name) Then
            BinTmp = GetBin4th()
            MainForm.HexSpdTmp(SpdByteB23Idx) = LibConvert.Bin2Hex(BinTmp)
        End If

        ' Passes False on every edit from this form.
        MainForm.UpdateSpd(False)
    End Sub

    ''' <summary>
    ''' Builds an eight-character binary string, bit 7 first, from the Byte20 checkboxes. For
    ''' example, with only Bit0 and Bit3 checked it returns "00001001".
    ''' </summary>
    Private Function GetBin1st() As String 'Byte20
        Dim Bit7 As String
        Dim Bit6 As String
        Dim Bit5 As String
        Dim Bit4 As String
        Dim Bit3 As String
        Dim Bit2 As String
        Dim Bit1 As String
        Dim Bit0 As String

        If CbByte20_Bit7.Checked = True Then
            Bit7 = "1"
        Else
            Bit7 = "0"
        End If
        If CbByte20_Bit6.Checked = True Then
            Bit6 = "1"
        Else
            Bit6 = "0"
        End If
        If CbByte20_Bit5.Checked = True Then
            Bit5 = "1"
        Else
            Bit5 = "0"
        End If
        If CbByte20_Bit4.Checked = True Then
            Bit4 = "1"
        Else
            Bit4 = "0"
        End If
        If CbByte20_Bit3.Checked = True Then
            Bit3 = "1"
        Else
            Bit3 = "0"
        End If
        If CbByte20_Bit2.Checked = True Then
            Bit2 = "1"
        Else
            Bit2 = "0"
        End If
        If CbByte20_Bit1.Checked = True Then
            Bit1 = "1"
        Else
            Bit1 = "0"
        End If
        If CbByte20_Bit0.Checked = True Then
            Bit0 = "1"
        Else
            Bit0 = "0"
        End If

        ' Concatenation order fixes the bit order: the leftmost character is bit 7, which Bin2Hex
        ' treats as the most significant.
        GetBin1st = Bit7 + Bit6 + Bit5 + Bit4 + Bit3 + Bit2 + Bit1 + Bit0

        Return GetBin1st
    End Function

    ''' <summary>
    ''' Same layout as GetBin1st, reading the Byte21 checkboxes.
    ''' </summary>
    Private Function GetBin2nd() As String 'Byte21
        Dim Bit7 As String
        Dim Bit6 As String
        Dim Bit5 As String
        Dim Bit4 As String
        Dim Bit3 As String
        Dim Bit2 As String
        Dim Bit1 As String
        Dim Bit0 As String

        If CbByte21_Bit7.Checked = True Then
            Bit7 = "1"
        Else
            Bit7 = "0"
        End If
        If CbByte21_Bit6.Checked = True Then
            Bit6 = "1"
        Else
            Bit6 = "0"
        End If
        If CbByte21_Bit5.Checked = True Then
            Bit5 = "1"
        Else
            Bit5 = "0"
        End If
        If CbByte21_Bit4.Checked = True Then
            Bit4 = "1"
        Else
            Bit4 = "0"
        End If
        If CbByte21_Bit3.Checked = True Then
            Bit3 = "1"
        Else
            Bit3 = "0"
        End If
        If CbByte21_Bit2.Checked = True Then
            Bit2 = "1"
        Else
            Bit2 = "0"
        End If
        If CbByte21_Bit1.Checked = True Then
            Bit1 = "1"
        Else
            Bit1 = "0"
        End If
        If CbByte21_Bit0.Checked = True Then
            Bit0 = "1"
        Else
            Bit0 = "0"
        End If

        GetBin2nd = Bit7 + Bit6 + Bit5 + Bit4 + Bit3 + Bit2 + Bit1 + Bit0

        Return GetBin2nd
    End Function

    ''' <summary>
    ''' Same layout as GetBin1st, reading the Byte22 checkboxes.
    ''' </summary>
    Private Function GetBin3rd() As String 'Byte22
        Dim Bit7 As String
        Dim Bit6 As String
        Dim Bit5 As String
        Dim Bit4 As String
        Dim Bit3 As String
        Dim Bit2 As String
        Dim Bit1 As String
        Dim Bit0 As String

        If CbByte22_Bit7.Checked = True Then
            Bit7 = "1"
        Else
            Bit7 = "0"
        End If
        If CbByte22_Bit6.Checked = True Then
            Bit6 = "1"
        Else
            Bit6 = "0"
        End If
        If CbByte22_Bit5.Checked = True Then
            Bit5 = "1"
        Else
            Bit5 = "0"
        End If
        If CbByte22_Bit4.Checked = True Then
            Bit4 = "1"
        Else
            Bit4 = "0"
        End If
        If CbByte22_Bit3.Checked = True Then
            Bit3 = "1"
        Else
            Bit3 = "0"
        End If
        If CbByte22_Bit2.Checked = True Then
            Bit2 = "1"
        Else
            Bit2 = "0"
        End If
        If CbByte22_Bit1.Checked = True Then
            Bit1 = "1"
        Else
            Bit1 = "0"
        End If
        If CbByte22_Bit0.Checked = True Then
            Bit0 = "1"
        Else
            Bit0 = "0"
        End If

        GetBin3rd = Bit7 + Bit6 + Bit5 + Bit4 + Bit3 + Bit2 + Bit1 + Bit0

        Return GetBin3rd
    End Function

    ''' <summary>
    ''' Only bits 0–5 of Byte23 have checkboxes. Bit 7 comes from Range and bit 6 is always 0.
    ''' </summary>
    Private Function GetBin4th() As String 'Byte23
        Dim Bit7 As String
        Dim Bit6 As String
        Dim Bit5 As String
        Dim Bit4 As String
        Dim Bit3 As String
        Dim Bit2 As String
        Dim Bit1 As String
        Dim Bit0 As String

        ' Range holds LOW (0) or HIGH (1), so ToString yields a single "0" or "1". For example,
        ' with HIGH and Bit5 and Bit0 checked, the result is "10100001".
        Bit7 = Range.ToString()
        Bit6 = "0"

        If CbByte23_Bit5.Checked = True Then
            Bit5 = "1"
        Else
            Bit5 = "0"
        End If
        If CbByte23_Bit4.Checked = True Then
            Bit4 = "1"
        Else
            Bit4 = "0"
        End If
        If CbByte23_Bit3.Checked = True Then
            Bit3 = "1"
        Else
            Bit3 = "0"
        End If
        If CbByte23_Bit2.Checked = True Then
            Bit2 = "1"
        Else
            Bit2 = "0"
        End If
        If CbByte23_Bit1.Checked = True Then
            Bit1 = "1"
        Else
            Bit1 = "0"
        End If
        If CbByte23_Bit0.Checked = True Then
            Bit0 = "1"
        Else
            Bit0 = "0"
        End If

        GetBin4th = Bit7 + Bit6 + Bit5 + Bit4 + Bit3 + Bit2 + Bit1 + Bit0

        Return GetBin4th
    End Function

    ''' <summary>
    ''' Flips Range and writes the new range bit into the fourth byte, keeping its other seven bits.
    ''' It then relabels the checkboxes so the same bit positions read as the other CL range.
    ''' </summary>
    Private Sub CbHighRange_CheckedChanged(sender As Object, e As EventArgs) Handles CbHighRange.CheckedChanged
        ' The default of 23 remains for any ProfileNo not listed below.
        Dim SpdByteIdx As Integer = 23

        Select Case ProfileNo
            Case LibCalc.PLAIN
                SpdByteIdx = 23
            Case LibCalc.XMP_PRO1
                SpdByteIdx = 400
            Case LibCalc.XMP_PRO2
                SpdByteIdx = 447
        End Select

        'Load Byte23
        Dim strByte23 As String = MainForm.HexSpdBuffer(SpdByteIdx)
        ' The lower seven bits are taken from MainForm.HexSpdBuffer, not from the Byte23
        ' checkboxes, and only the top bit is replaced.
        Dim strByte23Bin = LibConvert.Hex2Bin(strByte23)
        Dim byte23Rest = Microsoft.VisualBasic.Right(strByte23Bin, 7)    'CL bits of Byte23 without the Range bit
        Dim BinTmp As String
        ' Range is toggled here rather than read from CbHighRange.Checked, so it assumes each
        ' event corresponds to exactly one flip of the checkbox.
        If Range = LOW Then
            Range = HIGH
            BinTmp = "1" + byte23Rest    'Range & CL Bin
        Else
            Range = LOW
            BinTmp = "0" + byte23Rest    'Range & CL Bin
        End If
        ' The result goes into HexSpdTmp, the same array the bit checkboxes write to, before
        ' UpdateSpd(False) runs.
        MainForm.HexSpdTmp(SpdByteIdx) = LibConvert.Bin2Hex(BinTmp)
        MainForm.UpdateSpd(False)
        ' Must run after Range has changed so the labels and CbHighRange match the bit just
        ' written.
        LoadCLRangeStr()
    End Sub
End Class
