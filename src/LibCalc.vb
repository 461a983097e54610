' Converts memory timing values between user-facing text (a data rate, or a count of clock cycles)
' and the hex byte strings held in MainForm.HexSpdBuffer, in both directions. Each cycle-based
' conversion first reads the profile's clock period through GetTckNs, so the clock bytes must
' already be in the buffer before any timing is converted. A time is stored as a count of 0.125 ns
' units plus a signed one-byte correction in 0.001 ns units; TxxNs2Hex builds that pair and
' TxxHex2Ns reads it back. Fixed lookup tables override the arithmetic for certain clock and cycle
' pairs, in both directions. Some timings share a byte with another field, so the writers read
' that byte first and keep the other field's nibble.
Option Explicit On
''' <summary>
''' All conversions are instance methods; the only state is the LibConvert helper, and every buffer
''' value is read from MainForm.HexSpdBuffer on each call.
''' </summary>
Public Class LibCalc
    ''' <summary>
    ''' Profile numbers: the main profile (bytes 18/125) and XMP profiles 1 (396/431) and 2
    ''' (443/478), as GetTckNs reads them.
    ''' </summary>
    Public Const PLAIN As Integer = 0
    Public Const XMP_PRO1 As Integer = 1
    Public Const XMP_PRO2 As Integer = 2
    ''' <summary>
    ''' Helper used for the hex/integer conversions (Hex2Int, Int2Hex) throughout the class.
    ''' </summary>
    Private LibConvert As LibConvert
    Public Sub New()
        LibConvert = New LibConvert
    End Sub

    ''' <summary>
    ''' Returns the clock-period byte and its offset byte for a data-rate string, or "00","00" when
    ''' the string is empty.
    ''' </summary>
    Public Function FreqStr2Hex(ByVal freqStr As String) As String()
        Dim ret(1) As String

        If freqStr = Nothing Or freqStr = "" Then

            ret(0) = "00"
            ret(1) = "00"
            Return ret

        End If

        ' "2133" gets a fixed pair from FreqStrFilter, because the arithmetic path floors 2133 to
        ' 0.937 ns and produces a different offset byte.
        ret = FreqStrFilter(freqStr)
        If ret(0) <> "" Then
            Return ret
        End If

        Dim tCKAVGminNs As Decimal

        tCKAVGminNs = FreqStr2Ns(freqStr)
        ret = TxxNs2Hex(tCKAVGminNs)

        Return ret
    End Function


    ''' <summary>
    ''' MTB is the coarse step and FTB the fine step of every stored time, in ns; a stored time
    ''' equals units times MTB plus the signed offset times FTB.
    ''' </summary>
    Private Const MTB As Decimal = 0.125D
    Private Const FTB As Decimal = 0.001D

    ''' <summary>
    ''' Halves the data rate to get the clock in MHz and inverts it. The result is then truncated to
    ''' whole picoseconds, for example "3200" gives 1/1600 = 0.000625, /0.001 = 0.625, so 0.625 ns.
    ''' A non-numeric string throws from Integer.Parse, and "0" overflows in CDec.
    ''' </summary>
    Public Function FreqStr2Ns(ByVal freqStr As String) As Decimal
        Return Math.Floor(CDec(1 / (Integer.Parse(freqStr) / 2) / FTB) * 1000) / 1000
    End Function

    ''' <summary>
    ''' Reverse of FreqStr2Hex; returns "" when the period byte is zero or when the derived rate
    ''' falls outside 100 to 9999.
    ''' </summary>
    Public Function Hex2FreqStr(ByVal tCKAVGminHex As String, ByVal offsetHex As String) As String


        If LibConvert.Hex2Int(tCKAVGminHex) < 1 Then
            Return ""
        End If

        Dim tCKAVGminNs As Decimal

        tCKAVGminNs = TxxHex2Ns(tCKAVGminHex, offsetHex)

        Dim ret As String
        ret = FreqNs2Int(tCKAVGminNs)
        If ret < 100 Or ret > 9999 Then
            Return ""
        End If


        Return ret.ToString
    End Function

    ''' <summary>
    ''' Inverts the period and doubles it to get the data rate, floored. The floor can land one or
    ''' more below or above the nominal value, so the result goes through FreqIntFilter. For
    ''' example, 0.937 ns gives 2134.47, floored to 2134, which the filter maps to 2133.
    ''' </summary>
    Public Function FreqNs2Int(ByVal tCKAVGminNs As Decimal) As Integer
        Dim ret As Integer
        ret = Math.Floor(1 / tCKAVGminNs / 0.001 * 2).ToString

        Return FreqIntFilter(ret)
    End Function

    ''' <summary>
    ''' Maps rates produced by the rounding in FreqNs2Int onto the labels the rest of the code
    ''' expects. Any value not listed passes through unchanged.
    ''' </summary>
    Public Function FreqIntFilter(ByVal freqInt As Integer) As Integer
        Select Case freqInt
            Case 2134
                Return 2133
            Case 2132
                Return 2133
            Case 1867
                Return 1866
            Case 1901
                Return 1900
            Case 2267
                Return 2266
            Case 2301
                Return 2300
            Case 2534
                Return 2533
            Case 2702
                Return 2700
            Case 2801
                Return 2800
            Case 2902
                Return 2900
            Case 2936
                Return 2933
            Case 3003
                Return 3000
            Case 3067
                Return 3066
            Case 3603
                Return 3600
            Case 3738
                Return 3733
            Case 3868
                Return 3866
            Case 4140
                Return 4133
            Case Else
                Return freqInt
        End Select
    End Function

    ''' <summary>
    ''' ret(0) = "" means no match, and callers then fall through to the computed path. Only the
    ''' exact string "2133" matches.
    ''' </summary>
    Public Function FreqStrFilter(ByVal freqStr As String) As String()

        Dim ret(1) As String
        ret(0) = ""

        If freqStr = "2133" Then
            ret(0) = "08"
            ret(1) = "C2"
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Converts a cycle count into a time by multiplying it by the profile's clock period, rounding
    ''' to hundredths of a ns. For example, 22 cycles at 0.833 ns gives 18.326, rounded to 18.33 ns.
    ''' TxxNs2Hex then turns that into 147 units and offset byte 211.
    ''' </summary>
    Public Function TxxStr2Hex(ByVal txxStr As String, ByVal profileNo As Integer, Optional ByVal from As String = "") As String()
        Dim ret(1) As String

        If txxStr = Nothing Or txxStr = "" Then

            ret(0) = "00"
            ret(1) = "00"
            Return ret

        End If

        Dim tckAvgMinNs As Decimal
        tckAvgMinNs = GetTckNs(profileNo)

        ' The table lookup runs first so its fixed bytes win over the computed ones for the listed
        ' clock and cycle pairs.
        ret = TxxStrFilter(tckAvgMinNs, txxStr, from)
        If ret(0) <> "" Then
            Return ret
        End If


        Dim txxNs As Decimal

        txxNs = Math.Round(CDbl(txxStr) * tckAvgMinNs * 100) / 100

        ' tRC passes twoLength False because its unit count can exceed one byte; TrcStr2Hex pads
        ' and splits the result into a nibble and a byte.
        If from = "tRC" Then
            ret = TxxNs2Hex(txxNs, False)
        Else
            ret = TxxNs2Hex(txxNs, True)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Rounds time divided by clock to the nearest cycle. For example, 147 units with offset 211 is
    ''' 18.33 ns, and 18.33/0.833 = 22.004 gives "22". A zero clock period returns "0" instead of
    ''' dividing.
    ''' </summary>
    Public Function Hex2TxxStr(ByVal txxHex As String, ByVal offsetHex As String, ByVal profileNo As Integer, Optional ByVal from As String = "") As String
        Dim tckAvgMinNs As Decimal
        tckAvgMinNs = GetTckNs(profileNo)


        If tckAvgMinNs = 0 Then
            Return "0"
        End If

        Dim ret As String

        If from = "tRC" Then
            ret = TrcHexFilter(tckAvgMinNs, txxHex, offsetHex)
        Else
            ret = TxxHexFilter(tckAvgMinNs, txxHex, offsetHex, from)
        End If


        If ret <> "" Then
            Return ret
        End If

        Dim txxNs As Decimal = TxxHex2Ns(txxHex, offsetHex)

        ret = Math.Round(txxNs / tckAvgMinNs).ToString

        Return ret

    End Function

    ''' <summary>
    ''' Comparisons are exact Decimal equality, so they only match clock periods such as 0.833 that
    ''' come straight out of TxxHex2Ns. Each match returns a fixed byte with offset "00"; a "from"
    ''' value outside tAA, tRCD and tRP never matches.
    ''' </summary>
    Public Function TxxStrFilter(ByVal tckAvgMinNs As Decimal, ByVal txxStr As String, ByVal from As String) As String()
        Dim ret(1) As String
        ret(0) = ""

        'JEDEC 3200 filter
        Select Case from
            Case "tAA", "tRCD", "tRP"
                If tckAvgMinNs = 0.75 And txxStr = "19" Then
                    ret(0) = "6E"
                    ret(1) = "00"
                ElseIf tckAvgMinNs = 0.833 And txxStr = "17" Then
                    ret(0) = "6E"
                    ret(1) = "00"
                ElseIf (tckAvgMinNs = 0.937 Or tckAvgMinNs = 0.938) And txxStr = "15" Then
                    ret(0) = "6C"
                    ret(1) = "00"
                ElseIf tckAvgMinNs = 1.071 And txxStr = "13" Then
                    ret(0) = "6C"
                    ret(1) = "00"
                ElseIf tckAvgMinNs = 1.25 And txxStr = "11" Then
                    ret(0) = "6C"
                    ret(1) = "00"
                End If

        End Select

        Return ret
    End Function

    ''' <summary>
    ''' Inverse of TxxStrFilter. It matches only when the offset is exactly "00", and returns "" so
    ''' that Hex2TxxStr computes the value when nothing matches.
    ''' </summary>
    Public Function TxxHexFilter(ByVal tckAvgMinNs As Decimal, ByVal txxHex As String, ByVal offsetHex As String, ByVal from As String) As String

        'JEDEC 3200 filter
        Select Case from
            Case "tAA", "tRCD", "tRP"

                If tckAvgMinNs = 0.75 And txxHex.ToUpper = "6E" And offsetHex = "00" Then
                    Return "19"
                ElseIf tckAvgMinNs = 0.833 And txxHex.ToUpper = "6E" And offsetHex = "00" Then
                    Return "17"
                ElseIf (tckAvgMinNs = 0.937 Or tckAvgMinNs = 0.938) And txxHex.ToUpper = "6C" And offsetHex = "00" Then
                    Return "15"
                ElseIf tckAvgMinNs = 1.071 And txxHex.ToUpper = "6C" And offsetHex = "00" Then
                    Return "13"
                ElseIf tckAvgMinNs = 1.25 And txxHex.ToUpper = "6C" And offsetHex = "00" Then
                    Return "11"
                End If
        End Select

        Return ""
    End Function

    ''' <summary>
    ''' Returns the shared nibble byte and the low byte for a tRAS cycle count. The left hex digit
    ''' of the shared byte is kept from the buffer, and tRAS occupies the right digit. An unknown
    ''' profile number leaves the shared byte as "00".
    ''' </summary>
    Public Function TrasStr2Hex(ByVal trasStr As String, ByVal profileNo As Integer) As String()
        Dim ret(1) As String

        Dim spdTrasUpperNibbleHex As String = "00"
        Select Case profileNo
            Case PLAIN
                spdTrasUpperNibbleHex = MainForm.HexSpdBuffer(27)
            Case XMP_PRO1
                spdTrasUpperNibbleHex = MainForm.HexSpdBuffer(404)
            Case XMP_PRO2
                spdTrasUpperNibbleHex = MainForm.HexSpdBuffer(451)
        End Select
        Dim trasUpperNibble As String = Left(spdTrasUpperNibbleHex, 1)

        If trasStr = Nothing Or trasStr = "" Then

            ret(0) = trasUpperNibble & "0"
            ret(1) = "00"
            Return ret

        End If

        Dim trasNs As Decimal
        Dim tCKAVGminNs As Decimal
        tCKAVGminNs = GetTckNs(profileNo)
        ' tRAS has no fine offset, so the time is floored to whole ns before dividing by MTB. For
        ' example, 39 cycles at 0.833 ns is 32.487, floored to 32 ns, giving 256 units, hex "100",
        ' nibble "1", low byte "00".
        trasNs = Int32.Parse(trasStr) * tCKAVGminNs
        Dim trasWholeNs As Int32 = Math.Floor(trasNs)

        Dim mtbHex As String = Convert.ToString(Convert.ToInt32(trasWholeNs / MTB), 16).ToUpper()

        ' Padding to three digits guarantees that Left/Right split out exactly one nibble and one
        ' byte.
        Do While mtbHex.Length < 3
            mtbHex = "0" & mtbHex
        Loop

        Dim trasUpperNibbleHex = Left(mtbHex, 1)
        Dim trasLsbHex As String = Right(mtbHex, 2)

        ret(0) = trasUpperNibble & trasUpperNibbleHex
        ret(1) = trasLsbHex

        Return ret
    End Function

    ''' <summary>
    ''' Rebuilds the 12-bit unit count from the right digit of the shared byte and the low byte. The
    ''' count is converted to ns and the cycle count is rounded up, for example 256 units is 32 ns,
    ''' and 32/0.833 = 38.4 gives "39".
    ''' </summary>
    Public Function Hex2TrasStr(ByVal upperNibblesHex As String, ByVal trasLsbHex As String, ByVal profileno As Integer) As String
        Dim tCKAVGminNs As Decimal
        tCKAVGminNs = GetTckNs(profileno)

        Dim trasHex As String = Right(upperNibblesHex, 1) & trasLsbHex

        Dim trasMtb As Integer

        trasMtb = LibConvert.Hex2Int(trasHex)

        Dim tRASminNs As Integer

        ' Assigning to an Integer rounds the time to whole ns, matching the floor used when
        ' writing.
        tRASminNs = trasMtb * MTB

        If tCKAVGminNs = 0 Then
            Return "0"
        End If

        Dim tRAS As String = Math.Ceiling(tRASminNs / tCKAVGminNs).ToString

        Return tRAS
    End Function

    ''' <summary>
    ''' Returns three strings: the shared byte, the low byte and the fine offset byte. Unlike tRAS,
    ''' tRC takes the left digit of the shared byte, and the right digit read here is the tRAS
    ''' nibble that must be preserved.
    ''' </summary>
    Public Function TrcStr2Hex(ByVal trcStr As String, ByVal profileNo As Integer) As String()
        Dim ret(2) As String

        Dim spdTrasUpperNibbleHex As String = "00"
        Select Case profileNo
            Case PLAIN
                spdTrasUpperNibbleHex = MainForm.HexSpdBuffer(27)
            Case XMP_PRO1
                spdTrasUpperNibbleHex = MainForm.HexSpdBuffer(404)
            Case XMP_PRO2
                spdTrasUpperNibbleHex = MainForm.HexSpdBuffer(451)
        End Select
        Dim trasUpperNibble As String = Right(spdTrasUpperNibbleHex, 1)

        If trcStr = Nothing Or trcStr = "" Then

            ret(0) = "0" & trasUpperNibble
            ret(1) = "00"
            ret(2) = "00"
            Return ret

        End If

        Dim tCKAVGminNs As Decimal
        tCKAVGminNs = GetTckNs(profileNo)

        ret = TrcStrFilter(tCKAVGminNs, trcStr, trasUpperNibble)

        If ret(0) <> "" Then
            Return ret
        End If

        Dim trcHex1B(1) As String
        ' The offset comes from the same MTB/FTB split as other timings. For example, 50 cycles at
        ' 0.625 ns is 31.25 ns, giving 250 units, hex FA padded to 0FA, nibble "0", low byte "FA"
        ' and offset "00".
        trcHex1B = TxxStr2Hex(trcStr, profileNo, "tRC")

        Dim trcNs As String = trcHex1B(0)

        Do While trcNs.Length < 3
            trcNs = "0" & trcNs
        Loop

        Dim trcOffsetHex As String = trcHex1B(1)

        Dim trcUpperNibbleHex = Left(trcNs, 1)
        Dim trcLsbHex As String = Right(trcNs, 2)

        Dim trcHex As String = trcUpperNibbleHex & trasUpperNibble

        ret(0) = trcHex
        ret(1) = trcLsbHex
        ret(2) = trcOffsetHex

        Return ret
    End Function

    ''' <summary>
    ''' Takes the left digit of the shared byte as the top of the 12-bit count, so the tRAS nibble
    ''' in the right digit is ignored.
    ''' </summary>
    Public Function Hex2TrcStr(ByVal upperNibblesHex As String, ByVal trcLsbHex As String, ByVal offsetHex As String, ByVal profileNo As Integer) As String
        Dim txxHex As String = Left(upperNibblesHex, 1) & trcLsbHex
        Dim ret As String = Hex2TxxStr(txxHex, offsetHex, profileNo, "tRC")

        Return ret

    End Function

    ''' <summary>
    ''' Fixed results for the listed clock and tRC pairs. The preserved tRAS nibble is appended
    ''' after the tRC nibble so the shared byte keeps it.
    ''' </summary>
    Public Function TrcStrFilter(ByVal tckAvgMinNs As Decimal, ByVal trcStr As String, ByVal tRasUpperNibble As String) As String()
        Dim ret(2) As String
        ret(0) = ""

        If tckAvgMinNs = 0.75 And trcStr = "61" Then
            ret(0) = "1" & tRasUpperNibble
            ret(1) = "6E"
            ret(2) = "00"
        ElseIf tckAvgMinNs = 0.833 And trcStr = "56" Then
            ret(0) = "1" & tRasUpperNibble
            ret(1) = "6E"
            ret(2) = "00"
        ElseIf (tckAvgMinNs = 0.937 Or tckAvgMinNs = 0.938) And trcStr = "51" Then
            ret(0) = "1" & tRasUpperNibble
            ret(1) = "74"
            ret(2) = "00"
        ElseIf tckAvgMinNs = 1.071 And trcStr = "45" Then
            ret(0) = "1" & tRasUpperNibble
            ret(1) = "7C"
            ret(2) = "00"
        ElseIf tckAvgMinNs = 1.25 And trcStr = "39" Then
            ret(0) = "1" & tRasUpperNibble
            ret(1) = "84"
            ret(2) = "00"
        End If

        Return ret
    End Function
    ''' <summary>
    ''' Inverse of TrcStrFilter. It expects the three-digit count that Hex2TrcStr assembles, and it
    ''' returns "" on no match.
    ''' </summary>
    Public Function TrcHexFilter(ByVal tckAvgMinNs As Decimal, ByVal trcHex As String, ByVal offsetHex As String) As String

        'JEDEC 3200 filter

        If tckAvgMinNs = 0.75 And trcHex.ToUpper = "16E" And offsetHex.ToUpper = "00" Then
            Return "61"
        ElseIf tckAvgMinNs = 0.833 And trcHex.ToUpper = "16E" And offsetHex.ToUpper = "00" Then
            Return "56"
        ElseIf (tckAvgMinNs = 0.937 Or tckAvgMinNs = 0.938) And trcHex.ToUpper = "174" And offsetHex.ToUpper = "00" Then
            Return "51"
        ElseIf tckAvgMinNs = 1.071 And trcHex.ToUpper = "17C" And offsetHex.ToUpper = "00" Then
            Return "45"
        ElseIf tckAvgMinNs = 1.25 And trcHex.ToUpper = "184" And offsetHex.ToUpper = "00" Then
            Return "39"
        End If

        Return ""
    End Function


    ''' <summary>
    ''' Handles timings stored as a two-byte unit count with no fine offset. The time is floored to
    ''' whole ns first, for example 280 cycles at 1.25 ns is 350 ns, giving 2800 units, padded to
    ''' "0AF0". ret(0) gets the first two digits and ret(1) the last two.
    ''' </summary>
    Public Function Txx2Str2Hex(ByVal txx2Str As String, ByVal profileNo As Integer) As String()
        Dim ret(1) As String

        If txx2Str = Nothing Or txx2Str = "" Then

            ret(0) = "00"
            ret(1) = "00"
            Return ret

        End If

        Dim tckAvgMinNs As Decimal
        tckAvgMinNs = GetTckNs(profileNo)

        Dim txx2Ns As Integer

        txx2Ns = Math.Floor(Integer.Parse(txx2Str) * tckAvgMinNs)

        Dim txx2Mtb As Integer
        txx2Mtb = txx2Ns / MTB

        Dim txx2Hex As String
        txx2Hex = LibConvert.Int2Hex(txx2Mtb, False)

        Do While txx2Hex.Length < 4
            txx2Hex = "0" & txx2Hex

        Loop

        Dim txx2LsbHex As String
        txx2LsbHex = Left(txx2Hex, 2)
        Dim txx2MsbHex As String
        txx2MsbHex = Right(txx2Hex, 2)

        ret(0) = txx2LsbHex
        ret(1) = txx2MsbHex

        Return ret
    End Function

    ''' <summary>
    ''' Concatenates msbHex before lsbHex. For example, "0A","F0" gives 2800 units, which is 350 ns,
    ''' and 350/1.25 rounds up to "280". A zero clock period yields "0".
    ''' </summary>
    Public Function Hex2Txx2Str(ByVal msbHex As String, ByVal lsbHex As String, ByVal profileNo As Integer) As String
        Dim tckAvgMinNs As Decimal
        tckAvgMinNs = GetTckNs(profileNo)

        Dim txx2Hex As String
        txx2Hex = msbHex & lsbHex

        Dim txx2MTB As Integer

        txx2MTB = LibConvert.Hex2Int(txx2Hex)
        Dim ret As String

        Dim txx2Ns As Integer

        txx2Ns = txx2MTB * MTB

        Dim txx2Decimal As Decimal

        If tckAvgMinNs = 0 Then
            txx2Decimal = 0
        Else
            txx2Decimal = txx2Ns / tckAvgMinNs
        End If


        ret = Math.Ceiling(txx2Decimal).ToString


        Return ret
    End Function
    ''' <summary>
    ''' tWTR and its WTRS variant share buffer byte 43 and always use the main profile's clock.
    ''' Empty input returns that byte unchanged with a zero low byte.
    ''' </summary>
    Public Function TwtrStr2Hex(ByVal twtrStr As String, ByVal isWtrs As Boolean) As String()
        Dim ret(1) As String

        Dim tckAvgMinNs As Decimal
        tckAvgMinNs = GetTckNs(PLAIN)

        Dim spdTwtrWtrsHex As String
        spdTwtrWtrsHex = MainForm.HexSpdBuffer(43)
        Dim spdTwtrUpperNibble As String
        spdTwtrUpperNibble = Right(spdTwtrWtrsHex, 1)
        Dim spdWtrsUpperNibble As String
        spdWtrsUpperNibble = Left(spdTwtrWtrsHex, 1)

        If twtrStr = Nothing Or twtrStr = "" Then

            ret(0) = spdTwtrWtrsHex
            ret(1) = "00"
            Return ret

        End If

        If isWtrs Then
            ret = TwtrStrFilter(tckAvgMinNs, twtrStr, True, spdWtrsUpperNibble)
        Else
            ret = TwtrStrFilter(tckAvgMinNs, twtrStr, False, spdTwtrUpperNibble)
        End If

        If ret(0) <> "" Then
            Return ret
        End If

        Dim twtrNs As Decimal
        twtrNs = Integer.Parse(twtrStr) * tckAvgMinNs

        Dim twtrMTBHex As String
        ' Units are rounded up, not split into MTB plus offset, because this timing has no fine
        ' byte. For example, 3 cycles at 0.625 ns is 1.875 ns, giving 15 units, padded to "00F".
        twtrMTBHex = Convert.ToString(Convert.ToInt32(Math.Ceiling(twtrNs / MTB)), 16).ToUpper()

        Do While twtrMTBHex.Length < 3
            twtrMTBHex = "0" & twtrMTBHex

        Loop

        Dim twtrUpperNibbleHex As String

        ' With isWtrs the byte's left digit is kept and the new nibble goes on the right;
        ' otherwise the new nibble goes on the left and the right digit is kept.
        If isWtrs Then
            twtrUpperNibbleHex = spdWtrsUpperNibble & Left(twtrMTBHex, 1)
        Else
            twtrUpperNibbleHex = Left(twtrMTBHex, 1) & spdTwtrUpperNibble
        End If

        Dim twtrLsbHex As String
        twtrLsbHex = Right(twtrMTBHex, 2)

        ret(0) = twtrUpperNibbleHex
        ret(1) = twtrLsbHex


        Return ret
    End Function

    ''' <summary>
    ''' Picks the byte's right digit when isWtrs and its left digit otherwise, matching the
    ''' positions TwtrStr2Hex writes.
    ''' </summary>
    Public Function Hex2TwtrStr(ByVal msbHex As String, ByVal lsbHex As String, ByVal isWtrs As Boolean) As String
        Dim tckAvgMinNs As Decimal
        tckAvgMinNs = GetTckNs(PLAIN)

        Dim twtrUpperNibbleHex As String = Right(msbHex, 1)
        Dim wtrsUpperNibbleHex As String = Left(msbHex, 1)

        Dim twtrHex As String
        If isWtrs Then
            twtrHex = twtrUpperNibbleHex & lsbHex
        Else
            twtrHex = wtrsUpperNibbleHex & lsbHex

        End If

        Dim twtrMTB As Integer

        twtrMTB = LibConvert.Hex2Int(twtrHex)

        Dim twtrNs As Decimal

        twtrNs = twtrMTB * MTB

        Dim ret As String
        If tckAvgMinNs = 0 Then
            ret = "0"
        Else
            ' Truncating to hundredths before rounding up absorbs tiny excess from clock rounding.
            ' For example, 20 units is 2.5 ns, and 2.5/0.833 = 3.0012 becomes 3.00 and then "3"; a
            ' direct ceiling would give "4".
            ret = Math.Ceiling(Math.Floor(twtrNs / tckAvgMinNs * 100) / 100).ToString
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Fixed low byte "14" for the listed clock and cycle pairs. The other digit of the shared byte
    ''' is set to "0" on the side given by isWtrs.
    ''' </summary>
    Public Function TwtrStrFilter(ByVal tckAvgMinNs As Decimal, ByVal twtrStr As String, ByVal isWtrs As Boolean, ByVal upperNibble As String) As String()

        Dim ret(1) As String
        ret(0) = ""


        If tckAvgMinNs = 0.75 And twtrStr = "4" Then
            If isWtrs Then
                ret(0) = upperNibble & "0"
            Else
                ret(0) = "0" & upperNibble
            End If
            ret(1) = "14"
        ElseIf tckAvgMinNs = 0.833 And twtrStr = "3" Then
            If isWtrs Then
                ret(0) = upperNibble & "0"
            Else
                ret(0) = "0" & upperNibble
            End If
            ret(1) = "14"
        ElseIf (tckAvgMinNs = 0.937 Or tckAvgMinNs = 0.938) And twtrStr = "3" Then
            If isWtrs Then
                ret(0) = upperNibble & "0"
            Else
                ret(0) = "0" & upperNibble
            End If
            ret(1) = "14"
        ElseIf tckAvgMinNs = 1.071 And twtrStr = "3" Then
            If isWtrs Then
                ret(0) = upperNibble & "0"
            Else
                ret(0) = "0" & upperNibble
            End If
            ret(1) = "14"
        ElseIf tckAvgMinNs = 1.25 And twtrStr = "2" Then
            If isWtrs Then
                ret(0) = upperNibble & "0"
            Else
                ret(0) = "0" & upperNibble
            End If
            ret(1) = "14"
        End If

        Return ret
    End Function


    ''' <summary>
    ''' Splits a time into whole MTB units, rounded up, and a negative fine correction stored as an
    ''' unsigned byte. For example, 0.833 ns is 6.664 units, so 7 units with complement 0.336,
    ''' giving -42 FTB, which is stored as 214. An exact multiple of MTB, such as 0.625 (5 units),
    ''' gets offset 0.
    ''' </summary>
    Public Function TxxNs2Hex(ByVal nsVal As Decimal, Optional ByVal twoLength As Boolean = True) As String()
        Dim nsValMTB As Decimal
        Dim remain As Decimal
        Dim complement As Decimal
        Dim nsIntValHex As String
        Dim nsValNsOffsetHex As String
        Dim nsIntVal As Integer


        nsValMTB = nsVal / MTB
        remain = (nsValMTB Mod 1)
        complement = 1 - remain


        If remain = 0 Then
            nsIntVal = nsValMTB
        Else
            nsIntVal = Math.Ceiling(nsValMTB)
        End If

        nsIntValHex = LibConvert.Int2Hex(nsIntVal, twoLength)

        Dim calculatedOffset As Integer

        If remain = 0 Then
            calculatedOffset = 0
        Else
            ' complement * MTB is the overshoot in ns that the ceiling added, and dividing by FTB
            ' expresses it in 0.001 ns steps.
            calculatedOffset = -CInt(complement * MTB / FTB)
        End If

        Dim calculatedOffset256 As Integer

        If calculatedOffset = 0 Then
            calculatedOffset256 = 0
        Else
            If calculatedOffset > 0 Then
                calculatedOffset256 = calculatedOffset
            Else
                ' Adding 256 turns the negative correction into its two's-complement byte, so that
                ' TxxHex2Ns can sign it back.
                calculatedOffset256 = calculatedOffset + 256
            End If
        End If

        nsValNsOffsetHex = LibConvert.Int2Hex(calculatedOffset256, True)


        Return {nsIntValHex, nsValNsOffsetHex}
    End Function

    ''' <summary>
    ''' Reads the offset as a signed byte: 0 to 127 stay positive and 128 to 255 become negative.
    ''' For example, 7 units with offset 214 gives 214-256 = -42, so 0.875 - 0.042 = 0.833 ns.
    ''' </summary>
    Public Function TxxHex2Ns(ByVal mtbUnitHex As String, ByVal offsetHex As String) As Decimal

        Dim txxMTB As Integer
        Dim txxOffset As Integer

        txxMTB = LibConvert.Hex2Int(mtbUnitHex)
        txxOffset = LibConvert.Hex2Int(offsetHex)

        Dim calculatedOffset As Integer

        If txxOffset = 0 Then
            calculatedOffset = 0
        Else
            If txxOffset - 256 < -128 Then
                calculatedOffset = txxOffset
            Else
                calculatedOffset = txxOffset - 256
            End If
        End If

        Return txxMTB * MTB + calculatedOffset * FTB
    End Function

    ''' <summary>
    ''' Reads the clock-period unit and offset bytes for the given profile from the shared buffer.
    ''' An unrecognised profile number falls back to the main profile's bytes 18 and 125.
    ''' </summary>
    Public Function GetTckNs(ByVal profileNo As Integer) As Decimal
        Dim tCKAVGMinMtbUnitIndex As Integer = 18
        Dim tCKAVGminOffsetIndex As Integer = 125
        Select Case profileNo
            Case PLAIN
                tCKAVGMinMtbUnitIndex = 18
                tCKAVGminOffsetIndex = 125
            Case XMP_PRO1
                tCKAVGMinMtbUnitIndex = 396
                tCKAVGminOffsetIndex = 431
            Case XMP_PRO2
                tCKAVGMinMtbUnitIndex = 443
                tCKAVGminOffsetIndex = 478
        End Select

        Dim tckAvgMinHex As String = MainForm.HexSpdBuffer(tCKAVGMinMtbUnitIndex)
        Dim tckAvgMinOffsetHex As String = MainForm.HexSpdBuffer(tCKAVGminOffsetIndex)

        Return TxxHex2Ns(tckAvgMinHex, tckAvgMinOffsetHex)

    End Function

End Class
