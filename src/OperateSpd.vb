''' <summary>
''' Moves 512 bytes of SPD data between a USB bit-bang adapter, form-level arrays on MainForm and
''' CSV or BIN files, and also reads, sets and clears per-block write protection. Device work always
''' follows the same order: FT232R_Open, usually through IsDeviceSpdReady, which also probes the
''' bus, then I2C commands built as symbol strings, then I2C_SPD_Off and FT232R_Close. Each I2C
''' command is a string of symbols such as "S", "0", "1", "A" and "E". I2C_Waveform expands it into
''' hex digits, I2C_Write sends them as port bytes, and callers read the sampled bytes back and test
''' fixed positions. Chip bytes are held in MainForm.BytSPD(row, page), and buffer text in the flat
''' HexSpdBuffer and HexSpdTmp arrays, where index = page * 256 + row.
''' </summary>
Public Class OperateSpd

    Private Messages As New Messages
    Private LibConvert As New LibConvert

    ''' <summary>
    ''' Several codes share a value: 40 is SPD_NOT_MATCH, VERIFY_NG and VERIFY_OK; 30 is SWP_DONE
    ''' and SWP_FAIL; 31 is CWP_DONE and CWP_FAIL. Device codes also overlap progress codes, so 2 is
    ''' both DEVICE_NOT_FOUND and WRITING. Only the ERR or INFO level passed to Messages.SetMessage
    ''' separates these outcomes.
    ''' </summary>
    Private Const DLL_NOT_ACTIVE = 99
    Private Const FT_INVALID_HANDLE = 1
    Private Const DEVICE_NOT_FOUND As Int32 = 2
    Private Const DEVICE_NOT_OPENED As Int32 = 3
    Private Const FT_IO_ERROR As Int32 = 4
    Private Const FT_OTHER_ERROR As Int32 = 5
    Private Const DONE_READING_WITH_ERROR As Int32 = 6
    Private Const DONE_WRITING_WITH_ERROR As Int32 = 7
    Private Const DEVICE_NOT_READY As Int32 = 19
    Private Const SPD_NOT_FOUND As Int32 = 20
    Private Const SPD_NOT_MATCH As Int32 = 40
    Private Const VERIFY_NG As Int32 = 40
    Private Const INVALID_SPD_LENGTH = 41
    Private Const INVALID_BUFFER_LENGTH = 42
    Private Const DEVICE_READY As Int32 = 0
    Private Const SPD_READY As Int32 = 1
    Private Const WRITING As Int32 = 2
    Private Const DONE_WRITING As Int32 = 3
    Private Const READING As Int32 = 4
    Private Const DONE_READING As Int32 = 5
    Private Const BUFFER_NOT_READY As Int32 = 6
    Private Const READ_BUFFERE_DONE As Int32 = 7
    Private Const VERIFY_OK As Int32 = 40
    ''' <summary>
    ''' These Boolean results are what the public read, write, verify and protect operations return.
    ''' </summary>
    Private Const SPD_OK = True
    Private Const SPD_NG = False
    Private Const ERR As Int32 = 1
    Private Const INFO As Int32 = 0
    ''' <summary>
    ''' These name the Boolean arguments passed to IsEmpty, ReadMemory and GetBinHexVal so that call
    ''' sites read clearly.
    ''' </summary>
    Private Const FOR_BUFFER_STATUS = True
    Private Const RPS_UNKNOWN As Int32 = 39
    Private Const RPS_SOME_ENABLED As Int32 = 36
    Private Const RPS_FULL_ENABLED As Int32 = 37
    Private Const RPS_DISABLED As Int32 = 38
    Private Const SWP_DONE As Int32 = 30
    Private Const SWP_FAIL As Int32 = 30
    Private Const CWP_DONE As Int32 = 31
    Private Const CWP_FAIL As Int32 = 31
    Private Const MODE_HEX As Int32 = 0
    Private Const MODE_BIN As Int32 = 1
    Private Const BYT_SPD = False
    Private Const BYT_BUFFER = True
    Private Const READ_FOR_VERIFY = True

    ''' <summary>
    ''' I2C_Write reads this as 0 or 1 to choose the port offset. Only the protect commands set it
    ''' to 1, and they reset it to 0 straight after their single write.
    ''' </summary>
    Private IntVHV As Int32 = 0

    ''' <summary>
    ''' Reads both SPD pages into BytSPD. In normal mode it then publishes them to HexSpdTmp and
    ''' clears BytSPD. In verify mode it returns with BytSPD still filled, for VerifySpdArray to
    ''' use.
    ''' </summary>
    Public Function ReadMemory(Optional ReadForVerify As Boolean = False) As Boolean

        Dim ReadSpdResult As Boolean = True

        ' On success IsDeviceSpdReady leaves the device open, because withoutFtClose defaults to
        ' True. Every later path must therefore reach I2C_SPD_Off and FT232R_Close.
        If IsDeviceSpdReady() = SPD_NG Then Return SPD_NG
        If ReadForVerify = False Then Messages.SetMessage(READING, INFO, "")
        Array.Clear(MainForm.BytSPD, 0, 511)
        If ReadSpdToBytes() = False Then ReadSpdResult = SPD_NG
        I2C_SPD_Off()
        FT232R_Close()

        ' In verify mode BytSPD is left untouched. VerifyMemory passes it on to VerifySpdArray,
        ' which compares it and then clears it.
        If ReadForVerify = True Then Return ReadSpdResult

        ' Converts the chip bytes to two-digit strings for the form, then wipes BytSPD so no chip
        ' data lingers after a plain read.
        BytSPD2HexSpdTmp()
        MainForm.UpdateSpd(False)
        Array.Clear(MainForm.BytSPD, 0, 511)
        If ReadSpdResult = True Then
            Messages.SetMessage(DONE_READING, INFO, "")
        Else
            Messages.SetMessage(DONE_READING_WITH_ERROR, ERR, "")
        End If
        Return ReadSpdResult
    End Function

    ''' <summary>
    ''' Writes HexSpdBuffer to the chip. With isWriteMask set, six positions keep their current chip
    ''' values instead of taking the buffer's. It returns SPD_NG if protection blocks the write or
    ''' if any I2C transfer fails.
    ''' </summary>
    Public Function WriteMemory(Optional isWriteMask As Boolean = False, Optional noMsgBox As Boolean = False) As Boolean
        Dim WriteSpdResult As Boolean = True
        ' noMessage True suppresses the protection dialog, and forWriteCmd True leaves RunState
        ' unchanged. ReadProtectStatus opens and closes the device itself, so the device is opened
        ' again below.
        Dim RpStatus As Int32 = ReadProtectStatus(True, True)
        Dim I As Int32

        ' Only full protection stops the write. Partial protection records an error message and
        ' the write still goes ahead.
        Select Case RpStatus
            Case RPS_FULL_ENABLED
                Messages.SetMessage(RpStatus, ERR, "")
                If noMsgBox = False Then MessageBox.Show(Messages.GetError(RpStatus), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return SPD_NG
            Case DEVICE_NOT_READY
                Return SPD_NG
            Case RPS_SOME_ENABLED
                Messages.SetMessage(RpStatus, ERR, "")
        End Select
        Messages.SetMessage(WRITING, INFO, "")
        ' Opens the device and selects the bus directly instead of through IsDeviceSpdReady. The
        ' return values of both calls are not consulted here.
        FT232R_Open()
        I2C_SPD_Check()

        Array.Clear(MainForm.BytSPD, 0, 511)
        'if writing mask then prepare masked data into byte array
        If isWriteMask = True Then
            If ReadSpdToBytes() = False Then WriteSpdResult = SPD_NG
            '*** writing of mask data here ***
            Dim R As Int32 = 0
            Dim C As Int32 = 0
            Dim Data1 As Byte = 0
            Dim Data2 As Byte = 0
            Dim Data3 As Byte = 0
            Dim Data4 As Byte = 0
            Dim Data5 As Byte = 0
            Dim Data6 As Byte = 0
            'save original data on the mask data row to the temp var
            For C = 0 To 1
                For R = 0 To 255
                    Select Case I
                        Case 323
                            Data1 = MainForm.BytSPD(R, C)
                        Case 324
                            Data2 = MainForm.BytSPD(R, C)
                        Case 325
                            Data3 = MainForm.BytSPD(R, C)
                        Case 326
                            Data4 = MainForm.BytSPD(R, C)
                        Case 327
                            Data5 = MainForm.BytSPD(R, C)
                        Case 328
                            Data6 = MainForm.BytSPD(R, C)
                    End Select
                    I += 1
                Next
            Next
            Array.Clear(MainForm.BytSPD, 0, 511)
            ' Buf2BytSPD overwrites all 512 positions, including the six just saved, so the
            ' restore loop below must run after it.
            Buf2BytSPD() ' combine buffer with original data which is already read from spd
            'return all mask rows from spd
            I = 0
            For C = 0 To 1
                For R = 0 To 255
                    Select Case I
                        Case 323
                            MainForm.BytSPD(R, C) = Data1 'returning
                        Case 324
                            MainForm.BytSPD(R, C) = Data2 'returning
                        Case 325
                            MainForm.BytSPD(R, C) = Data3 'returning
                        Case 326
                            MainForm.BytSPD(R, C) = Data4 'returning
                        Case 327
                            MainForm.BytSPD(R, C) = Data5 'returning
                        Case 328
                            MainForm.BytSPD(R, C) = Data6 'returning
                    End Select
                    I += 1
                Next
            Next
        Else
            Buf2BytSPD()
        End If

        ' The write result comes only from the FT_Write status of each command. In mask mode an
        ' earlier read failure also makes it fail.
        If WriteBytesToSpd() = False Then WriteSpdResult = SPD_NG
        I2C_SPD_Off()
        FT232R_Close()
        Array.Clear(MainForm.BytSPD, 0, 511)
        If WriteSpdResult = SPD_OK Then
            Messages.SetMessage(DONE_WRITING, INFO, "")
        Else
            Messages.SetMessage(DONE_WRITING_WITH_ERROR, ERR, "")
        End If
        Return WriteSpdResult
    End Function

    ''' <summary>
    ''' Reads the chip and compares it with HexSpdBuffer. ignore323to328 skips the positions that
    ''' WriteMemory keeps in mask mode. noMsgBox suppresses the dialogs in VerifySpdArray.
    ''' </summary>
    Public Function VerifyMemory(Optional ignore323to328 As Boolean = False, Optional noMsgBox As Boolean = False) As Boolean
        Messages.SetMessage(INVALID_SPD_LENGTH, INFO, "")

        ' ReadMemory opens, reads and closes the device. If the read fails, the partly filled
        ' array is cleared here, because VerifySpdArray will not run.
        If ReadMemory(READ_FOR_VERIFY) = SPD_NG Then
            Array.Clear(MainForm.BytSPD, 0, 511)
            Return SPD_NG
        End If

        ' VerifySpdArray reports its own failure messages and dialogs, so only the success message
        ' is set here.
        If VerifySpdArray(ignore323to328, noMsgBox) = SPD_OK Then
            Messages.SetMessage(VERIFY_OK, INFO, "")
        Else
            Return SPD_NG
        End If

        Return SPD_OK

    End Function

    ''' <summary>
    ''' Compares the chip bytes with the hex buffer entry by entry and collects every mismatch as a
    ''' text line. It stores a combined view through MixBufSpd and records the outcome in
    ''' LibStatus.VerifyResultStatus.
    ''' </summary>
    Private Function VerifySpdArray(Optional ignore323to328 As Boolean = False, Optional noMsgBox As Boolean = False) As Boolean
        Dim BytLen = MainForm.BytSPD.Length
        Dim StrLen = MainForm.HexSpdBuffer.Length
        Dim R As Int32
        Dim C As Int32
        Dim ErrMsg As String = ""
        Dim I As Int32 = 0

        ' Both arrays must hold exactly 512 entries, two pages of 256. Length on the
        ' two-dimensional BytSPD counts all of its elements.
        If BytLen <> 512 Then
            If noMsgBox = False Then MessageBox.Show("Invalid SPD length(" & BytLen.ToString & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Messages.SetMessage(INVALID_SPD_LENGTH, ERR, "")
            Array.Clear(MainForm.BytSPD, 0, BytLen - 1)
            Return SPD_NG
        ElseIf StrLen <> 512 Then
            If noMsgBox = False Then MessageBox.Show("Invalid Buffer length(" & StrLen.ToString & ")", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Messages.SetMessage(INVALID_BUFFER_LENGTH, ERR, "")

            Return SPD_NG
        End If

        For C = 0 To 1
            For R = 0 To 255
                ' Each buffer entry is parsed as hex, with I = C * 256 + R. For example, chip byte
                ' 0x0A against buffer "0B" at I = 5 adds the line "5 [0A] <-> [0B]".
                If MainForm.BytSPD(R, C) <> CDbl("&H" & MainForm.HexSpdBuffer(I)) Then
                    ' The empty Then branch drops mismatches at 323 to 328 when they are ignored.
                    ' Every other mismatch is logged.
                    If ignore323to328 = True And (I >= 323 And I <= 328) Then
                    Else
                        Dim ByteSpdVal = Hex(MainForm.BytSPD(R, C))
                        Dim ByteBufferVal = MainForm.HexSpdBuffer(I)
                        ' Pads both values to two digits so that single-digit values line up with
                        ' the rest in the mismatch list.
                        If ByteSpdVal.Length < 2 Then ByteSpdVal = "0" & ByteSpdVal
                        If ByteBufferVal.Length < 2 Then ByteBufferVal = "0" & ByteBufferVal
                        ErrMsg &= I & " [" & ByteSpdVal & "] <-> [" & ByteBufferVal & "]" & vbCrLf
                    End If
                End If
                I += 1
            Next
        Next

        'combine Byte and Buffer SPD
        MixBufSpd()

        ' MixBufSpd has already stored every position, matched or not, in VerifyResult before this
        ' outcome is decided.
        If ErrMsg <> "" Then
            ' The status is 3 on a mismatch and 2 on a match, set below. LoadFile sets 1 when the
            ' buffer is empty.
            LibStatus.VerifyResultStatus = 3
            Messages.SetMessage(VERIFY_NG, ERR, "")
            If noMsgBox = False Then
                MainForm.RunState.State = LibRunState.FAIL
                ' The default button is No (Button2). Choosing Yes opens the VerifyResult form
                ' without waiting for it to close.
                If MessageBox.Show(Messages.GetInfo(2010) & vbCrLf & Messages.GetInfo(2011), "SPD PROGRAMMER 2", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Dim frm = New VerifyResult
                    frm.Show()
                End If
            End If
            Array.Clear(MainForm.BytSPD, 0, 511)
            Return SPD_NG
        End If

        LibStatus.VerifyResultStatus = 2
        Array.Clear(MainForm.BytSPD, 0, 511)
        Return SPD_OK
    End Function

    ''' <summary>
    ''' Queries each of the four protection blocks and builds a four-character flag string, which it
    ''' stores on MainForm. It returns RPS_DISABLED, RPS_FULL_ENABLED or RPS_SOME_ENABLED, or
    ''' DEVICE_NOT_READY if the device or SPD cannot be reached.
    ''' </summary>
    Public Function ReadProtectStatus(Optional noMessage As Boolean = False, Optional forWriteCmd As Boolean = False) As Int32
        If IsDeviceSpdReady() = SPD_NG Then
            Return DEVICE_NOT_READY
        End If

        Dim I As Int32
        Dim RpsRange As String = ""
        ' Blocks are queried from 3 down to 0, so the first character is block 3 and the last is
        ' block 0. "1" means ReadProtectBlock did not see its expected pattern. For example,
        ' "0011" marks blocks 1 and 0.
        For I = 3 To 0 Step -1
            RpsRange &= Convert.ToString(ReadProtectBlock(I))
        Next
        Threading.Thread.Sleep(250)
        I2C_SPD_Off()
        FT232R_Close()

        ' The raw flag string is kept on MainForm whatever the outcome, so other code can read it.
        MainForm.RpsRange = RpsRange
        If RpsRange = "0000" Then
            ' When forWriteCmd is False, all three branches set RunState to PASS. Only the
            ' returned code and the message differ between them.
            If forWriteCmd = False Then MainForm.RunState.State = LibRunState.PASS
            If noMessage = False Then
                Messages.SetMessage(RPS_DISABLED, INFO, "")
                CurrentProtect.ShowDialog()
            End If
            Return RPS_DISABLED

        ElseIf RpsRange = "1111" Then
            If forWriteCmd = False Then MainForm.RunState.State = LibRunState.PASS
            If noMessage = False Then
                Messages.SetMessage(RPS_FULL_ENABLED, INFO, "")
                CurrentProtect.ShowDialog()
            End If
            Return RPS_FULL_ENABLED

        Else
            If forWriteCmd = False Then MainForm.RunState.State = LibRunState.PASS
            If noMessage = False Then
                Messages.SetMessage(RPS_SOME_ENABLED, INFO, "")
                CurrentProtect.ShowDialog()
            End If
            Return RPS_SOME_ENABLED

        End If
    End Function

    ''' <summary>
    ''' Sends the clear-protection command once and closes the device. Both outcomes use the
    ''' CWP_DONE code, with the ERR or INFO level telling them apart.
    ''' </summary>
    Public Function ClearWriteProtect(Optional noMsgBox As Boolean = False) As Boolean
        If IsDeviceSpdReady() = SPD_NG Then Return SPD_NG
        Dim CwpResult As Int32
        CwpResult = ExecuteClearWriteProtect()
        Threading.Thread.Sleep(250)
        I2C_SPD_Off()
        FT232R_Close()

        If CwpResult = True Then
            Messages.SetMessage(CWP_DONE, INFO, "")
            Return SPD_OK
        End If
        Messages.SetMessage(CWP_DONE, ERR, "")
        Return SPD_NG
    End Function

    ''' <summary>
    ''' Clears all protection first, then sets protection on the blocks marked "1" in
    ''' MainForm.SwpRange. It succeeds only if the clear and every requested set are confirmed.
    ''' </summary>
    Public Function SetWriteProtect(Optional noMsgBox As Boolean = False) As Boolean
        If IsDeviceSpdReady() = SPD_NG Then Return SPD_NG

        Dim CwpResult As Int32
        CwpResult = ExecuteClearWriteProtect()
        Threading.Thread.Sleep(250)

        ' If the clear is not confirmed, it stops before setting any block and closes the device.
        If Not CwpResult Then
            I2C_SPD_Off()
            FT232R_Close()
            Messages.SetMessage(SWP_DONE, ERR, "")
            Return SPD_NG
        End If

        Dim I As Int32
        Dim SwpRange As String = ""
        ' Uses the same 3-to-0 order as ReadProtectStatus. EnableSpdBus after each block sends the
        ' bus byte again before the next command.
        For I = 3 To 0 Step -1
            SwpRange &= Convert.ToString(ExecuteSetWriteProtect(I))
            EnableSpdBus()
        Next
        Threading.Thread.Sleep(250)

        I2C_SPD_Off()
        FT232R_Close()
        ' Each character is 0 when its block was skipped or confirmed, so "0000" means every
        ' requested block took effect.
        If SwpRange = "0000" Then
            Messages.SetMessage(SWP_DONE, INFO, "")
            Return SPD_OK
        End If

        Messages.SetMessage(SWP_DONE, ERR, "")
        Return SPD_NG
    End Function

    ''' <summary>
    ''' Opens the device and, unless initialize is set, probes for an SPD. With initialize set it
    ''' only opens the device and reports DEVICE_READY. By default the device stays open for the
    ''' caller.
    ''' </summary>
    Public Function IsDeviceSpdReady(Optional withoutFtClose As Boolean = True, Optional initialize As Boolean = False) As Boolean
        Dim ftStatus As Int32
        ftStatus = FT232R_Open()

        If ftStatus <> FT_OK Then
            Messages.SetMessage(ftStatus, ERR, "")
            Return SPD_NG
        End If

        If initialize = True Then Messages.SetMessage(DEVICE_READY, INFO, "")

        ' On a failed probe I2C_SPD_Check has already sent the off byte, so only the close is
        ' needed here.
        If Not initialize AndAlso I2C_SPD_Check() = SPD_NG Then
            FT232R_Close()
            Messages.SetMessage(SPD_NOT_FOUND, ERR, "")
            Return SPD_NG
        End If

        ' Passing withoutFtClose False makes this a pure presence check that leaves the device
        ' closed.
        If withoutFtClose = False Then
            I2C_SPD_Off()
            FT232R_Close()
        End If
        Return SPD_OK
    End Function

    ''' <summary>
    ''' Opens device index 0 into ftHandle and ftStatus, which are shared with every other routine
    ''' here. On FT_OK it configures synchronous bit-bang mode.
    ''' </summary>
    Public Function FT232R_Open() As Int32
        ftStatus = FT_Open(0, ftHandle)

        Select Case ftStatus

            Case FT_OK
                ' Configures the device in a fixed sequence: reset, then 9600 baud, 1 s read and
                ' write timeouts and a 2 ms latency timer. It then resets the bit mode, enters
                ' synchronous bit-bang with mask &H3B, and purges both buffers. Callers read back
                ' as many bytes as they wrote and test positions in that echo.
                FT_ResetDevice(ftHandle)
                FT_SetBaudRate(ftHandle, 9600)
                FT_SetTimeouts(ftHandle, 1000, 1000)
                FT_SetLatencyTimer(ftHandle, 2)
                FT_SetBitMode(ftHandle, 0, FT_SETBITMODE_RESET)
                FT_SetBitMode(ftHandle, &H3B, FT_SETBITMODE_SYNCHRONOUS_BIT_BANG)
                FT_Purge(ftHandle, FT_PURGE_RX Or FT_PURGE_TX)
                Return FT_OK

            ' Known codes pass through unchanged and match the constants above, so Messages can
            ' report them. Any other code becomes FT_OTHER_ERROR.
            Case FT_INVALID_HANDLE, DEVICE_NOT_FOUND, DEVICE_NOT_OPENED, FT_IO_ERROR
                Return ftStatus

            Case Else
                Return FT_OTHER_ERROR

        End Select

    End Function

    Public Sub FT232R_Close()

        FT_Close(ftHandle)

    End Sub

    ''' <summary>
    ''' Writes a single port byte and reads back the single byte it produces, so the receive data is
    ''' not left offset for the next command.
    ''' </summary>
    Public Sub I2C_SPD_Off()

        'release SCL, release SDA, disable VHV
        Dim ftRead(127) As Byte
        Dim intBytesWrote As Int32
        Dim byteOutput As Byte

        byteOutput = &HC4
        FT_Write(ftHandle, byteOutput, 1, intBytesWrote)
        FT_Read(ftHandle, ftRead(0), 1, intBytesWrote)

    End Sub

    ''' <summary>
    ''' Uses the same one-byte write and read pattern as I2C_SPD_Off, with a different port value,
    ''' then waits 1 ms before the caller starts a command.
    ''' </summary>
    Public Sub EnableSpdBus()

        'release SCL, release SDA, disable VHV
        Dim ftRead(127) As Byte
        Dim intBytesWrote As Int32
        Dim byteOutput As Byte

        byteOutput = &HDC
        FT_Write(ftHandle, byteOutput, 1, intBytesWrote)
        FT_Read(ftHandle, ftRead(0), 1, intBytesWrote)
        Threading.Thread.Sleep(1)

    End Sub

    ''' <summary>
    ''' Sends a 20-symbol write command, which becomes 60 port bytes, and reads 60 bytes back. Byte
    ''' 29 is the last sample of symbol 9, the first "A" slot. Byte 56 is the last sample of symbol
    ''' 18, the second "A" slot. An SPD is reported only when both hold &amp;HDB.
    ''' </summary>
    Public Function I2C_SPD_Check() As Boolean

        Dim ftRead(127) As Byte
        Dim intBytesRead As Int32
        'release SCL, release SDA, disable VHV
        EnableSpdBus()

        'write data to SPD
        I2C_Write("S1010000WA00000000AE")

        'delay 5ms
        Threading.Thread.Sleep(5)

        FT_Read(ftHandle, ftRead(0), 60, intBytesRead)

        If ftRead(29) = &HDB And ftRead(56) = &HDB Then
            'SPD exist
            Return SPD_OK
        Else
            'SPD not exist
            I2C_SPD_Off()
            Return SPD_NG
        End If

    End Function

    ''' <summary>
    ''' The 29-symbol command becomes 87 bytes, which are read back and discarded. No acknowledge is
    ''' checked.
    ''' </summary>
    Public Sub SetSpdPage0()
        Dim ftRead(127) As Byte
        Dim intBytesRead As Int32

        I2C_Write("S0110110WA00000000A00000000AE")

        'delay 5ms
        Threading.Thread.Sleep(5)

        FT_Read(ftHandle, ftRead(0), 87, intBytesRead)

    End Sub

    ''' <summary>
    ''' Differs from SetSpdPage0 only in the last address bit of the command.
    ''' </summary>
    Public Sub SetSpdPage1()

        Dim ftRead(127) As Byte
        Dim intBytesRead As Int32

        I2C_Write("S0110111WA00000000A00000000AE")

        'delay 5ms
        Threading.Thread.Sleep(5)

        FT_Read(ftHandle, ftRead(0), 87, intBytesRead)

    End Sub

    ''' <summary>
    ''' Fills BytSPD(row, page) for both pages and returns False if any write or read call failed.
    ''' The bit values themselves are not validated.
    ''' </summary>
    Public Function ReadSpdToBytes() As Boolean
        Dim LastResult = True
        Dim ftRead(127) As Byte
        Dim Str1 As String
        Dim R As Int32
        Dim C As Int32
        Dim H As Int32
        Dim intBytesRead As Int32

        SetSpdPage0()

        For H = 0 To 1

            ' A write carrying only the address byte 00000000 sets the device's address pointer to
            ' 0 before the 256 reads.
            If Not I2C_Write("S1010000WA00000000AE") Then LastResult = False

            'delay 5ms
            Threading.Thread.Sleep(5)

            If FT_Read(ftHandle, ftRead(0), 60, intBytesRead) <> FT_OK Then LastResult = False

            ' Each iteration is a single-byte read with no address, relying on the device to
            ' advance its address. C therefore walks rows 0 to 255 of page H in order.
            For C = 0 To 255

                If Not I2C_Write("S1010000RA11111111AE") Then LastResult = False
                If FT_Read(ftHandle, ftRead(0), 60, intBytesRead) <> FT_OK Then LastResult = False

                Str1 = ""

                ' Bytes 32, 35, up to 53 are the last samples of symbols 10 to 17, which are the
                ' eight data-bit slots. Any value other than the two handled adds no digit,
                ' leaving Str1 shorter than eight.
                For R = 32 To 53 Step 3

                    Select Case ftRead(R)

                        Case &HDB
                            'logic 0
                            Str1 = Str1 & "0"

                        Case &HDF
                            'logic 1
                            Str1 = Str1 & "1"
                    End Select

                Next

                ' Row C of column H, so page 0 lands in column 0 and page 1 in column 1.
                MainForm.BytSPD(C, H) = Convert.ToByte(Str1, 2)
            Next

            ' Switches to page 1 for the second pass. After that pass page 1 remains selected.
            SetSpdPage1()
        Next

        Return LastResult

    End Function

    ''' <summary>
    ''' Writes BytSPD to both pages in 4-byte blocks and returns False if any FT_Write failed.
    ''' Device acknowledges are not read back.
    ''' </summary>
    Public Function WriteBytesToSpd() As Boolean
        Dim LastResult = True
        Dim Str1 As String
        Dim H As Int32
        Dim C As Int32
        Dim R As Int32

        SetSpdPage0()

        For H = 0 To 1

            ' Sends 64 blocks per page. For example, C = 8 gives "S1010000WA00001000A", then rows
            ' 8 to 11 as eight bits plus "A" each, then "E". That is 56 symbols, or 168 port
            ' bytes.
            For C = 0 To 255 Step 4

                Str1 = "S1010000WA"
                Str1 = Str1 & Convert.ToString(C, 2).PadLeft(8, "0"c) & "A"

                For R = 0 To 3
                    Str1 = Str1 & Convert.ToString(MainForm.BytSPD(C + R, H), 2).PadLeft(8, "0"c) & "A"
                Next

                Str1 &= "E"

                ' The 10 ms pause after each block gives the device time to finish before the next
                ' command.
                If Not I2C_Write(Str1) Then LastResult = False

                'delay 10ms
                Threading.Thread.Sleep(10)

            Next

            ' Selects page 1 for the second pass, so the same row addresses 0 to 255 then reach
            ' the upper page.
            SetSpdPage1()

        Next

        Return LastResult

    End Function

    ''' <summary>
    ''' Expands a symbol string to port bytes, ORs in the offset chosen by IntVHV, and writes them
    ''' in one call. The result reflects only FT_Write's status.
    ''' </summary>
    Public Function I2C_Write(strData As String) As Boolean

        Dim ftWrite(255) As Byte
        Dim intBytesWrote As Int32
        Dim intCounter As Int32
        Dim ftOutput As String
        Dim intPortOffset As Int32

        ' IntVHV 0 gives offset 16 and 1 gives 48. Any other value leaves the offset at 0.
        If IntVHV = 0 Then
            intPortOffset = 16 '8 << 1
        ElseIf IntVHV = 1 Then
            intPortOffset = 48 '8 << 1 + 2 ^ 5
        End If

        ' Each recognised symbol becomes three hex digits, and each digit becomes one byte.
        ' ftWrite holds 256 bytes, so a command may have at most 85 recognised symbols.
        ftOutput = CStr(I2C_Waveform(strData))

        For intCounter = 0 To Len(ftOutput) - 1
            ftWrite(intCounter) = Convert.ToByte(Mid(ftOutput, intCounter + 1, 1), 16) Or intPortOffset
        Next

        If FT_Write(ftHandle, ftWrite(0), Len(ftOutput), intBytesWrote) <> FT_OK Then
            Return SPD_NG
        End If

        Return SPD_OK
    End Function

    ''' <summary>
    ''' Maps each symbol to a fixed three-digit pattern and drops unlisted characters. "W" and "C"
    ''' share the "0" pattern, while "R" and "A" share the "1" pattern. The result is returned as
    ''' Object and converted with CStr by I2C_Write.
    ''' </summary>
    Public Function I2C_Waveform(strData As String)

        Dim strOutput As String = ""
        Dim intCounter As Int32
        Dim chrData As String

        For intCounter = 1 To Len(strData)
            chrData = Mid(strData, intCounter, 1)
            Select Case chrData
                Case "S"
                    strOutput = strOutput & "B98"
                Case "0"
                    strOutput = strOutput & "898"
                Case "1"
                    strOutput = strOutput & "ABA"
                Case "W"
                    strOutput = strOutput & "898"
                Case "R"
                    strOutput = strOutput & "ABA"
                Case "A"
                    strOutput = strOutput & "ABA"
                Case "C"
                    strOutput = strOutput & "898"
                Case "E"
                    strOutput = strOutput & "89B"
            End Select
        Next

        Return strOutput

    End Function

    ''' <summary>
    ''' Sends a 29-symbol read command whose low address bits are 001, 100, 101 or 000 for blocks 0
    ''' to 3. It reads 87 bytes back and returns 0 when the expected pattern appears, otherwise 1.
    ''' </summary>
    Public Function ReadProtectBlock(intBlock As Integer)
        Dim ftRead(127) As Byte
        Dim intBytesRead As Int32

        Dim strAddress As String = "S0110"

        Select Case intBlock
            Case 0
                strAddress = strAddress & "001"
            Case 1
                strAddress = strAddress & "100"
            Case 2
                strAddress = strAddress & "101"
            Case 3
                strAddress = strAddress & "000"
        End Select

        strAddress = strAddress & "RA00000000A00000000AE"

        I2C_Write(strAddress)

        'delay 5ms
        Threading.Thread.Sleep(5)
        FT_Read(ftHandle, ftRead(0), 87, intBytesRead)

        ' Bytes 29, 56 and 83 are the last samples of symbols 9, 18 and 27, the three "A" slots of
        ' the command.
        If ftRead(29) = &HDB And ftRead(56) = &HDF And ftRead(83) = &HDF Then
            Return 0
        Else
            Return 1
        End If
    End Function

    ''' <summary>
    ''' Reverses SwpRange into strSWP so that the index equals the block number, since character 1
    ''' is block 3. A block not marked "1" returns 0 without sending anything.
    ''' </summary>
    Public Function ExecuteSetWriteProtect(intBlock As Integer)

        Dim ftRead(127) As Byte
        Dim intBytesRead As Int32

        Dim strSWP() As String = New String(3) {}

        strSWP(0) = Mid(MainForm.SwpRange, 4, 1)
        strSWP(1) = Mid(MainForm.SwpRange, 3, 1)
        strSWP(2) = Mid(MainForm.SwpRange, 2, 1)
        strSWP(3) = Mid(MainForm.SwpRange, 1, 1)

        Dim strAddress As String = "S0110"

        Select Case intBlock
            Case 0
                If strSWP(0) = "1" Then
                    strAddress = strAddress & "001"
                Else
                    Return 0
                End If
            Case 1
                If strSWP(1) = "1" Then
                    strAddress = strAddress & "100"
                Else
                    Return 0
                End If
            Case 2
                If strSWP(2) = "1" Then
                    strAddress = strAddress & "101"
                Else
                    Return 0
                End If
            Case 3
                If strSWP(3) = "1" Then
                    strAddress = strAddress & "000"
                Else
                    Return 0
                End If
        End Select

        strAddress = strAddress & "WA00000000A00000000AE"

        ' The offset of 48 applies only to this one write. IntVHV goes back to 0 right after,
        ' before any other command is built.
        IntVHV = 1
        I2C_Write(strAddress)

        'delay 5ms
        Threading.Thread.Sleep(5)

        IntVHV = 0

        FT_Read(ftHandle, ftRead(0), 87, intBytesRead)

        ' The confirmation pattern here differs from ReadProtectBlock's. The method returns 0 only
        ' when all three acknowledge samples match it.
        If ftRead(29) = &HFB And ftRead(56) = &HFB And ftRead(83) = &HFB Then
            Return 0
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' Sends a fixed clear-protection address using the same IntVHV toggle as
    ''' ExecuteSetWriteProtect. It returns True when bytes 29, 56 and 83 all hold &amp;HFB.
    ''' </summary>
    Public Function ExecuteClearWriteProtect() As Boolean

        Dim ftRead(127) As Byte
        Dim intBytesRead As Int32

        IntVHV = 1
        I2C_Write("S0110011WA00000000A00000000AE")

        'delay 5ms
        Threading.Thread.Sleep(5)

        IntVHV = 0
        FT_Read(ftHandle, ftRead(0), 87, intBytesRead)

        If ftRead(29) = &HFB And ftRead(56) = &HFB And ftRead(83) = &HFB Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Lets the user pick a CSV or BIN file, validates it into a 16-by-32 hex grid, and copies the
    ''' grid into HexSpdTmp. It returns True only after a complete, valid load.
    ''' </summary>
    Public Function LoadFile(Optional fileType As String = "both") As Boolean
        Dim FileDialog As New OpenFileDialog
        ' "csv" or "bin" shows a single filter. Any other value shows both, with the last loaded
        ' type first so that FilterIndex 1 selects it.
        Select Case fileType
            Case "csv"
                FileDialog.Filter = "CSV (" & Messages.GetInfo(2024) & ")|*.csv"
            Case "bin"
                FileDialog.Filter = "BIN (" & Messages.GetInfo(2025) & ")|*.bin"
            Case Else
                If MainForm.LastFileLoadType = "CSV" Then
                    FileDialog.Filter = "CSV (" & Messages.GetInfo(2024) & ")|*.csv|BIN (" & Messages.GetInfo(2025) & ")|*.bin"
                Else
                    FileDialog.Filter = "BIN (" & Messages.GetInfo(2025) & ")|*.bin|CSV (" & Messages.GetInfo(2024) & ")|*.csv"
                End If
        End Select
        FileDialog.FilterIndex = 1
        FileDialog.RestoreDirectory = True
        If FileDialog.ShowDialog <> DialogResult.OK Then Return False

        Dim FileName As String = ""
        Dim SelectedFile = New System.IO.FileInfo(FileDialog.FileName)
        FileName = SelectedFile.Name

        'check the existances of target file
        If Not SelectedFile.Exists Then
            MessageBox.Show(Messages.GetInfo(2012), Messages.GetInfo(2015), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If
        Try
            ' Renames the file to a ".BK" name and back. If either move throws, loading stops. On
            ' success the file keeps its original name.
            SelectedFile.MoveTo(System.IO.Path.Combine(SelectedFile.DirectoryName, SelectedFile.Name & ".BK"))
            SelectedFile.MoveTo(System.IO.Path.Combine(SelectedFile.DirectoryName, FileName))
        Catch ex As Exception
            MessageBox.Show(Messages.GetInfo(2013), Messages.GetInfo(2014), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try


        'fileType is .CSV or not
        Dim FileExt As String = IO.Path.GetExtension(FileDialog.FileName)
        Dim HexArray(15, 31) As String
        If FileExt = ".csv" OrElse FileExt = ".CSV" Then
            Using sReader As New IO.StreamReader(FileDialog.FileName)
                Dim Lines As String() = Nothing
                Dim RowIndex As Int32 = 0
                Dim ColIndex As Int32
                Dim CharData As String = Nothing
                Dim RegexChar As New System.Text.RegularExpressions.Regex("^[0-9A-F]{2}$")
                While sReader.Peek() >= 0
                    ' The check runs before a 33rd line is read. Each line must have exactly 16
                    ' fields of two uppercase hex digits. A blank line splits into one field and
                    ' fails the length check.
                    If RowIndex >= 32 Then
                        MessageBox.Show(Messages.GetInfo(2017), Messages.GetInfo(2016), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    Lines = Split(sReader.ReadLine(), ",")
                    If Lines.Length <> 16 Then
                        MessageBox.Show(Messages.GetInfo(2017), Messages.GetInfo(2016), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return False
                    End If
                    For ColIndex = 0 To 15
                        CharData = Lines(ColIndex)
                        If Not RegexChar.IsMatch(CharData) Then
                            MessageBox.Show(Messages.GetInfo(2018), Messages.GetInfo(2016), MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Return False
                        End If
                        HexArray(ColIndex, RowIndex) = CharData
                    Next
                    RowIndex += 1
                End While
                ' Files with fewer than 32 lines are rejected here, after the loop.
                If RowIndex <> 32 Then
                    MessageBox.Show(Messages.GetInfo(2017), Messages.GetInfo(2016), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                LibStatus.FileName = FileName
            End Using
            MainForm.LastFileLoadType = "CSV"
        ElseIf FileExt = ".bin" Or FileExt = ".BIN" Then
            Using fStream As New System.IO.FileStream(FileDialog.FileName, IO.FileMode.Open, IO.FileAccess.Read)
                ' The file must be exactly 512 bytes, matching the 32 by 16 grid.
                Dim Len As Int32 = fStream.Length
                If Len <> 512 Then
                    MessageBox.Show(Messages.GetInfo(2020) & Len & vbCrLf & Messages.GetInfo(2021), Messages.GetInfo(2019), MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return False
                End If
                Dim Bytes(Len - 1) As Byte
                fStream.Read(Bytes, 0, fStream.Length)
                ' BitConverter.ToString gives uppercase hex pairs joined by hyphens, so the split
                ' yields 512 two-character strings in the same format the CSV check enforces.
                Dim HexList() As String = Split(BitConverter.ToString(Bytes), "-")
                Dim IndexC As Int32 = 0
                Dim IndexR As Int32 = 0
                Dim IndexH As Int32 = 0
                For IndexC = 0 To 31
                    For IndexR = 0 To 15
                        HexArray(IndexR, IndexC) = HexList(IndexH)
                        IndexH += 1
                    Next
                Next
                LibStatus.FileName = SelectedFile.Name
            End Using
            MainForm.LastFileLoadType = "BIN"
        Else
            MessageBox.Show(Messages.GetInfo(2023), Messages.GetInfo(2022), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End If

        ' The grid is flattened into HexSpdTmp. HexSpdBuffer is not written here.
        File2HexSpdTmp(HexArray)
        MainForm.UpdateSpd(False)

        ' IsEmpty(True) examines HexSpdBuffer, and status 1 is set only when every byte there is
        ' zero.
        If IsEmpty(FOR_BUFFER_STATUS) = True Then
            LibStatus.VerifyResultStatus = 1 'No Comparing Result because buffer is empty
        End If
        Return True

    End Function

    ''' <summary>
    ''' Saves HexSpdBuffer as CSV or BIN, with the format chosen by the extension the user gives. It
    ''' returns False on cancel or for any other extension.
    ''' </summary>
    Public Function SaveFile(Optional fileType As String = "both") As Boolean
        Dim FileDialog As New SaveFileDialog
        Dim I As Int32
        Dim J As Int32

        Select Case fileType
            Case "csv"
                FileDialog.Filter = "CSV (" & Messages.GetInfo(2024) & ")|*.csv"
            Case "bin"
                FileDialog.Filter = "BIN (" & Messages.GetInfo(2025) & ")|*.bin"
            Case Else
                If MainForm.LastFileSaveType = "CSV" Then
                    FileDialog.Filter = "CSV (" & Messages.GetInfo(2024) & ")|*.csv|BIN (" & Messages.GetInfo(2025) & ")|*.bin"
                Else
                    FileDialog.Filter = "BIN (" & Messages.GetInfo(2025) & ")|*.bin|CSV (" & Messages.GetInfo(2024) & ")|*.csv"
                End If
        End Select
        FileDialog.FilterIndex = 1
        FileDialog.RestoreDirectory = True
        If FileDialog.ShowDialog <> DialogResult.OK Then Return False

        Dim FileName As String = FileDialog.FileName
        Dim FileExt As String = IO.Path.GetExtension(FileName)
        ' Writes 32 lines of 16 comma-separated entries in Shift_JIS encoding, with CRLF after
        ' every line including the last. Entries are written as stored, without padding.
        If FileExt = ".csv" Or FileExt = ".CSV" Then
            Dim myStream As IO.Stream = FileDialog.OpenFile()
            If (Not (myStream) Is Nothing) Then
                Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
                Dim Index As Int32 = 0
                Using sw As New IO.StreamWriter(myStream, enc)
                    For I = 0 To 31
                        For J = 0 To 15
                            sw.Write(MainForm.HexSpdBuffer(Index))
                            If J < 15 Then
                                sw.Write(","c)
                            End If
                            Index += 1
                        Next
                        sw.Write(vbCrLf)
                    Next
                End Using
            End If
            MainForm.GbCmdSet.Text = IO.Path.GetFileName(FileName)
            MainForm.LastFileSaveType = "CSV"
            Return True
        ElseIf FileExt = ".bin" Or FileExt = ".BIN" Then
            ' Each entry is parsed by Val as hex into one byte, in flat order, and all 512 bytes
            ' are written in one call.
            Dim Bytes(511) As Byte
            For I = 0 To 511
                Bytes(I) = Val("&H" & MainForm.HexSpdBuffer(I))
            Next
            System.IO.File.WriteAllBytes(FileName, Bytes)
            MainForm.GbCmdSet.Text = IO.Path.GetFileName(FileName)
            MainForm.LastFileSaveType = "BIN"
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Expects convertMode 0 (MODE_HEX, hex source) or 1 (MODE_BIN, binary source). It returns
    ''' {binary padded to 8 digits, hex, ASCII}, and only those two modes assign the values.
    ''' </summary>
    Private Function GetBinHexVal(srcVal As String, convertMode As Integer) As String()

        Dim BinVal As String
        Dim HexVal As String
        Dim StrASCII As String

        If convertMode = 0 Then
            'Hex to bin
            BinVal = LibConvert.Hex2Bin(srcVal)
            HexVal = srcVal
            StrASCII = LibConvert.Hex2Ascii(HexVal)
        ElseIf convertMode = 1 Then
            'Bin to hex
            BinVal = srcVal
            HexVal = LibConvert.Bin2Hex(srcVal)
            StrASCII = LibConvert.Hex2Ascii(HexVal)
        End If

        Do Until BinVal.Length >= 8
            BinVal = "0" & BinVal
        Loop

        Return {BinVal, HexVal, StrASCII}
    End Function

    ''' <summary>
    ''' Stores "buffer|chip" for each of the 512 positions in VerifyResult(R, C), with I = C * 256 +
    ''' R. The chip part is unpadded, so buffer "0A" and chip 10 give "0A|A". BytSPD must still be
    ''' filled when this runs.
    ''' </summary>
    Public Sub MixBufSpd()
        Dim R, C As Int32
        Dim I = 0
        Dim ErrMsg = "", ByteSpdVal = "", ByteBufferVal = ""
        For C = 0 To 1
            For R = 0 To 255
                ByteSpdVal = Hex(MainForm.BytSPD(R, C))
                ByteBufferVal = MainForm.HexSpdBuffer(I)

                ErrMsg = ByteBufferVal & "|" & ByteSpdVal
                MainForm.VerifyResult(R, C) = ErrMsg
                I += 1
            Next
        Next


    End Sub

    ''' <summary>
    ''' Returns True when all 512 bytes are zero. With isBytBuffer False it reads BytSPD directly,
    ''' and with True it parses HexSpdBuffer. Hex(x) &lt;&gt; "0" is true for any nonzero byte.
    ''' </summary>
    Public Shared Function IsEmpty(ByVal isBytBuffer As Boolean) As Boolean
        Dim ArrayData(255, 1) As Byte
        If Not isBytBuffer Then
            ArrayData = MainForm.BytSPD
        Else
            ' The buffer is HexSpdBuffer, entry I = C * 256 + R as in Buf2BytSPD.
            For I As Int32 = 0 To 511
                ArrayData(I Mod 256, I \ 256) = Convert.ToByte(MainForm.HexSpdBuffer(I), 16)
            Next
        End If

        Dim R, C As Int32
        Dim IsEmptyData As Boolean = True
        For C = 0 To 1
            For R = 0 To 255
                If Hex(ArrayData(R, C)) <> "0" Then IsEmptyData = False
            Next
        Next
        Return IsEmptyData
    End Function

    ''' <summary>
    ''' Page 0 fills entries 0 to 255 and page 1 fills entries 256 to 511, as two-digit uppercase
    ''' hex, so 10 becomes "0A".
    ''' </summary>
    Public Sub BytSPD2HexSpdTmp()
        'Convert Hex byte to string
        Dim HexValue As String = ""
        Dim I, R, C As Int32
        I = 0

        For C = 0 To 1
            For R = 0 To 255
                HexValue = Hex(MainForm.BytSPD(R, C))
                Do Until HexValue.Length >= 2
                    HexValue = "0" & HexValue
                Loop
                MainForm.HexSpdTmp(I) = HexValue
                I += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' The inverse of BytSPD2HexSpdTmp, but it reads HexSpdBuffer. Each entry must parse as hex no
    ''' larger than FF to fit in a Byte.
    ''' </summary>
    Public Sub Buf2BytSPD()
        Dim I As Int32
        For I = 0 To 255
            MainForm.BytSPD(I, 0) = Convert.ToInt32((MainForm.HexSpdBuffer(I)), 16)
        Next
        For I = 0 To 255
            MainForm.BytSPD(I, 1) = Convert.ToInt32((MainForm.HexSpdBuffer(I + 256)), 16)
        Next
    End Sub

    Public Sub File2HexSpdTmp(hexArray As String(,))
        'Convert Hex byte to string
        Dim I, R, C As Int32
        I = 0
        For C = 0 To 31
            For R = 0 To 15
                MainForm.HexSpdTmp(I) = hexArray(R, C)
                I += 1
            Next
        Next
    End Sub

End Class
