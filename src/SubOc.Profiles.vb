' Edits the byte table MainForm.HexSpdTmp, held as hex strings, from the text boxes, check boxes
' and combo boxes of the SubOc form. Controls ending in 0 write offsets below 128, those ending in
' 1 write the block from 384 to 431, and those ending in 2 write the block from 440 to 478. Enter
' handlers save each box's text in a bfVal field, and Validating handlers put that text back when
' the box is left empty. Otherwise they convert the text through LibCalc or LibConvert, store the
' result and call MainForm.UpdateSpd(False). Key and text filters keep the boxes to decimal
' digits, so the parsers only ever see digits.
Imports System.Text.RegularExpressions

Partial Public Class SubOc
    Inherits Form

    ''' <summary>
    ''' Copies one fixed set of bytes from HexSpdBuffer (not HexSpdTmp) into block 1 or block 2. The
    ''' two blocks use the same layout, with block 2 sitting 47 higher, so 396 in block 1 becomes
    ''' 443 in block 2.
    ''' </summary>
    Private Sub BtnCopy_Click(sender As Object, e As EventArgs) Handles BtnCopy1.Click, BtnCopy2.Click

        ' Any sender other than BtnCopy1 takes the Else branch, and BtnCopy2 is the only other
        ' button wired to this handler.
        If sender Is BtnCopy1 Then
            ' This is the offset that TbVdd_Validating writes for TbVdd1, so a copy replaces
            ' whatever was typed there. The literal has the leading 1 that TbVdd_Validating adds,
            ' followed by 0010100, so it equals what that handler stores for the input 20.
            MainForm.HexSpdTmp(393) = LibConvert.Bin2Hex("10010100")
            ' Byte 18 goes to the first byte of the TbFreq1 pair (396/431), so the source pair
            ' 18/125 that TbFreq0 writes lands on the TbFreq1 pair.
            MainForm.HexSpdTmp(396) = MainForm.HexSpdBuffer(18)
            ' Sources 20 to 39 map in order to 397 to 416, each 377 higher. Source 19 is skipped,
            ' so the destination does not keep source spacing before 397.
            MainForm.HexSpdTmp(397) = MainForm.HexSpdBuffer(20)
            MainForm.HexSpdTmp(398) = MainForm.HexSpdBuffer(21)
            MainForm.HexSpdTmp(399) = MainForm.HexSpdBuffer(22)
            MainForm.HexSpdTmp(400) = MainForm.HexSpdBuffer(23)
            MainForm.HexSpdTmp(401) = MainForm.HexSpdBuffer(24)
            MainForm.HexSpdTmp(402) = MainForm.HexSpdBuffer(25)
            MainForm.HexSpdTmp(403) = MainForm.HexSpdBuffer(26)
            MainForm.HexSpdTmp(404) = MainForm.HexSpdBuffer(27)
            MainForm.HexSpdTmp(405) = MainForm.HexSpdBuffer(28)
            MainForm.HexSpdTmp(406) = MainForm.HexSpdBuffer(29)
            MainForm.HexSpdTmp(407) = MainForm.HexSpdBuffer(30)
            MainForm.HexSpdTmp(408) = MainForm.HexSpdBuffer(31)
            MainForm.HexSpdTmp(409) = MainForm.HexSpdBuffer(32)
            MainForm.HexSpdTmp(410) = MainForm.HexSpdBuffer(33)
            MainForm.HexSpdTmp(411) = MainForm.HexSpdBuffer(34)
            MainForm.HexSpdTmp(412) = MainForm.HexSpdBuffer(35)
            MainForm.HexSpdTmp(413) = MainForm.HexSpdBuffer(36)
            MainForm.HexSpdTmp(414) = MainForm.HexSpdBuffer(37)
            MainForm.HexSpdTmp(415) = MainForm.HexSpdBuffer(38)
            MainForm.HexSpdTmp(416) = MainForm.HexSpdBuffer(39)
            ' Sources 118 to 123 are the second bytes of the set-0 timing boxes, for example 123
            ' for TbTaa0. They land on the matching block-1 offsets, 425 to 430. Byte 124 is
            ' skipped.
            MainForm.HexSpdTmp(425) = MainForm.HexSpdBuffer(118)
            MainForm.HexSpdTmp(426) = MainForm.HexSpdBuffer(119)
            MainForm.HexSpdTmp(427) = MainForm.HexSpdBuffer(120)
            MainForm.HexSpdTmp(428) = MainForm.HexSpdBuffer(121)
            MainForm.HexSpdTmp(429) = MainForm.HexSpdBuffer(122)
            MainForm.HexSpdTmp(430) = MainForm.HexSpdBuffer(123)
            ' Byte 125 pairs with 18 in TbFreq_Validating, so it goes to 431, the second byte of
            ' the TbFreq1 pair.
            MainForm.HexSpdTmp(431) = MainForm.HexSpdBuffer(125)

        Else
            ' Same fixed value as in block 1, here at 440, the offset that TbVdd_Validating uses
            ' for TbVdd2.
            MainForm.HexSpdTmp(440) = LibConvert.Bin2Hex("10010100")
            ' Same source list as block 1, with each destination 47 higher: 18 to 443, 20 to 39 to
            ' 444 to 463, 118 to 123 to 472 to 477, and 125 to 478.
            MainForm.HexSpdTmp(443) = MainForm.HexSpdBuffer(18)
            MainForm.HexSpdTmp(444) = MainForm.HexSpdBuffer(20)
            MainForm.HexSpdTmp(445) = MainForm.HexSpdBuffer(21)
            MainForm.HexSpdTmp(446) = MainForm.HexSpdBuffer(22)
            MainForm.HexSpdTmp(447) = MainForm.HexSpdBuffer(23)
            MainForm.HexSpdTmp(448) = MainForm.HexSpdBuffer(24)
            MainForm.HexSpdTmp(449) = MainForm.HexSpdBuffer(25)
            MainForm.HexSpdTmp(450) = MainForm.HexSpdBuffer(26)
            MainForm.HexSpdTmp(451) = MainForm.HexSpdBuffer(27)
            MainForm.HexSpdTmp(452) = MainForm.HexSpdBuffer(28)
            MainForm.HexSpdTmp(453) = MainForm.HexSpdBuffer(29)
            MainForm.HexSpdTmp(454) = MainForm.HexSpdBuffer(30)
            MainForm.HexSpdTmp(455) = MainForm.HexSpdBuffer(31)
            MainForm.HexSpdTmp(456) = MainForm.HexSpdBuffer(32)
            MainForm.HexSpdTmp(457) = MainForm.HexSpdBuffer(33)
            MainForm.HexSpdTmp(458) = MainForm.HexSpdBuffer(34)
            MainForm.HexSpdTmp(459) = MainForm.HexSpdBuffer(35)
            MainForm.HexSpdTmp(460) = MainForm.HexSpdBuffer(36)
            MainForm.HexSpdTmp(461) = MainForm.HexSpdBuffer(37)
            MainForm.HexSpdTmp(462) = MainForm.HexSpdBuffer(38)
            MainForm.HexSpdTmp(463) = MainForm.HexSpdBuffer(39)
            MainForm.HexSpdTmp(472) = MainForm.HexSpdBuffer(118)
            MainForm.HexSpdTmp(473) = MainForm.HexSpdBuffer(119)
            MainForm.HexSpdTmp(474) = MainForm.HexSpdBuffer(120)
            MainForm.HexSpdTmp(475) = MainForm.HexSpdBuffer(121)
            MainForm.HexSpdTmp(476) = MainForm.HexSpdBuffer(122)
            MainForm.HexSpdTmp(477) = MainForm.HexSpdBuffer(123)
            MainForm.HexSpdTmp(478) = MainForm.HexSpdBuffer(125)

        End If

        ' Called once after all the writes, not once per byte.
        MainForm.UpdateSpd(False)

    End Sub

    ''' <summary>
    ''' Lets through only ASCII 48 to 57 (the digits) and backspace (8), and marks every other key
    ''' as handled so it never reaches the box. Text that arrives without a key press, such as text
    ''' set from code or pasted from the context menu, is caught by Tb_TextChanged instead.
    ''' </summary>
    Private Sub Tb_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbVdd1.KeyPress, TbVdd2.KeyPress, _
                                                                                TbFreq0.KeyPress, TbFreq1.KeyPress, TbFreq2.KeyPress, _
                                                                                TbTaa0.KeyPress, TbTrcd0.KeyPress, TbTrp0.KeyPress, TbTras0.KeyPress, _
                                                                                TbTaa1.KeyPress, TbTrcd1.KeyPress, TbTrp1.KeyPress, TbTras1.KeyPress, _
                                                                                TbTaa2.KeyPress, TbTrcd2.KeyPress, TbTrp2.KeyPress, TbTras2.KeyPress, _
                                                                                TbTrc0.KeyPress, TbTrc1.KeyPress, TbTrc2.KeyPress, TbTrfc1_0.KeyPress, TbTrfc1_1.KeyPress, TbTrfc1_2.KeyPress, _
                                                                                TbTrfc2_0.KeyPress, TbTrfc2_1.KeyPress, TbTrfc2_2.KeyPress, TbTrfc4_0.KeyPress, TbTrfc4_1.KeyPress, TbTrfc4_2.KeyPress, _
                                                                                TbTfaw0.KeyPress, TbTfaw1.KeyPress, TbTfaw2.KeyPress, TbTrrds0.KeyPress, TbTrrds1.KeyPress, TbTrrds2.KeyPress, _
                                                                                TbTrrdl0.KeyPress, TbTrrdl1.KeyPress, TbTrrdl2.KeyPress, TbTccdl0.KeyPress, TbTwr0.KeyPress, TbTwtrs0.KeyPress, TbTwtrl0.KeyPress

        If (Not ((Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57)) And e.KeyChar <> Chr(8)) Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Clears the whole box as soon as it holds any non-digit character. The pattern also matches
    ''' an empty string, so the clear fires this handler once more and then stops. The empty box is
    ''' later refilled from the saved value by the Validating handler.
    ''' </summary>
    Private Sub Tb_TextChanged(sender As Object, e As EventArgs) Handles TbVdd1.TextChanged, TbVdd2.TextChanged, _
                                                                         TbFreq0.TextChanged, TbFreq1.TextChanged, TbFreq2.TextChanged, _
                                                                         TbTaa0.TextChanged, TbTrcd0.TextChanged, TbTrp0.TextChanged, TbTras0.TextChanged, _
                                                                         TbTaa1.TextChanged, TbTrcd1.TextChanged, TbTrp1.TextChanged, TbTras1.TextChanged, _
                                                                         TbTaa2.TextChanged, TbTrcd2.TextChanged, TbTrp2.TextChanged, TbTras2.TextChanged, _
                                                                         TbTrc0.TextChanged, TbTrc1.TextChanged, TbTrc2.TextChanged, TbTrfc1_0.TextChanged, TbTrfc1_1.TextChanged, TbTrfc1_2.TextChanged, _
                                                                         TbTrfc2_0.TextChanged, TbTrfc2_1.TextChanged, TbTrfc2_2.TextChanged, TbTrfc4_0.TextChanged, TbTrfc4_1.TextChanged, TbTrfc4_2.TextChanged, _
                                                                         TbTfaw0.TextChanged, TbTfaw1.TextChanged, TbTfaw2.TextChanged, TbTrrds0.TextChanged, TbTrrds1.TextChanged, TbTrrds2.TextChanged, _
                                                                         TbTrrdl0.TextChanged, TbTrrdl1.TextChanged, TbTrrdl2.TextChanged, TbTccdl0.TextChanged, TbTwr0.TextChanged, TbTwtrs0.TextChanged, TbTwtrl0.TextChanged

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim rg As New Regex("^[0-9]*$")

        ' When a Validating handler restores saved text, this handler runs on it as well. Saved
        ' text came from these same filtered boxes, so it passes.
        If rg.IsMatch(wTb.Text) = False Then wTb.Text = ""

    End Sub

    ''' <summary>
    ''' Keeps two flag bits of byte 386 and the three bytes 384, 385 and 387 in step with CbEnabled1
    ''' and CbEnabled2. It has no Handles clause, so it runs only for controls attached to it at run
    ''' time. The Mid slices assume Hex2Bin returns an eight-character string: character 8 follows
    ''' CbEnabled1, character 7 follows CbEnabled2, and characters 1 to 6 are carried over.
    ''' </summary>
    Public Sub ChEnabled_CheckedChanged(sender As Object, e As EventArgs)

        Dim wCb As CheckBox = CType(sender, CheckBox)
        Dim CBinWk As String = LibConvert.Hex2Bin(MainForm.HexSpdBuffer(386))
        Dim CBinWk1 As String = ""
        Dim HexClockWk0 As String = "00"
        Dim HexClockWk1 As String = "00"
        Dim HexClockWk2 As String = "00"

        ' The rule kept here is that CbEnabled2 can only be on while CbEnabled1 is on. Bytes 384,
        ' 385 and 387 hold 0C, 4A, 20 while CbEnabled1 is checked, and 00 when it is not.
        If wCb Is CbEnabled1 Then

            If CbEnabled1.Checked Then

                ' Example: "00001000" becomes "0000100" & "1" = "00001001".
                CBinWk = Mid(CBinWk, 1, 7) & "1"

                HexClockWk0 = "0C"
                HexClockWk1 = "4A"
                HexClockWk2 = "20"

            Else

                CBinWk = Mid(CBinWk, 1, 7) & "0"

                ' Setting CbEnabled2.Checked here fires this handler again for CbEnabled2, and
                ' that nested call writes and updates first. Because this outer call writes
                ' afterwards, its byte 386 value, with characters 7 and 8 both "0", is the one
                ' left in HexSpdTmp.
                If CbEnabled2.Checked Then
                    CbEnabled2.Checked = False
                    Dim CBinWk0 As String = Mid(CBinWk, 1, 6)
                    CBinWk1 = Mid(CBinWk, 8, 1)
                    CBinWk = CBinWk0 & "0" & CBinWk1
                End If

                HexClockWk0 = "00"
                HexClockWk1 = "00"
                HexClockWk2 = "00"

            End If

        ElseIf wCb Is CbEnabled2 Then

            ' Clearing CbEnabled2 sets only character 7 to "0". The clock bytes stay at their
            ' enabled values when CbEnabled1 is still on, and otherwise stay at the "00" defaults.
            If CbEnabled2.Checked = False Then

                Dim CBinWk0 As String = Mid(CBinWk, 1, 6)
                CBinWk1 = Mid(CBinWk, 8, 1)
                CBinWk = CBinWk0 & "0" & CBinWk1

                If CbEnabled1.Checked Then
                    HexClockWk0 = "0C"
                    HexClockWk1 = "4A"
                    HexClockWk2 = "20"
                End If

            Else

                ' Turning CbEnabled2 on without CbEnabled1 is refused. Unchecking it re-enters
                ' this handler on the Checked = False path, and that call clears character 7 and
                ' writes 00 clock bytes. Exit Sub then stops this outer call from writing
                ' anything.
                If CbEnabled1.Checked = False Then
                    MsgBox(Messages.GetInfo(2006))
                    CbEnabled2.Checked = False
                    Exit Sub
                End If

                Dim CBinWk0 As String = Mid(CBinWk, 1, 6)
                CBinWk1 = Mid(CBinWk, 8, 1)
                ' Example: "00001001" becomes "000010" & "1" & "1" = "00001011".
                CBinWk = CBinWk0 & "1" & CBinWk1

                HexClockWk0 = "0C"
                HexClockWk1 = "4A"
                HexClockWk2 = "20"

            End If

        End If

        ' All four bytes are rewritten on every path that reaches this point, including the paths
        ' that set them to zero.
        MainForm.HexSpdTmp(384) = HexClockWk0
        MainForm.HexSpdTmp(385) = HexClockWk1
        MainForm.HexSpdTmp(386) = LibConvert.Bin2Hex(CBinWk)
        MainForm.HexSpdTmp(387) = HexClockWk2

        MainForm.UpdateSpd(False)

        ' Runs after UpdateSpd, so XmpControls sees the bytes that were just written.
        MainForm.XmpControls()

    End Sub

    ''' <summary>
    ''' The combo's text "1" to "4" is stored as its value minus one in two bits. Like the enable
    ''' flags, the base value is read from HexSpdBuffer(386), not HexSpdTmp.
    ''' </summary>
    Private Sub CbDpc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CbDpc1.SelectedIndexChanged, CbDpc2.SelectedIndexChanged
        Dim wCb As ComboBox = CType(sender, ComboBox)
        Dim CBinWk As String = LibConvert.Hex2Bin(MainForm.HexSpdBuffer(386))
        Dim CBinWk0 As String = ""
        Dim CBinWk1 As String = ""
        If wCb Is CbDpc1 Then
            ' Byte 386 also holds a two-bit field per profile: profile 1 uses characters 5–6 and
            ' profile 2 uses characters 3–4. The enable flags in 7–8 are carried over unchanged.
            ' Example: "00000011" with CbDpc1 at "3" becomes "0000" & "10" & "11" =
            ' "00001011".
            CBinWk0 = Mid(CBinWk, 1, 4)
            CBinWk1 = Mid(CBinWk, 7, 2)
        ElseIf wCb Is CbDpc2 Then
            CBinWk0 = Mid(CBinWk, 1, 2)
            CBinWk1 = Mid(CBinWk, 5, 4)
        End If
        Dim CBinWk2 As String = ""
        Select Case wCb.Text
            Case "1"
                CBinWk2 = "00"
            Case "2"
                CBinWk2 = "01"
            Case "3"
                CBinWk2 = "10"
            Case "4"
                CBinWk2 = "11"
            ' Any other text, including an empty box, gives "00", the same result as "1".
            Case Else
                CBinWk2 = "00"
        End Select
        ' Example with CbDpc2 at "2" and "00001011": "00" & "01" & "1011" = "00011011".
        CBinWk = CBinWk0 + CBinWk2 + CBinWk1
        MainForm.HexSpdTmp(386) = LibConvert.Bin2Hex(CBinWk)
        MainForm.UpdateSpd(False)
        MainForm.XmpControls()
    End Sub

    ''' <summary>
    ''' Stores the box's number as one byte: the value's binary digits, padded with zeros to seven,
    ''' with a leading "1". Example: "15" gives "1111", padded to "0001111", stored as
    ''' Bin2Hex("10001111").
    ''' </summary>
    Private Sub TbVdd_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbVdd1.Validating, TbVdd2.Validating

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim wStr As String = wTb.Text
        Dim wOffset As Integer = 0
        Dim wBfVal As String = Nothing

        If wTb Is TbVdd1 Then
            wOffset = 393
            wBfVal = bfValVdd1
        ElseIf wTb Is TbVdd2 Then
            wOffset = 440
            wBfVal = bfValVdd2
        End If

        ' An empty box means nothing was entered, so the text saved on Enter is put back and no
        ' byte is written.
        If wStr = Nothing Or wStr = "" Then
            wTb.Text = wBfVal
            Exit Sub
        End If

        Dim wInt As Integer = Convert.ToInt32(wStr)
        Dim wBin As String = Convert.ToString(wInt, 2)

        Do While wBin.Length < 7
            wBin = "0" & wBin
        Loop

        wBin = "1" & wBin

        MainForm.HexSpdTmp(wOffset) = LibConvert.Bin2Hex(wBin)
        MainForm.UpdateSpd(False)

        ' Padding only changes what the box shows, for example "5" becomes "05". The byte has
        ' already been written from the unpadded value.
        If wStr.Length < 2 Then
            Do While wStr.Length < 2
                wStr = "0" & wStr
            Loop
            wTb.Text = wStr
        End If

    End Sub

    ''' <summary>
    ''' Enter always comes before Validating for the same box, so the text saved here is what
    ''' TbVdd_Validating restores when the box is left empty.
    ''' </summary>
    Private Sub TbVdd_Enter(sender As Object, e As EventArgs) Handles TbVdd1.Enter, TbVdd2.Enter

        Dim wTb As TextBox

        wTb = CType(sender, TextBox)

        Select Case True
            Case wTb Is TbVdd1
                bfValVdd1 = wTb.Text
            Case wTb Is TbVdd2
                bfValVdd2 = wTb.Text
        End Select

    End Sub

    ''' <summary>
    ''' Each frequency box owns two bytes: 18 and 125 for set 0, 396 and 431 for set 1, 443 and 478
    ''' for set 2. LibCalc.FreqStr2Hex returns them in that order.
    ''' </summary>
    Private Sub TbFreq_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbFreq0.Validating, TbFreq1.Validating, TbFreq2.Validating

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim wOffset1 As Integer = 0
        Dim wOffset2 As Integer = 0
        Dim wBfVal As String = Nothing
        Dim wAr(1) As String
        Dim wNum As Integer


        Select Case True
            Case wTb Is TbFreq0
                wOffset1 = 18
                wOffset2 = 125
                wBfVal = bfValFreq0
            Case wTb Is TbFreq1
                wOffset1 = 396
                wOffset2 = 431
                wBfVal = bfValFreq1
            Case wTb Is TbFreq2
                wOffset1 = 443
                wOffset2 = 478
                wBfVal = bfValFreq2
        End Select

        If wTb.Text = Nothing Or wTb.Text = "" Then
            wTb.Text = wBfVal
            Exit Sub
        End If

        wNum = Integer.Parse(wTb.Text)
        ' Values outside 100 to 9999 are refused: the user sees message 2007, the saved text comes
        ' back and nothing is written. Example: "99" is refused and "100" is stored.
        If wNum < 100 Or wNum > 9999 Then
            MsgBox(Messages.GetInfo(2007))
            wTb.Text = wBfVal
            Exit Sub
        End If

        ' The range check runs first, so FreqStr2Hex only gets a value inside that range.
        wAr = LibCalc.FreqStr2Hex(wTb.Text)

        MainForm.HexSpdTmp(wOffset1) = wAr(0)
        MainForm.HexSpdTmp(wOffset2) = wAr(1)

        MainForm.UpdateSpd(False)

    End Sub

    Private Sub TbFreq_Enter(sender As Object, e As EventArgs) Handles TbFreq0.Enter, TbFreq1.Enter, TbFreq2.Enter

        Dim wTb As TextBox

        wTb = CType(sender, TextBox)

        Select Case True
            Case wTb Is TbFreq0
                bfValFreq0 = wTb.Text
            Case wTb Is TbFreq1
                bfValFreq1 = wTb.Text
            Case wTb Is TbFreq2
                bfValFreq2 = wTb.Text
        End Select

    End Sub

    ''' <summary>
    ''' Handles the two-byte timings whose conversion depends on the profile number and, for three
    ''' of them, on a class string. The first returned byte goes to wOffset1 and the second to
    ''' wOffset2.
    ''' </summary>
    Private Sub TbTxx_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbTaa0.Validating, TbTrcd0.Validating, TbTrp0.Validating, _
                                                                                                           TbTaa1.Validating, TbTrcd1.Validating, TbTrp1.Validating, _
                                                                                                           TbTaa2.Validating, TbTrcd2.Validating, TbTrp2.Validating, _
                                                                                                           TbTrrds0.Validating, TbTrrds1.Validating, TbTrrds2.Validating, _
                                                                                                           TbTrrdl0.Validating, TbTrrdl1.Validating, TbTrrdl2.Validating, TbTccdl0.Validating

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim wOffset1 As Integer = 0
        Dim wOffset2 As Integer = 0
        Dim wBfVal As String = Nothing
        Dim wClockNo As Integer = 0
        Dim wAr(1) As String
        Dim wStrClass As String = ""
        ' The profile number comes from the last character of the control's name, so TbTrrdl2
        ' gives 2. A name ending in anything else leaves wClockNo at 0.
        Dim wctr As String = Microsoft.VisualBasic.Right(wTb.Name, 1)

        Select Case wctr
            Case "0"
                wClockNo = 0
            Case "1"
                wClockNo = 1
            Case "2"
                wClockNo = 2
        End Select

        Select Case True
            Case wTb Is TbTaa0
                wOffset1 = 24
                wOffset2 = 123
                wBfVal = bfValTaa0
                wStrClass = "tAA"
            Case wTb Is TbTaa1
                wOffset1 = 401
                wOffset2 = 430
                wBfVal = bfValTaa1
                wStrClass = "tAA"
            Case wTb Is TbTaa2
                wOffset1 = 448
                wOffset2 = 477
                wBfVal = bfValTaa2
                wStrClass = "tAA"
            Case wTb Is TbTrcd0
                wOffset1 = 25
                wOffset2 = 122
                wBfVal = bfValTrcd0
                wStrClass = "tRCD"
            Case wTb Is TbTrcd1
                wOffset1 = 402
                wOffset2 = 429
                wBfVal = bfValTrcd1
                wStrClass = "tRCD"
            Case wTb Is TbTrcd2
                wOffset1 = 449
                wOffset2 = 476
                wBfVal = bfValTrcd2
                wStrClass = "tRCD"
            Case wTb Is TbTrp0
                wOffset1 = 26
                wOffset2 = 121
                wBfVal = bfValTrp0
                wStrClass = "tRP"
            Case wTb Is TbTrp1
                wOffset1 = 403
                wOffset2 = 428
                wBfVal = bfValTrp1
                wStrClass = "tRP"
            Case wTb Is TbTrp2
                wOffset1 = 450
                wOffset2 = 475
                wBfVal = bfValTrp2
                wStrClass = "tRP"
            ' tRRD_S, tRRD_L and tCCD_L set no class, so TxxStr2Hex receives an empty class string
            ' for them.
            Case wTb Is TbTrrds0
                wOffset1 = 38
                wOffset2 = 119
                wBfVal = bfValTrrds0
            Case wTb Is TbTrrds1
                wOffset1 = 415
                wOffset2 = 426
                wBfVal = bfValTrrds1
            Case wTb Is TbTrrds2
                wOffset1 = 462
                wOffset2 = 473
                wBfVal = bfValTrrds2
            Case wTb Is TbTrrdl0
                wOffset1 = 39
                wOffset2 = 118
                wBfVal = bfValTrrdl0
            Case wTb Is TbTrrdl1
                wOffset1 = 416
                wOffset2 = 425
                wBfVal = bfValTrrdl1
            Case wTb Is TbTrrdl2
                wOffset1 = 463
                wOffset2 = 472
                wBfVal = bfValTrrdl2
            ' TbTccdl0 has no set-1 or set-2 counterpart in this handler.
            Case wTb Is TbTccdl0
                wOffset1 = 40
                wOffset2 = 117
                wBfVal = bfValTccdl0
        End Select

        If wTb.Text = Nothing Or wTb.Text = "" Then
            wTb.Text = wBfVal
            Exit Sub
        End If

        ' The empty-box check has already returned, so TxxStr2Hex always gets a non-empty string
        ' of digits.
        wAr = LibCalc.TxxStr2Hex(wTb.Text, wClockNo, wStrClass)

        MainForm.HexSpdTmp(wOffset1) = wAr(0)
        MainForm.HexSpdTmp(wOffset2) = wAr(1)

        MainForm.UpdateSpd(False)

    End Sub

    ''' <summary>
    ''' Byte 27, and 404 and 451 in the other sets, is also the first byte written by
    ''' TbTrc_Validating. The two handlers share that byte, and whichever validates last sets its
    ''' value.
    ''' </summary>
    Private Sub TbTras_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbTras0.Validating, TbTras1.Validating, TbTras2.Validating

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim wOffset1 As Integer
        Dim wOffset2 As Integer
        Dim wBfVal As String = Nothing
        Dim wClockNo As Integer = 0
        Dim wAr(1) As String
        Dim wctr As String = Microsoft.VisualBasic.Right(wTb.Name, 1)

        Select Case wctr
            Case "0"
                wClockNo = 0
            Case "1"
                wClockNo = 1
            Case "2"
                wClockNo = 2
        End Select

        Select Case True
            Case wTb Is TbTras0
                wOffset1 = 27
                wOffset2 = 28
                wBfVal = bfValTras0
            Case wTb Is TbTras1
                wOffset1 = 404
                wOffset2 = 405
                wBfVal = bfValTras1
            Case wTb Is TbTras2
                wOffset1 = 451
                wOffset2 = 452
                wBfVal = bfValTras2
        End Select

        If wTb.Text = Nothing Or wTb.Text = "" Then
            wTb.Text = wBfVal
            Exit Sub
        End If

        ' The profile number from the name's last character is passed along, as in
        ' TbTxx_Validating.
        wAr = LibCalc.TrasStr2Hex(wTb.Text, wClockNo)

        MainForm.HexSpdTmp(wOffset1) = wAr(0)
        MainForm.HexSpdTmp(wOffset2) = wAr(1)

        MainForm.UpdateSpd(False)

    End Sub

    ''' <summary>
    ''' tRC is converted into three bytes: two next to the tRAS bytes, starting with the shared byte
    ''' 27, 404 or 451, and one in the 118 to 123 range (120, 427 or 474).
    ''' </summary>
    Private Sub TbTrc_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbTrc0.Validating, TbTrc1.Validating, TbTrc2.Validating

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim wOffset1 As Integer
        Dim wOffset2 As Integer
        Dim wOffset3 As Integer
        Dim wBfVal As String = Nothing
        Dim wClockNo As Integer = 0
        Dim wAr(2) As String
        Dim wctr As String = Microsoft.VisualBasic.Right(wTb.Name, 1)

        Select Case wctr
            Case "0"
                wClockNo = 0
            Case "1"
                wClockNo = 1
            Case "2"
                wClockNo = 2
        End Select

        Select Case True
            Case wTb Is TbTrc0
                wOffset1 = 27
                wOffset2 = 29
                wOffset3 = 120
                wBfVal = bfValTrc0
            Case wTb Is TbTrc1
                wOffset1 = 404
                wOffset2 = 406
                wOffset3 = 427
                wBfVal = bfValTrc1
            Case wTb Is TbTrc2
                wOffset1 = 451
                wOffset2 = 453
                wOffset3 = 474
                wBfVal = bfValTrc2
        End Select

        If wTb.Text = Nothing Or wTb.Text = "" Then
            wTb.Text = wBfVal
            Exit Sub
        End If

        ' wAr is replaced by the array that TrcStr2Hex returns, and elements 0 to 2 are written in
        ' order to wOffset1, wOffset2 and wOffset3.
        wAr = LibCalc.TrcStr2Hex(wTb.Text, wClockNo)

        MainForm.HexSpdTmp(wOffset1) = wAr(0)
        MainForm.HexSpdTmp(wOffset2) = wAr(1)
        MainForm.HexSpdTmp(wOffset3) = wAr(2)

        MainForm.UpdateSpd(False)

    End Sub

    ''' <summary>
    ''' Two-byte timings converted by Txx2Str2Hex using only the profile number. For the tRFC boxes
    ''' wOffset1 is the lower address; for tFAW and tWR it is the higher one.
    ''' </summary>
    Private Sub TbTxx2_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbTrfc1_0.Validating, TbTrfc1_1.Validating, TbTrfc1_2.Validating, _
                                                                                                            TbTrfc2_0.Validating, TbTrfc2_1.Validating, TbTrfc2_2.Validating, _
                                                                                                            TbTrfc4_0.Validating, TbTrfc4_1.Validating, TbTrfc4_2.Validating, _
                                                                                                            TbTfaw0.Validating, TbTfaw1.Validating, TbTfaw2.Validating, TbTwr0.Validating

        Dim wTb As TextBox = CType(sender, TextBox)
        Dim wOffset1 As Integer = 0
        Dim wOffset2 As Integer = 0
        Dim wBfVal As String = Nothing
        Dim wClockNo As Integer = 0
        Dim wAr(1) As String
        Dim wctr As String = Microsoft.VisualBasic.Right(wTb.Name, 1)

        Select Case wctr
            Case "0"
                wClockNo = 0
            Case "1"
                wClockNo = 1
            Case "2"
                wClockNo = 2
        End Select

        Select Case True
            Case wTb Is TbTrfc1_0
                wOffset1 = 30
                wOffset2 = 31
                wBfVal = bfValTrfc1_0
            Case wTb Is TbTrfc1_1
                wOffset1 = 407
                wOffset2 = 408
                wBfVal = bfValTrfc1_1
            Case wTb Is TbTrfc1_2
                wOffset1 = 454
                wOffset2 = 455
                wBfVal = bfValTrfc1_2
            Case wTb Is TbTrfc2_0
                wOffset1 = 32
                wOffset2 = 33
                wBfVal = bfValTrfc2_0
            Case wTb Is TbTrfc2_1
                wOffset1 = 409
                wOffset2 = 410
                wBfVal = bfValTrfc2_1
            Case wTb Is TbTrfc2_2
                wOffset1 = 456
                wOffset2 = 457
                wBfVal = bfValTrfc2_2
            Case wTb Is TbTrfc4_0
                wOffset1 = 34
                wOffset2 = 35
                wBfVal = bfValTrfc4_0
            Case wTb Is TbTrfc4_1
                wOffset1 = 411
                wOffset2 = 412
                wBfVal = bfValTrfc4_1
            Case wTb Is TbTrfc4_2
                wOffset1 = 458
                wOffset2 = 459
                wBfVal = bfValTrfc4_2
            Case wTb Is TbTfaw0
                wOffset1 = 37
                wOffset2 = 36
                wBfVal = bfValTfaw0
            Case wTb Is TbTfaw1
                wOffset1 = 414
                wOffset2 = 413
                wBfVal = bfValTfaw1
            Case wTb Is TbTfaw2
                wOffset1 = 461
                wOffset2 = 460
                wBfVal = bfValTfaw2
            Case wTb Is TbTwr0
                wOffset1 = 42
                wOffset2 = 41
                wBfVal = bfValTwr0
        End Select

        ' The empty-box restore works as in the other Validating handlers.
        If wTb.Text = Nothing Or wTb.Text = "" Then
            wTb.Text = wBfVal
            Exit Sub
        End If

        wAr = LibCalc.Txx2Str2Hex(wTb.Text, wClockNo)

        ' The result is stored crosswise: element 0 goes to wOffset2 and element 1 to wOffset1.
        ' For TbTrfc1_0 that puts element 0 in byte 31 and element 1 in byte 30. For TbTfaw0 it
        ' puts element 0 in byte 36 and element 1 in byte 37.
        MainForm.HexSpdTmp(wOffset2) = wAr(0)
        MainForm.HexSpdTmp(wOffset1) = wAr(1)

        MainForm.UpdateSpd(False)

    End Sub

End Class
