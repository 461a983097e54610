''' <summary>
''' Drives the main window of an SPD programmer. It keeps 512 SPD bytes as two-digit hex strings,
''' shows chosen bytes in text boxes and summary text, and runs the read, write, verify and protect
''' steps through OperateSpd. Edits flow one way: a box's TextChanged handler writes HexSpdTmp, then
''' UpdateSpd copies every byte into HexSpdBuffer, pushes changed bytes into the DetailEdit grids,
''' rewrites the boxes, recomputes both CRCs and refreshes SubOc and CasLatencies when they are
''' open. A BackgroundWorker ticks once a second, and its UI-thread handler probes the device
''' through FtdiNative to move RunState between its states; RunState_PropertyChanged shows the state
''' and enables or disables the Run button. Load chooses the edition, Shown attaches the handlers,
''' starts the worker and restores last_state.xml, and FormClosing writes that file back; when
''' command_set.txt exists, Run executes its command list instead of the check-box steps.
''' </summary>
Public Class MainForm
    ''' <summary>
    ''' Begins as FACTORY. AuthProEdition in Load turns it to OC unless a .authkey file sits at the
    ''' root of some drive. In OC the counter and serial buttons show message 2003 and do nothing.
    ''' </summary>
    Public edition As Integer = FACTORY
    Private Const FACTORY As Integer = 0
    Private Const OC As Integer = 1
    Public formText As String
    ''' <summary>
    ''' Appended to formText to make the window title in Load.
    ''' </summary>
    Public version As String = "Ver. 1.0.6"
    Private LibConvert As LibConvert = New LibConvert()
    Private LibCalc As LibCalc = New LibCalc()
    Private OperateSpd As OperateSpd = New OperateSpd()
    Private Messages As Messages = New Messages()
    Private ToolTipString As ToolTipString = New ToolTipString()
    ''' <summary>
    ''' Each assignment to State raises PropertyChanged, which Shown routes to
    ''' RunState_PropertyChanged. In this class Shown, Run, RunExtCmdSet and the worker's
    ''' ProgressChanged handler write it.
    ''' </summary>
    Public RunState As RunState = New RunState()
    ''' <summary>
    ''' Holds the summary strings filled by UpdateSpd and the Hex2 helpers. UpdateText is called
    ''' once per UpdateSpd, after all of them are set.
    ''' </summary>
    Public ModuleProp As ModuleProp = New ModuleProp()
    ''' <summary>
    ''' Created by BtnOverall_Click and created again after the window is closed, since closing a
    ''' form opened with Show disposes it. Every use here tests Nothing and IsDisposed first.
    ''' </summary>
    Public DetailEdit As DetailEdit
    ''' <summary>
    ''' Same lifetime rule as DetailEdit, created by BtnEasy_Click. UpdateSpd fills its profile
    ''' boxes only while it is open.
    ''' </summary>
    Public SubOc As SubOc
    ''' <summary>
    ''' UpdateSpd refreshes its CAS check boxes through LoadCheckState only while this is set and
    ''' not disposed.
    ''' </summary>
    Public CasLatencies As CasLatencies = Nothing
    Public BytSPD(255, 1) As Byte
    Public VerifyResult(255, 1) As String
    ''' <summary>
    ''' Set by BtnRun1_Click and cleared by Application_Idle. The other buttons return at once while
    ''' it is True. Clicks queued while Run blocked the UI thread are dispatched before the queue
    ''' empties and Idle fires, so they are dropped.
    ''' </summary>
    Public ButtonProcessing As Boolean
    ''' <summary>
    ''' Staging copy of the SPD bytes, one two-digit hex string per byte 0 to 511. The text box
    ''' handlers write here, and UpdateSpd copies every entry into HexSpdBuffer.
    ''' </summary>
    Public HexSpdTmp(511) As String
    ''' <summary>
    ''' Committed copy from which the boxes, grids and summaries are drawn. UpdateSpd compares it
    ''' with HexSpdTmp to find the grid cells that need rewriting, so the grids must stay equal to
    ''' it.
    ''' </summary>
    Public HexSpdBuffer(511) As String
    ''' <summary>
    ''' True while command_set.txt drives Run through RunExtCmdSet instead of the check boxes.
    ''' LinkBackToNormal clears it.
    ''' </summary>
    Public ExtCmdSetMode As Boolean = False
    ''' <summary>
    ''' One two-element entry per accepted line of command_set.txt: the command name, then the
    ''' expected result code as text. Stays Nothing when no line is accepted.
    ''' </summary>
    Public ExtCmdSetArray As String()()
    ''' <summary>
    ''' The command list as first shown, so RunExtCmdSet can clear the PASS and FAIL marks of the
    ''' previous run.
    ''' </summary>
    Public strDefaultExtCmdSet As String = ""
    ''' <summary>
    ''' Either BIN or CSV. CheckLastState maps anything other than CSV to BIN, and SetLastState
    ''' writes the value back unchanged.
    ''' </summary>
    Public LastFileLoadType As String = "BIN"
    Public LastFileSaveType As String = "BIN"
    ''' <summary>
    ''' Four-digit text kept in last_state.xml. CheckLastState falls back to 1111 unless the stored
    ''' text contains four digits in a row.
    ''' </summary>
    Public SwpRange As String = "1111"
    Public RpsRange As String = "0000"
    ''' <summary>
    ''' Passed as the status argument to every OperateSpd step in Run and to ReadMemory in
    ''' RunExtCmd. The other RunExtCmd steps pass True instead.
    ''' </summary>
    Private Const UPDATE_STATUS As Boolean = False
    ''' <summary>
    ''' Used both as the message type for Messages.SetMessage and as the caller flag for
    ''' SerialIncrement, where it marks a button press rather than a Run.
    ''' </summary>
    Private Const INFO As Integer = 0
    Private Const NOT_READY_BUFFER As Integer = 6
    ''' <summary>
    ''' Second argument of every IsDeviceSpdReady call in the worker's handler.
    ''' </summary>
    Private Const FOR_BUFFER_STATUS As Boolean = True
    ''' <summary>
    ''' Results of ReadProtectStatus. RunExtCmd turns RPS_ENABLED into 1, RPS_DISABLED into 2 and
    ''' anything else into 0.
    ''' </summary>
    Private Const RPS_DISABLED As Integer = 38
    Private Const RPS_ENABLED As Integer = 37
    Private Const RPS_UNKNOWN As Integer = 39
    Private Const DEVICE_READY As Integer = 19
    Private Const DEVICE_NOT_READY As Integer = 19
    ''' <summary>
    ''' Also used as a RunState value. Shown sets it when the native library cannot load, and the
    ''' worker keeps retrying from that state.
    ''' </summary>
    Private Const DLL_NOT_ACTIVE As Integer = 99
    Private Const VERIFY_OK As Integer = 40
    Private Const CWP_DONE As Integer = 31
    Private Const SWP_DONE As Integer = 30
    Private PassCount As Integer = 1 ' for BackgroundWorker1 state machine
    Private IsLastStateChecked As Boolean = False ' set once CheckLastState has run in MainForm_Shown
    Private UpdateSpdDepth As Integer = 0 ' UpdateSpd calls under way, nested through the boxes' TextChanged
    Private Const FTB As Decimal = 0.001D
    Private Const MTB As Decimal = 0.125D

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If PrevInstance() Then
            Me.Close()
        End If

        formText = "SPD PROGRAMMER 2 "
        Me.Text = formText + version

        ' Initialize HexSPD array
        Dim ii As Integer
        ' Both arrays start as 00 so that they are equal. The first UpdateSpd then pushes only the
        ' bytes that something has changed since.
        For ii = 0 To 511
            HexSpdTmp(ii) = "00"
            HexSpdBuffer(ii) = "00"
        Next

        ' Runs before the Select below, so the greying matches the edition it found.
        AuthProEdition()

        Select Case Me.edition
            ' In OC the counter, serial, increment, week and year boxes become read-only and grey.
            ' The buttons stay clickable, but their handlers refuse to act in OC.
            Case OC
                ' Disable certain ontrols
                '{COUNTER}
                LblCounter.ForeColor = Color.LightGray
                TbCounter1.ReadOnly = True
                TbCounter1.ForeColor = Color.LightGray
                TbCounter1.BackColor = Color.WhiteSmoke
                BtnPlus1.ForeColor = Color.LightGray
                BtnPlus1.BackColor = Color.WhiteSmoke
                BtnMinus1.ForeColor = Color.LightGray
                BtnMinus1.BackColor = Color.WhiteSmoke
                BtnReset1.ForeColor = Color.LightGray
                BtnReset1.BackColor = Color.WhiteSmoke
                '{SERIAL NUMBER}
                LblSerialNo.ForeColor = Color.LightGray
                TbSerialNo.ReadOnly = True
                TbSerialNo.ForeColor = Color.LightGray
                TbSerialNo.BackColor = Color.WhiteSmoke
                BtnMinus.ForeColor = Color.LightGray
                BtnMinus.BackColor = Color.WhiteSmoke
                BtnPlus.ForeColor = Color.LightGray
                BtnPlus.BackColor = Color.WhiteSmoke
                BtnReset.ForeColor = Color.LightGray
                BtnReset.BackColor = Color.WhiteSmoke
                '{INCREACEMENT}
                LblIncrement.ForeColor = Color.LightGray
                TbIncrement.ReadOnly = True
                TbIncrement.ForeColor = Color.LightGray
                TbIncrement.BackColor = Color.WhiteSmoke
                '{WEEK CODE}
                LblWeekCode.ForeColor = Color.LightGray
                '{YEAR CODE}
                LblYearCode.ForeColor = Color.LightGray

                TbWeekCode.ReadOnly = True
                TbWeekCode.ForeColor = Color.LightGray
                TbWeekCode.BackColor = Color.WhiteSmoke
                TbYearCode.ReadOnly = True
                TbYearCode.ForeColor = Color.LightGray
                TbYearCode.BackColor = Color.WhiteSmoke
        End Select

        ' A zero size hides the command-set panel. Shown enlarges it to 300 by 97 only when
        ' command_set.txt exists.
        PanelExtCmdSet.Size = New Size(0, 0)

    End Sub

    ' Notes:
    ' Winform オブジェクトの名前はわかりやすくしております.
    ' さらに関数は画面、個別のコントロールなどデリゲート処理をなるべく関数化して
    ' そこで処理が完結するようにしております. 一番の処理の基本は画面の起動処理です.

#Region "画面の起動"

    ''' <summary>
    ''' Adds one grid row for each entry from spdList(1) to spdList(rows). Entry 0 is never read, so
    ''' spdList needs rows + 1 entries, each with at least five tab-separated fields. The first cell
    ''' of every new row is 0.
    ''' </summary>
    Public Sub GetSpdList(dgv As DataGridView, spdList() As String, rows As Integer)

        For i As Integer = 1 To rows
            Dim spdRow() As String
            spdRow = Split(spdList(i), vbTab)
            dgv.Rows.Add(0, spdRow(0), spdRow(1), spdRow(2), spdRow(3), spdRow(4))

        Next

    End Sub

    ' 起動時の処理セクション
    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' The state display is attached before the probe, so DLL_NOT_ACTIVE below shows NOT READY
        ' and keeps the Run button disabled.
        AddHandler RunState.PropertyChanged, AddressOf RunState_PropertyChanged
        ' FT_Open and FT_Close serve only as a probe of whether the native library loads, and
        ' their results are ignored. Only DllNotFoundException is handled. On success RunState
        ' keeps its value, and the worker's first ticks settle it.
        Try
            FtdiNative.FT_Open(0, FtdiNative.ftHandle)
            FtdiNative.FT_Close(FtdiNative.ftHandle)
        Catch ex As DllNotFoundException
            ' No is the default button and closes the window. Yes keeps the window open in
            ' DLL_NOT_ACTIVE, from which the worker keeps trying to load the library.
            If MessageBox.Show(Messages.GetError(DLL_NOT_ACTIVE) & Messages.GetInfo(2008) & vbCrLf & Messages.GetInfo(2009), "SPD PROGRAMMER 2", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Me.Close()
                Exit Sub
            End If
            RunState.State = DLL_NOT_ACTIVE
        End Try
        ' The worker runs either way. In DLL_NOT_ACTIVE it waits for the DLL to become loadable.
        BackgroundWorker1.WorkerReportsProgress = True
        BackgroundWorker1.RunWorkerAsync()

        ' These four handlers have no Handles clause and run only from here on. UpdateSpd writes
        ' these boxes and re-enters itself through them, which UpdateSpdDepth accounts for.
        AddHandler TbSerialNo.TextChanged, AddressOf TbSerialNo_TextChanged
        AddHandler TbYearCode.TextChanged, AddressOf TbYearCode_TextChanged
        AddHandler TbWeekCode.TextChanged, AddressOf TbWeekCode_TextChanged
        AddHandler TbPartNo.TextChanged, AddressOf TbPartNo_TextChanged
        ' Application_Idle clears ButtonProcessing once each burst of messages has been handled.
        AddHandler Application.Idle, AddressOf Application_Idle

        ' Restoring the check boxes raises their CheckStateChanged handlers whenever a value
        ' changes, so the enabled states follow the restored values.
        CheckLastState()
        IsLastStateChecked = True
        ' Both files are looked up in the working directory. In command-set mode Run ignores the
        ' restored check boxes.
        If System.IO.File.Exists("command_set.txt") Then
            Messages.SetMessage(100, INFO, "")
            ExtCmdSetMode = True
            PanelExtCmdSet.Size = New Size(300, 97)
            ExtCmdSetFile2Array()
            ShowExtCmdSet()

        End If

    End Sub

    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' A window closed before CheckLastState ran (a second copy, or No to the DLL dialog) holds
        ' only the designer defaults, so the saved file is left as it is.
        If IsLastStateChecked Then SetLastState(1)
    End Sub

#End Region

#Region "フッター"

    Private Sub MainForm_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged

        Dim formSize As Drawing.Size
        formSize = Me.ClientSize
        Dim formWidth As Integer
        Dim formHeight As Integer
        formWidth = formSize.Width
        formHeight = formSize.Height

        ' Above 1280 pixels the panel stops filling the window and is centred at 1280 wide. For a
        ' 1600-wide client area the left edge is (1600 - 1280) / 2 = 160. The division gives a
        ' Double, which rounds to even when assigned to the Integer, so a width of 1281 gives 0.5
        ' and an edge at 0.
        If formWidth > 1280 Then
            Dim centerPoint As Integer
            centerPoint = ((formWidth - 1280) / 2)

            PanelOuterBox.Dock = DockStyle.None
            PanelOuterBox.Width = 1280
            PanelOuterBox.Height = formHeight
            PanelOuterBox.Location = New Point(centerPoint, 0)
        Else
            PanelOuterBox.Dock = DockStyle.Fill
        End If

    End Sub

    ''' <summary>
    ''' Opens one DetailEdit at a time. A new one is made only when none exists or the last was
    ''' closed; a click while it is open does nothing.
    ''' </summary>
    Private Sub BtnOverall_Click(sender As Object, e As EventArgs) Handles BtnOverall.Click
        If ButtonProcessing = True Then
            Exit Sub
        End If

        If (DetailEdit Is Nothing) Then
            DetailEdit = New DetailEdit
            Cursor = Cursors.WaitCursor
            DetailEdit.Show()
        Else
            If (DetailEdit.IsDisposed) Then
                DetailEdit = New DetailEdit
                Cursor = Cursors.WaitCursor
                DetailEdit.Show()
            Else
            End If
        End If

    End Sub

    ' EASY Modeが実行された時に
    Private Sub BtnEasy_Click(sender As Object, e As EventArgs) Handles BtnEasy.Click

        ' Show(Me) makes MainForm the owner, so SubOc stays above it and closes with it. As with
        ' DetailEdit, only one is open at a time.
        If ButtonProcessing = True Then
            Exit Sub
        End If

        If (SubOc Is Nothing) Then
            SubOc = New SubOc
            SubOc.Show(Me)
        Else
            If (SubOc.IsDisposed) Then
                SubOc = New SubOc
                SubOc.Show(Me)
            Else
            End If
        End If

    End Sub

    Private Sub BtnLoad_Click(sender As Object, e As EventArgs) Handles BtnLoad.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        ' The confirmation and the file name in the group box title appear only when LoadFile
        ' reports success, and the title changes only when a name is known.
        Dim fileLoadResult As Boolean = OperateSpd.LoadFile("both")

        If fileLoadResult = True Then

            If LibStatus.FileName <> "" Then
                GbCmdSet.Text = LibStatus.FileName
            End If

            Messages.SetMessage(50, INFO, "")

        End If

    End Sub

    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        ' The confirmation message is shown only when SaveFile reports success.
        Dim fileSaveResult As Boolean = OperateSpd.SaveFile("both")

        If fileSaveResult = True Then
            Messages.SetMessage(60, INFO, "")
        End If

    End Sub

#End Region

    ''' <summary>
    ''' ButtonProcessing is raised before Run and only Application_Idle lowers it, so a second click
    ''' queued during the run is ignored.
    ''' </summary>
    Private Sub BtnRun1_Click(sender As Object, e As EventArgs) Handles BtnRun1.Click

        If ButtonProcessing = True Then
            Exit Sub
        Else
            ButtonProcessing = True
        End If

        ' Run executes on the UI thread, so the button is disabled and repainted by hand. Without
        ' Refresh the greyed button would not be drawn until Run returns.
        EnabledRunButton(False)
        Run()
        EnabledRunButton(True)

    End Sub

    ''' <summary>
    ''' Runs the selected steps in a fixed order: READ, CWP, WRITE, VERIFY, SWP, RPS. It stops at
    ''' the first failure with RunState FAIL, so the later steps never run. A step runs only when
    ''' its box is both checked and enabled, which is how switchEnabledState's greying excludes
    ''' steps. With nothing runnable it returns to READY and shows message 2000; otherwise it ends
    ''' in PASS. In command-set mode RunExtCmdSet takes the place of all of this.
    ''' </summary>
    Private Sub Run()
        ' RUNNING makes the worker's handler leave the state alone, and RunState_PropertyChanged
        ' shows RUNNING at once.
        RunState.State = LibRunState.RUNNING
        If ExtCmdSetMode = False Then
            ' The box states are read once here, so the steps act on the selection as it was at
            ' the click.
            Dim chk_read As Boolean = CbRead1.Checked
            Dim en_read As Boolean = CbRead1.Enabled
            Dim chk_cwp As Boolean = CbCwp1.Checked
            Dim en_cwp As Boolean = CbCwp1.Enabled
            Dim chk_write As Boolean = CbWrite1.Checked
            Dim en_write As Boolean = CbWrite1.Enabled
            Dim chk_verify As Boolean = CbVerify1.Checked
            Dim en_verify As Boolean = CbVerify1.Enabled
            Dim mask_verify As Boolean = CbVerifyMask.Checked
            Dim chk_swp As Boolean = CbSwp1.Checked
            Dim en_swp As Boolean = CbSwp1.Enabled
            Dim chk_rps As Boolean = CbRps1.Checked
            Dim en_rps As Boolean = CbRps1.Enabled
            Dim is_selected As Boolean = False

            ' If read is checked, then regardless of other check box states, read memory
            If chk_read And en_read Then
                is_selected = True
                If OperateSpd.ReadMemory(UPDATE_STATUS) <> True Then
                    RunState.State = LibRunState.FAIL
                    Exit Sub
                End If
            End If

            'Check whether clear write protect is selected and actionable
            If chk_cwp And en_cwp Then
                is_selected = True
                If OperateSpd.ClearWriteProtect(UPDATE_STATUS) <> True Then
                    RunState.State = LibRunState.FAIL
                    Exit Sub
                End If
            End If

            ' Check whether write is selected and actionable
            If chk_write And en_write Then
                is_selected = True
                ' The write mask is read only when WRITE runs; the verify mask was read with the
                ' other boxes above.
                Dim mask_write As Boolean = CbWriteMask.Checked

                If OperateSpd.WriteMemory(mask_write, UPDATE_STATUS) <> True Then
                    RunState.State = LibRunState.FAIL
                    Exit Sub
                End If

                ' The serial advances only after a successful write and before VERIFY. Caller flag
                ' 1 makes an overflow show message 2002 rather than 2001.
                SerialIncrement(1)

            End If

            ' Check whether verify is selected and actionable
            If chk_verify And en_verify Then
                is_selected = True

                If OperateSpd.VerifyMemory(mask_verify, UPDATE_STATUS) <> True Then
                    RunState.State = LibRunState.FAIL
                    Exit Sub
                End If
            End If

            ' Check whether swp is selected and actionable
            If chk_swp And en_swp Then
                is_selected = True
                If OperateSpd.SetWriteProtect(UPDATE_STATUS) <> True Then
                    RunState.State = LibRunState.FAIL
                    Exit Sub
                End If
            End If

            ' Check whether rps is selected and actionable
            If chk_rps And en_rps Then
                is_selected = True
                ' The second argument is False here, as it is in RunExtCmd.
                Dim rpsResult = OperateSpd.ReadProtectStatus(UPDATE_STATUS, False)
                ' RPS_UNKNOWN and a module that does not answer count as failures. Protected and not protected both pass.
                If rpsResult = RPS_UNKNOWN Or rpsResult = DEVICE_NOT_READY Then
                    RunState.State = LibRunState.FAIL
                    Exit Sub
                End If
            End If

            ' Check if none was selected, in which case exit the sub
            If is_selected = False Then
                ' With nothing runnable, the state goes back to READY instead of staying RUNNING.
                RunState.State = LibRunState.READY
                MsgBox(Messages.GetInfo(2000))
                Exit Sub
            End If

            ' If managed to reach this far, then celebrate success.
            RunState.State = LibRunState.PASS

            ' The counter is incremented only when neither READ nor RPS was checked
            If chk_read And chk_rps Then
            ElseIf chk_read And Not chk_rps Then
            ElseIf Not chk_read And chk_rps Then
            Else
                ' Val reads an emptied counter box as 0.
                Dim i As Integer = CInt(Val(TbCounter1.Text)) + 1
                TbCounter1.Text = i
            End If

        Else
            ' RunExtCmdSet sets PASS or FAIL itself, after running every command.
            RunExtCmdSet()
        End If

    End Sub

    ''' <summary>
    ''' Refresh repaints the button at once, because the callers here keep the UI thread busy around
    ''' Run.
    ''' </summary>
    Public Sub EnabledRunButton(ByVal isEnabled As Boolean)
        BtnRun1.Enabled = isEnabled
        BtnRun1.Refresh()
    End Sub

    ' SERIAL No. をカウントアップする
    Private Sub SerialIncrement(ByVal fromBtnOrRun As Integer)
        ' Adds TbIncrement, read as decimal, to TbSerialNo, read as hex, and writes the sum back
        ' as eight upper-case hex digits. A sum above FFFFFFFF is refused: a message is shown,
        ' 2001 for a button press (INFO) and 2002 otherwise, and the serial is rewritten
        ' unchanged. Example: 0000FFFF plus 1 gives 65536, written as 00010000.
        Dim serial As String = TbSerialNo.Text

        ' The serial is parsed as unsigned 32-bit hex into a Long, so adding the increment cannot
        ' overflow before the limit test below.
        Dim serial_int As Long = Convert.ToUInt32(serial, 16)
        Dim increment_int As Integer = Convert.ToInt32(TbIncrement.Text, 10)
        Dim result_int As Long = serial_int + increment_int

        ' 4294967295 is FFFFFFFF, the largest eight-digit serial.
        If result_int > 4294967295 Then
            If fromBtnOrRun = INFO Then
                MsgBox(Messages.GetInfo(2001))
            Else
                MsgBox(Messages.GetInfo(2002))
            End If
            result_int = serial_int

        Else
            ' OK
        End If
        serial = Hex(result_int)

        ' Hex drops leading zeros, so the text is padded back to eight digits: 1F becomes
        ' 0000001F. Setting the box raises TbSerialNo_TextChanged, which stores the four serial
        ' bytes.
        While serial.Length < 8
            serial = "0" + serial
        End While

        TbSerialNo.Text = serial
    End Sub

    ''' <summary>
    ''' Refused in the OC edition. Otherwise the serial advances with caller flag INFO, so an
    ''' overflow shows message 2001.
    ''' </summary>
    Private Sub BtnPlus_Click(sender As Object, e As EventArgs) Handles BtnPlus.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        If edition = OC Then
            MsgBox(Messages.GetInfo(2003))
            Exit Sub
        End If

        SerialIncrement(INFO)

    End Sub

    ''' <summary>
    ''' Subtracts TbIncrement from the serial. A result below zero leaves the box untouched.
    ''' Example: 00000003 minus 5 gives -2 and nothing changes, while 00000010 minus 5 gives
    ''' 0000000B.
    ''' </summary>
    Private Sub BtnMinus_Click(sender As Object, e As EventArgs) Handles BtnMinus.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        If edition = OC Then
            MsgBox(Messages.GetInfo(2003))
            Exit Sub
        End If

        ' SERIAL No. をカウントダウンする

        Dim serial As String = TbSerialNo.Text

        Dim serial_int As Long = Convert.ToUInt32(serial, 16)
        Dim increment_int As Integer = Convert.ToInt32(TbIncrement.Text, 10)
        Dim result_int As Long = serial_int - increment_int

        If result_int < 0 Then
            result_int = serial_int
            Exit Sub
        Else
            ' OK
        End If

        serial = Hex(result_int)

        While serial.Length < 8
            serial = "0" + serial
        End While

        TbSerialNo.Text = serial

    End Sub

    ''' <summary>
    ''' Adds one to the counter, up to 999999999, the same upper bound CheckLastState accepts when
    ''' restoring. At the bound a message is shown and the old text is put back.
    ''' </summary>
    Private Sub BtnPlus1_Click(sender As Object, e As EventArgs) Handles BtnPlus1.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        If edition = OC Then
            MsgBox(Messages.GetInfo(2003))
            Exit Sub
        End If

        ' COUNTERをカウントアップ

        Dim ctr As String = TbCounter1.Text
        Dim i As Integer = Val(ctr) + 1 ' Val reads an empty box as 0

        If i > 999999999 Then
            MsgBox(Messages.GetInfo(2004))
            i = ctr
        Else
            ' OK
        End If

        TbCounter1.Text = i

    End Sub

    ''' <summary>
    ''' Subtracts one from the counter and stops at 0. An empty box reads as 0, so it becomes 0.
    ''' </summary>
    Private Sub BtnMinus1_Click(sender As Object, e As EventArgs) Handles BtnMinus1.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        If edition = OC Then
            MsgBox(Messages.GetInfo(2003))
            Exit Sub

        End If

        ' COUNTERをカウントダウン

        Dim ctr As String = TbCounter1.Text
        Dim i As Integer = Val(ctr) - 1

        If i < 0 Then
            i = 0
        Else
            ' OK
        End If

        TbCounter1.Text = i

    End Sub

    Private Sub BtnReset1_Click(sender As Object, e As EventArgs) Handles BtnReset1.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        If edition = OC Then
            MsgBox(Messages.GetInfo(2003))
            Exit Sub
        End If

        ' COUNTERをリセット
        TbCounter1.Text = "0"

    End Sub

    ''' <summary>
    ''' Resets the serial to eight zeros. TbSerialNo_TextChanged then stores zero in the four serial
    ''' bytes.
    ''' </summary>
    Private Sub BtnReset_Click(sender As Object, e As EventArgs) Handles BtnReset.Click

        If ButtonProcessing = True Then
            Exit Sub
        End If

        If edition = OC Then
            MsgBox(Messages.GetInfo(2003))
            Exit Sub
        End If

        ' SERIAL No. をリセット

        TbSerialNo.Text = "00000000"

    End Sub

    ''' <summary>
    ''' Checking READ greys every other step, RPS included, through switchEnabledState.
    ''' </summary>
    Private Sub CbRead1_CheckStateChanged(sender As Object, e As EventArgs) Handles CbRead1.CheckStateChanged

        Dim cb As CheckBox = CType(sender, CheckBox)
        switchEnabledState(cb, 1, 0) ' first arg = cb, second arg = tab no., third arg = READ or RPS

    End Sub

    Private Sub CbRps1_CheckStateChanged(sender As Object, e As EventArgs) Handles CbRps1.CheckStateChanged

        Dim cb As CheckBox = CType(sender, CheckBox)
        switchEnabledState(cb, 1, 1) ' first arg = cb, second arg = tab no., third arg = READ or RPS

    End Sub

    ''' <summary>
    ''' readOrRps is 0 for the READ box and 1 for the RPS box. Checking either one disables CWP,
    ''' WRITE, VERIFY, SWP, the SWP range link and the other box of the READ and RPS pair.
    ''' Unchecking enables them all again. Run tests Enabled as well as Checked, so a step greyed
    ''' here is skipped even when it stays checked.
    ''' </summary>
    Private Sub switchEnabledState(ByVal cb As CheckBox, ByVal tabNum As Integer, ByVal readOrRps As Integer)

        'Enable or disable check boxes with which if checked, another actor does not make when it itself passes
        If cb.Checked Then
            If readOrRps = 1 Then CbRead1.Enabled = False
            CbCwp1.Enabled = False
            CbWrite1.Enabled = False
            CbVerify1.Enabled = False
            CbSwp1.Enabled = False
            LblSwpRange.Enabled = False

            If readOrRps = 0 Then
                CbRps1.Enabled = False
            End If
        Else
            If readOrRps = 1 Then
                CbRead1.Enabled = True
            End If

            CbCwp1.Enabled = True
            CbWrite1.Enabled = True
            CbVerify1.Enabled = True
            CbSwp1.Enabled = True
            LblSwpRange.Enabled = True

            If readOrRps = 0 Then CbRps1.Enabled = True

        End If
    End Sub

#Region "数値エントリのみに操作を絞る"

    ' キープレス(Aa, 記号, 0~9)
    Private Sub TbCounter1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbCounter1.KeyPress
        PutCharIfInt(e)
    End Sub

    Private Sub TbSerialNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbSerialNo.KeyPress

        PutCharIfHex(e)

    End Sub

    Private Sub TbIncrement_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbIncrement.KeyPress
        PutCharIfInt(e)
    End Sub

    Private Sub TbYearCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbYearCode.KeyPress
        PutCharIfHex(e)
    End Sub

    Private Sub TbWeekCode_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbWeekCode.KeyPress
        PutCharIfHex(e)
    End Sub

    Private Sub TbPartNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TbPartNo.KeyPress
        PutCharIfAsc(e)
    End Sub

    ''' <summary>
    ''' Lets through 0-9, A-F, a-f and Backspace. Any other key is dropped by setting Handled, so it
    ''' never reaches the box. Text that arrives without a key press, such as a paste from the
    ''' context menu, is caught instead by the box's TextChanged check.
    ''' </summary>
    Private Sub PutCharIfHex(ByVal e As KeyPressEventArgs)
        Select Case True
            Case (Asc(e.KeyChar) >= &H30 And Asc(e.KeyChar) <= &H39),
            (Asc(e.KeyChar) >= &H41 And Asc(e.KeyChar) <= &H46),
            (Asc(e.KeyChar) >= &H61 And Asc(e.KeyChar) <= &H66),
            (e.KeyChar = ChrW(8))
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Lets through digits and Backspace only, for the counter and increment boxes.
    ''' </summary>
    Private Sub PutCharIfInt(ByVal e As KeyPressEventArgs)
        Select Case True
            Case (Asc(e.KeyChar) >= &H30 And Asc(e.KeyChar) <= &H39),
            (e.KeyChar = ChrW(8))
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Lets through printable ASCII from space to tilde, plus Backspace. TbPartNo_TextChanged drops
    ''' anything else that arrives by another route.
    ''' </summary>
    Private Sub PutCharIfAsc(ByVal e As KeyPressEventArgs)
        Select Case True
            Case (Asc(e.KeyChar) >= &H20 And Asc(e.KeyChar) <= &H7E),
            (e.KeyChar = ChrW(8))
            Case Else
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' The pattern allows an empty box, so clearing the box is kept. Any non-digit resets the whole
    ''' text to 0, which raises this handler once more and then matches. Example: 12a becomes 0.
    ''' </summary>
    Private Sub TbCounter1_TextChanged(sender As Object, e As EventArgs) Handles TbCounter1.TextChanged
        ' 半角数字以外が入力されていたら 0 に戻します
        Dim RegNum As New System.Text.RegularExpressions.Regex("^[0-9]*$")
        If RegNum.IsMatch(TbCounter1.Text) = False Then
            TbCounter1.Text = "0"
        End If
    End Sub

    ' 半角数字以外が入力されていたら 1 に戻します
    Private Sub TbIncrement_TextChanged(sender As Object, e As EventArgs) Handles TbIncrement.TextChanged

        ' Same rule for the increment, which resets to 1. An empty box is left for
        ' TbIncrement_Validating to fill.
        Dim increment As String = TbIncrement.Text

        Dim RegNum As New System.Text.RegularExpressions.Regex("^[0-9]*$")
        If RegNum.IsMatch(increment) = False Then
            TbIncrement.Text = "1"
            Exit Sub
        End If

    End Sub
#End Region

    ' Serial Noをチェックする
    Public Sub TbSerialNo_TextChanged(sender As Object, e As EventArgs)

        '半角英数(0~9, A~F,a~f)以外が入力されていたら 00000000 に戻します
        Dim RegNum As New System.Text.RegularExpressions.Regex("^[0-9A-Fa-f]*$")
        ' Any non-hex character resets the serial to eight zeros. The serial bytes 0x145 to 0x148
        ' are written only when the text is exactly eight characters, so a half-typed value
        ' changes nothing. Example: 1234ABCD stores 12, 34, AB and CD. Letters keep the case they
        ' were typed in until TbSerialNo_Validating makes them upper case.
        If RegNum.IsMatch(TbSerialNo.Text) = False Then
            TbSerialNo.Text = "00000000"
        End If

        ' TB → Module
        Dim serialno As String = TbSerialNo.Text

        ' テキストがチェックを満たしたら、モジュールに反映
        If serialno.Length = 8 Then
            HexSpdTmp(&H145) = Mid(serialno, 1, 2)
            HexSpdTmp(&H146) = Mid(serialno, 3, 2)
            HexSpdTmp(&H147) = Mid(serialno, 5, 2)
            HexSpdTmp(&H148) = Mid(serialno, 7, 2)
            UpdateSpd(False)
        End If

    End Sub

    ' Year Codeをチェックする
    Public Sub TbYearCode_TextChanged(sender As Object, e As EventArgs)

        ' Stores the year box in byte 0x143 once it holds two hex digits. Any other character
        ' resets the box to 00.
        Dim RegNum As New System.Text.RegularExpressions.Regex("^[0-9A-Fa-f]*$")
        If RegNum.IsMatch(TbYearCode.Text) = False Then
            TbYearCode.Text = "00"
        End If

        ' TB → Module
        Dim yearcode As String = TbYearCode.Text

        ' テキストがチェックを満たしたら、モジュールに反映
        If yearcode.Length = 2 Then
            HexSpdTmp(&H143) = yearcode
            UpdateSpd(False)
        End If

    End Sub

    ' Week Codeをチェックする
    Public Sub TbWeekCode_TextChanged(sender As Object, e As EventArgs)

        ' Same rule as the year box, for byte 0x144.
        Dim RegNum As New System.Text.RegularExpressions.Regex("^[0-9A-Fa-f]*$")
        If RegNum.IsMatch(TbWeekCode.Text) = False Then
            TbWeekCode.Text = "00"
        End If

        ' TB → Module
        Dim weekcode As String = TbWeekCode.Text
        If weekcode.Length = 2 Then

            HexSpdTmp(&H144) = weekcode
            UpdateSpd(False)
        End If
    End Sub

    ' Part Noをチェックする
    Public Sub TbPartNo_TextChanged(sender As Object, e As EventArgs)
        ' TB → TAB 文字列をchar型の配列に
        Dim chararray() As Char = TbPartNo.Text.ToCharArray
        ' Rebuilds bytes 0x149 to 0x15C from the part number. Characters outside the range from
        ' space to tilde are dropped, the rest are encoded from 0x149 onward, and the remaining
        ' bytes of the 20 are set to 00. Example: AB fills 0x149 and 0x14A from A and B, and sets
        ' 0x14B to 0x15C to 00.
        Dim TbHexString As String = ""

        ' Hexで扱えない文字は除外
        For i As Integer = 0 To chararray.Length - 1
            If Asc(chararray(i)) >= &H20 And Asc(chararray(i)) <= &H7E Then
                TbHexString = TbHexString + chararray(i).ToString
            End If
        Next
        ' 除外後の文字列をcharの配列に
        Dim charray2() As Char = TbHexString.ToCharArray

        ' 全文字をHEX文字に変換してテンポラリに
        For i As Integer = 0 To charray2.Length - 1
            HexSpdTmp(i + &H149) = LibConvert.Asc2Hex(charray2(i))
        Next

        ' 20文字に満たない場合の処理
        ' PART NO. 欄には20文字しか入らないようにしているのでこの処理は不要ではあるが、
        ' 考え方としては 入力文字数以下からカウント開始してそこに00を入れるといったことを
        ' 文字数上限値に達するまで繰り返す.
        For i As Integer = charray2.Length To 19
            HexSpdTmp(i + &H149) = "00"
        Next

        ' Unlike the serial, year and week handlers, which wait for a full-length value, this one
        ' always commits.
        UpdateSpd(False)

    End Sub

    ''' <summary>
    ''' Makes the text upper case and pads it on the left with zeros when focus leaves, so a shorter
    ''' value ends at eight digits: a1 becomes 000000A1, and an empty box becomes 00000000. The new
    ''' text passes through TbSerialNo_TextChanged and is stored.
    ''' </summary>
    Private Sub TbSerialNo_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbSerialNo.Validating
        Dim myText As String = Me.TbSerialNo.Text

        myText = myText.ToUpper ' 大文字に統一
        ' フォーカスが離れる直前に入っている文字列の文字数を取得
        If myText <> "" Then
            Dim myCount = myText.Length
            ' 満たない場合に全ての桁を 0 で埋める
            While myCount < 8
                myText = "0" + myText
                myCount = myText.Length
            End While
        Else
            myText = "00000000"
        End If
        Me.TbSerialNo.Text = myText

    End Sub

    ''' <summary>
    ''' An empty increment becomes 1 when focus leaves, so SerialIncrement and BtnMinus_Click find a
    ''' number to parse.
    ''' </summary>
    Private Sub TbIncrement_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbIncrement.Validating

        If Me.TbIncrement.Text = "" Then
            Me.TbIncrement.Text = "1"
        End If

    End Sub

    ''' <summary>
    ''' Puts the year in two-digit upper-case form: 7 becomes 07, and an empty box becomes 00.
    ''' </summary>
    Private Sub TbYearCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbYearCode.Validating
        Dim myText As String = Me.TbYearCode.Text
        myText = myText.ToUpper ' 大文字に統一
        ' フォーカスが離れる直前に入っている文字列の文字数を取得
        If myText <> "" Then
            Dim myCount = myText.Length

            ' 満たない場合に不足桁分を 0 で埋める

            While myCount < 2
                myText = "0" + myText
                myCount = myText.Length
            End While
        Else
            myText = "00"
        End If
        Me.TbYearCode.Text = myText
    End Sub

    ''' <summary>
    ''' Same two-digit rule for the week box.
    ''' </summary>
    Private Sub TbWeekCode_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles TbWeekCode.Validating
        Dim myText As String = Me.TbWeekCode.Text
        myText = myText.ToUpper ' 大文字に統一
        ' フォーカスが離れる直前に入っている文字列の文字数を取得
        If myText <> "" Then
            Dim myCount = myText.Length
            ' 満たない場合に不足桁分を 0 で埋める
            While myCount < 2
                myText = "0" + myText
                myCount = myText.Length
            End While
        Else
            myText = "00"
        End If
        Me.TbWeekCode.Text = myText
    End Sub

    '---------------------------------------------

    Private Sub Application_Idle(sender As Object, e As EventArgs)

        ' Idle fires once the message queue is empty, which is after any clicks queued during Run
        ' have been dispatched and refused.
        ButtonProcessing = False

    End Sub

    ' MainFormのProgressバー用バックグラウンドワーカー
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) _
    Handles BackgroundWorker1.DoWork

        ' Serves only as a clock for the state machine: it sleeps one second, reports, and repeats
        ' with no exit. It ends with the process, because the worker runs on a thread-pool thread.
        ' The index cycles from 0 to 11, and the handler does not read it.
        Dim worker As System.ComponentModel.BackgroundWorker = CType(sender,  _
          System.ComponentModel.BackgroundWorker)

        Dim index As Integer = 0

        While (True)

            System.Threading.Thread.Sleep(1000)

            worker.ReportProgress(index)

            If index > 10 Then
                index = 0
            Else
                index += 1
            End If
        End While

    End Sub

    ''' <summary>
    ''' Runs on the UI thread at each one-second tick and moves RunState by whether FtdiNative can
    ''' open device 0. DEVICE_NOT_PRESENT becomes READY when the open and close both succeed. READY
    ''' and FAIL become DEVICE_NOT_PRESENT when the open fails. PASS is checked on every eleventh
    ''' tick, DLL_NOT_ACTIVE retries the library, and RUNNING is left alone. So FAIL stays on screen
    ''' until the device goes away, while PASS returns to READY by itself.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As Object,
    ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged

        Dim ftStatus As Integer

        Select Case Me.RunState.State

            Case LibRunState.DEVICE_NOT_PRESENT

                ftStatus = FtdiNative.FT_Open(&H0, FtdiNative.ftHandle)
                ' IsDeviceSpdReady is called here for its effect on the buffer status; READY is
                ' set whatever it returns.
                If ftStatus = FtdiNative.FT_OK AndAlso FtdiNative.FT_Close(FtdiNative.ftHandle) = FtdiNative.FT_OK Then
                    OperateSpd.IsDeviceSpdReady(False, FOR_BUFFER_STATUS)
                    RunState.State = LibRunState.READY
                End If
                FtdiNative.FT_Close(FtdiNative.ftHandle)

            Case LibRunState.READY

                ' A successful open leaves the handle open until the FT_Close after the If.
                ftStatus = FtdiNative.FT_Open(&H0, FtdiNative.ftHandle)
                If ftStatus <> FtdiNative.FT_OK Then
                    FtdiNative.FT_Close(FtdiNative.ftHandle)
                    OperateSpd.IsDeviceSpdReady(False, FOR_BUFFER_STATUS)
                    RunState.State = LibRunState.DEVICE_NOT_PRESENT
                End If
                FtdiNative.FT_Close(FtdiNative.ftHandle)

            Case LibRunState.PASS

                ' This pause blocks the UI thread for 100 ms on each PASS tick.
                System.Threading.Thread.Sleep(100)

                ' PassCount starts at 1 and rises by one on each PASS tick. The device check
                ' therefore runs on the eleventh tick, about eleven seconds after PASS, and the
                ' count returns to 1.
                If PassCount > 10 Then

                    ' ここにデバイスの存在チェック
                    ftStatus = FtdiNative.FT_Open(0, FtdiNative.ftHandle)

                    ' If the device is still there, the PASS display gives way to READY; otherwise
                    ' it gives way to DEVICE_NOT_PRESENT.
                    If ftStatus = FtdiNative.FT_OK Then
                        RunState.State = LibRunState.READY
                    Else
                        FtdiNative.FT_Close(FtdiNative.ftHandle)
                        OperateSpd.IsDeviceSpdReady(False, FOR_BUFFER_STATUS)
                        RunState.State = LibRunState.DEVICE_NOT_PRESENT
                    End If

                    FtdiNative.FT_Close(FtdiNative.ftHandle)
                    PassCount = 1
                Else
                    PassCount += 1
                End If

            Case LibRunState.FAIL

                ftStatus = FtdiNative.FT_Open(&H0, FtdiNative.ftHandle)
                If ftStatus <> FtdiNative.FT_OK Then
                    FtdiNative.FT_Close(FtdiNative.ftHandle)
                    OperateSpd.IsDeviceSpdReady(False, FOR_BUFFER_STATUS)
                    RunState.State = LibRunState.DEVICE_NOT_PRESENT
                End If
                FtdiNative.FT_Close(FtdiNative.ftHandle)

            Case LibRunState.DLL_NOT_ACTIVE

                ' While the library still cannot load, FT_Open throws DllNotFoundException. The
                ' exception is swallowed, so the state stays DLL_NOT_ACTIVE and the next tick
                ' tries again.
                Try
                    ftStatus = FtdiNative.FT_Open(&H0, FtdiNative.ftHandle)
                    If ftStatus <> FtdiNative.FT_OK Then
                        FtdiNative.FT_Close(FtdiNative.ftHandle)
                        OperateSpd.IsDeviceSpdReady(False, FOR_BUFFER_STATUS)
                        RunState.State = LibRunState.DEVICE_NOT_PRESENT
                    Else
                        RunState.State = LibRunState.READY
                    End If
                    FtdiNative.FT_Close(FtdiNative.ftHandle)
                Catch ex As DllNotFoundException

                End Try

            Case LibRunState.RUNNING
                ' Do nothing, Background Worker should not trigger another action under this state

            Case Else

                ' Any other state value goes to READY or DEVICE_NOT_PRESENT according to
                ' IsDeviceSpdReady.
                If OperateSpd.IsDeviceSpdReady(False, FOR_BUFFER_STATUS) Then
                    RunState.State = LibRunState.READY
                Else
                    RunState.State = LibRunState.DEVICE_NOT_PRESENT
                End If
                FtdiNative.FT_Close(FtdiNative.ftHandle)

        End Select
    End Sub

    ''' <summary>
    ''' Redraws TbRunState on every PropertyChanged without looking at the property name. Only READY
    ''' enables the Run button, and only DEVICE_NOT_PRESENT and DLL_NOT_ACTIVE disable it. RUNNING,
    ''' PASS and FAIL leave the button as Run and EnabledRunButton set it. Any value not listed
    ''' shows FAIL.
    ''' </summary>
    Public Sub RunState_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)

        Select Case Me.RunState.State


            Case LibRunState.READY
                Me.TbRunState.Text = "READY"
                Me.TbRunState.ForeColor = Color.Black
                If Me.BtnRun1.Enabled = False Then
                    Me.BtnRun1.Enabled = True
                    Me.BtnRun1.Refresh()
                End If

            ' Run keeps the UI thread busy after setting RUNNING, so without Refresh the box would
            ' repaint only after Run returns.
            Case LibRunState.RUNNING
                Me.TbRunState.Text = "RUNNING"
                Me.TbRunState.ForeColor = Color.Black
                Me.TbRunState.Refresh()

            Case LibRunState.PASS
                Me.TbRunState.Text = "PASS"
                Me.TbRunState.ForeColor = Color.SeaGreen
                Me.TbRunState.Refresh()

            Case LibRunState.DEVICE_NOT_PRESENT, LibRunState.DLL_NOT_ACTIVE
                Me.TbRunState.Text = "NOT READY"
                Me.TbRunState.ForeColor = Color.Gray
                If Me.BtnRun1.Enabled = True Then
                    Me.BtnRun1.Enabled = False
                    Me.BtnRun1.Refresh()
                End If

            Case Else
                Me.TbRunState.Text = "FAIL"
                Me.TbRunState.ForeColor = Color.Red
                Me.TbRunState.Refresh()

        End Select


    End Sub

#Region "FACTORYモードかOCモードか判定して制御"

    'Proかどうか判断する
    Private Sub AuthProEdition()

        ' Looks for a file named .authkey at the root of each logical drive. Each path is a drive
        ' root ending in a separator, so the two strings join directly. A file on any drive gives
        ' FACTORY; none gives OC.
        Dim removableDrive As String = ".authkey"
        Dim driveAllPath As String() = System.IO.Directory.GetLogicalDrives()
        Dim isFoundAuthKey As Integer = 0

        ' どれかにAuthKeyはないかループを回す
        For Each path In driveAllPath

            If System.IO.File.Exists(path + removableDrive) Then
                isFoundAuthKey = 1
                Exit For
            Else
                ' do nothing
            End If

        Next

        If isFoundAuthKey = 0 Then
            'OC モードのままにする
            edition = OC
        Else
            'Factory モードにする
            edition = FACTORY
        End If

    End Sub

    ''' <summary>
    ''' Splits a resource text into lines, choosing the line break by what the text contains: CRLF
    ''' if present, else LF, else CR. Text with no break gives a one-element array, and a trailing
    ''' break gives an empty last element. Regex.IsMatch reads these control characters as literals.
    ''' </summary>
    Public Function LoadSpdResouce(ByVal spdResource As String) As String()

        Dim SpdDetailArray() As String

        If System.Text.RegularExpressions.Regex.IsMatch(spdResource, vbCrLf) = True Then
            SpdDetailArray = Split(spdResource, vbCrLf)
        ElseIf System.Text.RegularExpressions.Regex.IsMatch(spdResource, vbLf) = True Then
            SpdDetailArray = Split(spdResource, vbLf)
        Else
            SpdDetailArray = Split(spdResource, vbCr)
        End If

        Return SpdDetailArray

    End Function

#End Region

#Region " メインフォームコントロールとSPDバッファの連動"

    ''' <summary>
    ''' Commits HexSpdTmp into HexSpdBuffer and redraws everything derived from it. Changed bytes go
    ''' to the DetailEdit grids while the grid handlers are detached. Then the year, week, serial
    ''' and part-number boxes, the manufacturer ID and the ModuleProp summary are rebuilt, both CRCs
    ''' are recomputed and stored, and open SubOc and CasLatencies windows are refreshed. The boxes'
    ''' TextChanged handlers call back into it, so only the outermost call re-attaches the grid
    ''' handlers.
    ''' </summary>
    Public Sub UpdateSpd(Optional stopCrc As Boolean = False)

        Dim i As Integer
        ' Counts the nesting depth; the note before the handlers are re-attached below explains
        ' its use.
        UpdateSpdDepth += 1

        ' 詳細編集のコントロールイベントを一時的に停止(無駄な処理を省きたいため)
        If Not IsNothing(DetailEdit) Then
            If (DetailEdit.IsDisposed = False) Then
                ' The handlers are detached so the grid writes below are not taken as user edits.
                ' Removing a handler that is not attached, as in a nested call, does nothing.
                RemoveHandler DetailEdit.DgvBasic.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                RemoveHandler DetailEdit.DgvMod.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                RemoveHandler DetailEdit.DgvExt.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                RemoveHandler DetailEdit.DgvInfo.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                RemoveHandler DetailEdit.DgvUser.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
            End If
        End If

        ' メインフォーム→SPDバッファ(テンポラリ経由)
        For i = 0 To 511

            Dim hex As String = HexSpdTmp(i)

            ' Only bytes that differ from the buffer are written to the grids, which is why the
            ' grids must match HexSpdBuffer. Each changed byte fills the Hex, Bin and Asc cells of
            ' its row.
            If hex <> HexSpdBuffer(i) Then
                If Not IsNothing(DetailEdit) Then
                    If (DetailEdit.IsDisposed = False) Then
                        Dim byteNo As Integer = i
                        ' Byte ranges map to grids: 0-127 to DgvBasic, 128-255 to DgvMod, 256-319
                        ' to DgvExt, 320-383 to DgvInfo and 384-511 to DgvUser, with the row taken
                        ' from GetDgvRowIndex. Example: byte 0x143 (323) goes to DgvInfo row 3.
                        Select Case byteNo
                            Case Is < 0
                                ' Out of range error
                            Case 0 To 127
                                DetailEdit.DgvBasic.Item("HexBasic", GetDgvRowIndex(byteNo, "DgvBasic")).Value = hex
                                DetailEdit.DgvBasic.Item("BinBasic", GetDgvRowIndex(byteNo, "DgvBasic")).Value = LibConvert.Hex2Bin(hex)
                                DetailEdit.DgvBasic.Item("AscBasic", GetDgvRowIndex(byteNo, "DgvBasic")).Value = LibConvert.Hex2Ascii(hex)
                            Case 128 To 255
                                DetailEdit.DgvMod.Item("HexMod", GetDgvRowIndex(byteNo, "DgvMod")).Value = hex
                                DetailEdit.DgvMod.Item("BinMod", GetDgvRowIndex(byteNo, "DgvMod")).Value = LibConvert.Hex2Bin(hex)
                                DetailEdit.DgvMod.Item("AscMod", GetDgvRowIndex(byteNo, "DgvMod")).Value = LibConvert.Hex2Ascii(hex)
                            Case 256 To 319
                                DetailEdit.DgvExt.Item("HexExt", GetDgvRowIndex(byteNo, "DgvExt")).Value = hex
                                DetailEdit.DgvExt.Item("BinExt", GetDgvRowIndex(byteNo, "DgvExt")).Value = LibConvert.Hex2Bin(hex)
                                DetailEdit.DgvExt.Item("AscExt", GetDgvRowIndex(byteNo, "DgvExt")).Value = LibConvert.Hex2Ascii(hex)
                            Case 320 To 383
                                DetailEdit.DgvInfo.Item("HexInfo", GetDgvRowIndex(byteNo, "DgvInfo")).Value = hex
                                DetailEdit.DgvInfo.Item("BinInfo", GetDgvRowIndex(byteNo, "DgvInfo")).Value = LibConvert.Hex2Bin(hex)
                                DetailEdit.DgvInfo.Item("AscInfo", GetDgvRowIndex(byteNo, "DgvInfo")).Value = LibConvert.Hex2Ascii(hex)
                            Case 384 To 511
                                DetailEdit.DgvUser.Item("HexUser", GetDgvRowIndex(byteNo, "DgvUser")).Value = hex
                                DetailEdit.DgvUser.Item("BinUser", GetDgvRowIndex(byteNo, "DgvUser")).Value = LibConvert.Hex2Bin(hex)
                                DetailEdit.DgvUser.Item("AscUser", GetDgvRowIndex(byteNo, "DgvUser")).Value = LibConvert.Hex2Ascii(hex)
                            Case Else
                                ' Out of range error
                        End Select
                    End If
                End If
            End If

            ' Every byte is copied, changed or not, so afterwards the two arrays are equal. Crcs
            ' and the part-number step below then write some bytes into both arrays, which keeps
            ' them equal.
            HexSpdBuffer(i) = hex

        Next

        ' Year, Week, Serial number
        TbYearCode.Text = HexSpdBuffer(&H143)
        ' These assignments raise the boxes' TextChanged handlers when the text changes. Each
        ' handler writes its bytes back into HexSpdTmp and calls UpdateSpd again. The nested call
        ' finds the boxes already showing the same text, so no further event follows and the
        ' recursion ends one level down.
        TbWeekCode.Text = HexSpdBuffer(&H144)
        TbSerialNo.Text = HexSpdBuffer(&H145) + HexSpdBuffer(&H146) + HexSpdBuffer(&H147) + HexSpdBuffer(&H148)

        ' Part No.
        Dim charspd(19) As Char
        ' Builds the part number from bytes 0x149 to 0x15C. A 00 byte is skipped. A printable byte
        ' becomes its character. Any other byte shows as a space and is rewritten as 20 in both
        ' arrays. Example: 41 07 42 shows as A B and is stored as 41 20 42.
        Dim strAsc As String = ""
        For i = 0 To &H13
            If HexSpdBuffer(i + &H149) = "00" Then
                strAsc = strAsc + ""
            Else
                If LibConvert.Hex2Int(HexSpdBuffer(i + &H149)) >= &H20 And LibConvert.Hex2Int(HexSpdBuffer(i + &H149)) <= &H7E Then
                    strAsc = strAsc + LibConvert.Hex2Ascii(HexSpdBuffer(i + &H149))
                Else
                    ' 表示可能文字以外は空白になおすこと
                    strAsc = strAsc + " "
                    HexSpdBuffer(i + &H149) = "20"
                    HexSpdTmp(i + &H149) = "20"
                End If
            End If
        Next
        ' If this text differs from the box, TbPartNo_TextChanged re-encodes it from 0x149, so an
        ' inner 00 is closed up: 41 00 42 shows as AB and is stored back as 41 42 00.
        TbPartNo.Text = strAsc
        ' Manufacturer's ID
        TbManufacturersId.Text = HexSpdBuffer(320) + HexSpdBuffer(321)

        ' Bytes 2, 3 and 13 give the type, module and ECC text, and bytes 4, 13 and 12 give the
        ' size and rank text. Each helper writes its ModuleProp field directly.
        Hex2DdrStr(HexSpdBuffer(&H2))
        Hex2DimmStr(HexSpdBuffer(&H3))
        Hex2EccStr(HexSpdBuffer(&HD))
        Hex2Ddr4ModuleSize(HexSpdBuffer(&H4), HexSpdBuffer(&HD), HexSpdBuffer(&HC))

        ' DDR4 Frequency 
        Dim strFreqTemp As String = LibCalc.Hex2FreqStr(HexSpdBuffer(&H12), HexSpdBuffer(&H7D))
        ' An empty frequency from Hex2FreqStr shows as 0000, and a space is added to every value
        ' before it is stored.
        If strFreqTemp = "" Then
            strFreqTemp = "0000 "
        End If
        Me.ModuleProp.StrFreq = strFreqTemp & " "

        ' tAA
        Dim strTaaTemp As String = LibCalc.Hex2TxxStr(HexSpdBuffer(24), HexSpdBuffer(123), LibCalc.PLAIN, "tAA")
        ' Each timing falls back to (N/A) when LibCalc returns an empty string.
        If strTaaTemp = "" Then
            strTaaTemp = "(N/A)"
        End If
        Me.ModuleProp.StrTaa = strTaaTemp

        ' tRCD
        Dim strTrcdTemp As String = LibCalc.Hex2TxxStr(HexSpdBuffer(25), HexSpdBuffer(122), LibCalc.PLAIN, "tRCD")
        If strTrcdTemp = "" Then
            strTrcdTemp = "(N/A)"
        End If
        Me.ModuleProp.StrTrcd = strTrcdTemp

        ' tRP
        Dim strTrpTemp As String = LibCalc.Hex2TxxStr(HexSpdBuffer(26), HexSpdBuffer(121), LibCalc.PLAIN, "tRP")
        If strTrpTemp = "" Then
            strTrpTemp = "(N/A)"
        End If
        Me.ModuleProp.StrTrp = strTrpTemp

        ' tRAS
        Dim strTrasTemp As String = LibCalc.Hex2TrasStr(HexSpdBuffer(27), HexSpdBuffer(28), LibCalc.PLAIN)
        If strTrasTemp = "" Then
            strTrasTemp = "(N/A)"
        End If
        Me.ModuleProp.StrTras = strTrasTemp

        ' 3つのCRC値を計算
        Crcs()

        ' Crcs has already run after the copy loop, so the CRC bytes it stores are in HexSpdBuffer
        ' and ModuleProp by the time UpdateText draws the summary.
        ModuleProp.UpdateText()

        ' The SubOc boxes are refreshed from the buffer whenever SubOc is open. Profile 0 reads
        ' the base bytes, XMP_PRO1 reads bytes from 393 upward, and XMP_PRO2 uses the same layout
        ' 47 bytes later: 396 and 443, 401 and 448, 431 and 478.
        If Not IsNothing(SubOc) Then
            If (SubOc.IsDisposed = False) Then

                ' Byte 386 is set first, because XmpControls enables or disables the profile boxes
                ' from the Enabled check boxes that SetByte386Controls sets.
                SetByte386Controls(HexSpdBuffer(386))
                XmpControls()

                SetVddControls(393, HexSpdBuffer(393))
                SetVddControls(440, HexSpdBuffer(440))

                SubOc.TbFreq0.Text = LibCalc.Hex2FreqStr(HexSpdBuffer(18), HexSpdBuffer(125))
                SubOc.TbFreq1.Text = LibCalc.Hex2FreqStr(HexSpdBuffer(396), HexSpdBuffer(431))
                SubOc.TbFreq2.Text = LibCalc.Hex2FreqStr(HexSpdBuffer(443), HexSpdBuffer(478))

                SubOc.TbTaa0.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(24), HexSpdBuffer(123), LibCalc.PLAIN, "tAA")
                SubOc.TbTaa1.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(401), HexSpdBuffer(430), LibCalc.XMP_PRO1, "tAA")
                SubOc.TbTaa2.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(448), HexSpdBuffer(477), LibCalc.XMP_PRO2, "tAA")

                SubOc.TbTrcd0.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(25), HexSpdBuffer(122), LibCalc.PLAIN, "tRCD")
                SubOc.TbTrcd1.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(402), HexSpdBuffer(429), LibCalc.XMP_PRO1, "tRCD")
                SubOc.TbTrcd2.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(449), HexSpdBuffer(476), LibCalc.XMP_PRO2, "tRCD")

                SubOc.TbTrp0.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(26), HexSpdBuffer(121), LibCalc.PLAIN, "tRP")
                SubOc.TbTrp1.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(403), HexSpdBuffer(428), LibCalc.XMP_PRO1, "tRP")
                SubOc.TbTrp2.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(450), HexSpdBuffer(475), LibCalc.XMP_PRO2, "tRP")

                SubOc.TbTras0.Text = LibCalc.Hex2TrasStr(HexSpdBuffer(27), HexSpdBuffer(28), LibCalc.PLAIN)
                SubOc.TbTras1.Text = LibCalc.Hex2TrasStr(HexSpdBuffer(404), HexSpdBuffer(405), LibCalc.XMP_PRO1)
                SubOc.TbTras2.Text = LibCalc.Hex2TrasStr(HexSpdBuffer(451), HexSpdBuffer(452), LibCalc.XMP_PRO2)

                SubOc.TbTrc0.Text = LibCalc.Hex2TrcStr(HexSpdBuffer(27), HexSpdBuffer(29), HexSpdBuffer(120), LibCalc.PLAIN)
                SubOc.TbTrc1.Text = LibCalc.Hex2TrcStr(HexSpdBuffer(404), HexSpdBuffer(406), HexSpdBuffer(427), LibCalc.XMP_PRO1)
                SubOc.TbTrc2.Text = LibCalc.Hex2TrcStr(HexSpdBuffer(451), HexSpdBuffer(453), HexSpdBuffer(474), LibCalc.XMP_PRO2)

                SubOc.TbTrfc1_0.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(31), HexSpdBuffer(30), LibCalc.PLAIN)
                SubOc.TbTrfc1_1.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(408), HexSpdBuffer(407), LibCalc.XMP_PRO1)
                SubOc.TbTrfc1_2.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(455), HexSpdBuffer(454), LibCalc.XMP_PRO2)

                SubOc.TbTrfc2_0.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(33), HexSpdBuffer(32), LibCalc.PLAIN)
                SubOc.TbTrfc2_1.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(410), HexSpdBuffer(409), LibCalc.XMP_PRO1)
                SubOc.TbTrfc2_2.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(457), HexSpdBuffer(456), LibCalc.XMP_PRO2)

                SubOc.TbTrfc4_0.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(35), HexSpdBuffer(34), LibCalc.PLAIN)
                SubOc.TbTrfc4_1.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(412), HexSpdBuffer(411), LibCalc.XMP_PRO1)
                SubOc.TbTrfc4_2.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(459), HexSpdBuffer(458), LibCalc.XMP_PRO2)

                SubOc.TbTfaw0.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(36), HexSpdBuffer(37), LibCalc.PLAIN)
                SubOc.TbTfaw1.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(413), HexSpdBuffer(414), LibCalc.XMP_PRO1)
                SubOc.TbTfaw2.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(460), HexSpdBuffer(461), LibCalc.XMP_PRO2)

                SubOc.TbTrrds0.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(38), HexSpdBuffer(119), LibCalc.PLAIN, "")
                SubOc.TbTrrds1.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(415), HexSpdBuffer(426), LibCalc.XMP_PRO1, "")
                SubOc.TbTrrds2.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(462), HexSpdBuffer(473), LibCalc.XMP_PRO2, "")

                SubOc.TbTrrdl0.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(39), HexSpdBuffer(118), LibCalc.PLAIN, "")
                SubOc.TbTrrdl1.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(416), HexSpdBuffer(425), LibCalc.XMP_PRO1, "")
                SubOc.TbTrrdl2.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(463), HexSpdBuffer(472), LibCalc.XMP_PRO2, "")

                SubOc.TbTccdl0.Text = LibCalc.Hex2TxxStr(HexSpdBuffer(40), HexSpdBuffer(117), LibCalc.PLAIN, "")

                SubOc.TbTwr0.Text = LibCalc.Hex2Txx2Str(HexSpdBuffer(41), HexSpdBuffer(42), LibCalc.PLAIN)
                ' TbTwtrs0 and TbTwtrl0 share byte 43 and differ in their second byte and in the
                ' Boolean passed.
                SubOc.TbTwtrs0.Text = LibCalc.Hex2TwtrStr(HexSpdBuffer(43), HexSpdBuffer(44), True)
                SubOc.TbTwtrl0.Text = LibCalc.Hex2TwtrStr(HexSpdBuffer(43), HexSpdBuffer(45), False)

            End If
        End If

        If Not IsNothing(CasLatencies) Then
            If (CasLatencies.IsDisposed = False) Then

                ' Refreshes the CAS check boxes for the profile CasLatencies is showing. A
                ' ProfileNo other than these three leaves them as they are.
                If CasLatencies.ProfileNo = LibCalc.PLAIN Then
                    LoadCheckState(LibCalc.PLAIN)
                End If

                If CasLatencies.ProfileNo = LibCalc.XMP_PRO1 Then
                    LoadCheckState(LibCalc.XMP_PRO1)
                End If

                If CasLatencies.ProfileNo = LibCalc.XMP_PRO2 Then
                    LoadCheckState(LibCalc.XMP_PRO2)
                End If

            End If
        End If

        ' This re-attaches exactly what was removed at the top, so the two lists must stay the
        ' same. Only the outermost call does it: a call nested through a box's TextChanged would
        ' otherwise attach them while the outer call still writes the grids, and then once more.
        UpdateSpdDepth -= 1
        If Not IsNothing(DetailEdit) AndAlso UpdateSpdDepth = 0 Then
            If (DetailEdit.IsDisposed = False) Then
                ' コントロールイベントを再起動
                AddHandler DetailEdit.DgvBasic.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                AddHandler DetailEdit.DgvMod.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                AddHandler DetailEdit.DgvExt.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                AddHandler DetailEdit.DgvInfo.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
                AddHandler DetailEdit.DgvUser.CellValueChanged, AddressOf DetailEdit.Dgv_CellValueChanged
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows a byte in TbVdd1 for byte 393, or in TbVdd2 for any other byte (440 from UpdateSpd).
    ''' Hex2Bin gives eight characters with bit 7 first; bit 7 is a flag and bits 6-0 hold a number.
    ''' The box is emptied when the flag is 0 or the number exceeds 99. Example: 8C is 10001100,
    ''' flag 1 and 0001100 = 12, so the box shows 12.
    ''' </summary>
    Public Sub SetVddControls(ByVal byteNo As Integer, ByVal hexVal As String)

        Dim binVal As String = LibConvert.Hex2Bin(hexVal)
        Dim tbVdd As TextBox

        If byteNo = 393 Then
            tbVdd = SubOc.TbVdd1
        Else
            tbVdd = SubOc.TbVdd2
        End If

        Dim flag As String = Mid(binVal, 1, 1)
        Dim decVal As Integer = Convert.ToInt32(Mid(binVal, 2, 7), 2)
        Dim strVdd As String = decVal.ToString

        If flag = "0" Or decVal > 99 Then
            tbVdd.Text = ""
        Else
            tbVdd.Text = strVdd
        End If

    End Sub

    ''' <summary>
    ''' Sets the CAS check boxes from four bytes: 20-23 for PLAIN, 397-400 for XMP_PRO1 and 444-447
    ''' for XMP_PRO2. Bytes 20-23 are also used for any other profile number. The check boxes keep
    ''' the names CbByte20_Bit0 to CbByte23_Bit5 whatever the profile.
    ''' </summary>
    Public Sub LoadCheckState(ByVal profileNo As Integer)

        Dim byteNoA As Integer = 20
        Dim byteNoB As Integer = 21
        Dim byteNoC As Integer = 22
        Dim byteNoD As Integer = 23

        Select Case profileNo
            Case LibCalc.PLAIN
                byteNoA = 20
                byteNoB = 21
                byteNoC = 22
                byteNoD = 23
            Case LibCalc.XMP_PRO1
                byteNoA = 397
                byteNoB = 398
                byteNoC = 399
                byteNoD = 400
            Case LibCalc.XMP_PRO2
                byteNoA = 444
                byteNoB = 445
                byteNoC = 446
                byteNoD = 447
        End Select

        ' 該当バイトをビットマップ(16進数->2進数)に
        Dim strBinMap1 As String = LibConvert.Hex2Bin(HexSpdBuffer(byteNoA))
        Dim strBinMap2 As String = LibConvert.Hex2Bin(HexSpdBuffer(byteNoB))
        Dim strBinMap3 As String = LibConvert.Hex2Bin(HexSpdBuffer(byteNoC))
        Dim strBinMap4 As String = LibConvert.Hex2Bin(HexSpdBuffer(byteNoD))

        Dim i As Integer
        Dim bytechecker As Integer
        Dim ctlname As Control()


        For i = 0 To 7
            ' Bit i is character 8 - i of the Hex2Bin text, since bit 7 comes first. Example: 0D
            ' is 00001101, which checks Bit0, Bit2 and Bit3 and clears the rest. Find also
            ' searches nested controls.
            bytechecker = Integer.Parse(Mid(strBinMap1, 8 - i, 1))
            ctlname = CasLatencies.TlpClSupports.Controls.Find("CbByte20_Bit" + i.ToString, True)
            If bytechecker = 1 Then
                DirectCast(ctlname(0), CheckBox).Checked = True
            Else
                DirectCast(ctlname(0), CheckBox).Checked = False
            End If
        Next

        For i = 0 To 7
            bytechecker = Integer.Parse(Mid(strBinMap2, 8 - i, 1))
            ctlname = CasLatencies.TlpClSupports.Controls.Find("CbByte21_Bit" + i.ToString, True)
            If bytechecker = 1 Then
                DirectCast(ctlname(0), CheckBox).Checked = True
            Else
                DirectCast(ctlname(0), CheckBox).Checked = False
            End If
        Next

        For i = 0 To 7
            bytechecker = Integer.Parse(Mid(strBinMap3, 8 - i, 1))
            ctlname = CasLatencies.TlpClSupports.Controls.Find("CbByte22_Bit" + i.ToString, True)
            If bytechecker = 1 Then
                DirectCast(ctlname(0), CheckBox).Checked = True
            Else
                DirectCast(ctlname(0), CheckBox).Checked = False
            End If
        Next

        ' Only bits 0-5 of the fourth byte have boxes. Bit 7 drives the high-range box below, and
        ' bit 6 is not read.
        For i = 0 To 5
            bytechecker = Integer.Parse(Mid(strBinMap4, 8 - i, 1))
            ctlname = CasLatencies.TlpClSupports.Controls.Find("CbByte23_Bit" + i.ToString, True)
            If bytechecker = 1 Then
                DirectCast(ctlname(0), CheckBox).Checked = True
            Else
                DirectCast(ctlname(0), CheckBox).Checked = False
            End If
        Next

        ' 高レンジチェックボックスの設定
        Dim rangeChk As Integer
        rangeChk = Integer.Parse(Mid(strBinMap4, 1, 1))
        If rangeChk = 1 Then
            CasLatencies.CbHighRange.Checked = True
        Else
            CasLatencies.CbHighRange.Checked = False
        End If

        ' High Rangeのラジオボタン制御用に配列を初期化
        CasLatencies.Range = rangeChk
        ' Range is set first, and LoadCLRangeStr is then called with it in place.
        CasLatencies.LoadCLRangeStr()

    End Sub

    ''' <summary>
    ''' Spreads byte 386 over the SubOc controls. Bit 0 checks CbEnabled1 and bit 1 checks
    ''' CbEnabled2. Bits 3-2 plus one go to CbDpc1 and bits 5-4 plus one go to CbDpc2, giving 1 to
    ''' 4. Example: 25 is 00100101, so CbEnabled1 is checked, CbEnabled2 is cleared, CbDpc1 shows 2
    ''' and CbDpc2 shows 3.
    ''' </summary>
    Public Sub SetByte386Controls(ByVal hexVal As String)

        Dim binVal As String = LibConvert.Hex2Bin(hexVal)

        ' Set Enabled checkbox state
        Dim tStr As String = Mid(binVal, 8, 1)
        If tStr = "1" Then
            SubOc.CbEnabled1.Checked = True
        Else
            SubOc.CbEnabled1.Checked = False
        End If
        tStr = Mid(binVal, 7, 1)
        If tStr = "1" Then
            SubOc.CbEnabled2.Checked = True
        Else
            SubOc.CbEnabled2.Checked = False
        End If

        ' Set DPC combobox
        Dim iVal As Integer = Convert.ToInt32(Mid(binVal, 5, 2), 2) + 1
        Dim sVal As String = iVal.ToString
        If (iVal > 4) Then
            sVal = ""
        Else
            ' pass
        End If
        SubOc.CbDpc1.Text = sVal

        iVal = Convert.ToInt32(Mid(binVal, 3, 2), 2) + 1
        sVal = iVal.ToString
        If (iVal > 4) Then
            sVal = ""
        Else
            ' pass
        End If
        SubOc.CbDpc2.Text = sVal

    End Sub

    ''' <summary>
    ''' Enables the profile controls from the two Enabled boxes, and profile 2 depends on profile 1.
    ''' With CbEnabled1 clear, CbEnabled2 is cleared too and both sets are disabled. With CbEnabled1
    ''' checked, set 1 is enabled and set 2 follows CbEnabled2. It reads the boxes, so it must run
    ''' after SetByte386Controls.
    ''' </summary>
    Public Sub XmpControls()

        Dim xmpPro1Enabled As Boolean = SubOc.CbEnabled1.Checked
        Dim xmpPro2Enabled As Boolean = SubOc.CbEnabled2.Checked

        If xmpPro1Enabled = False Then
            SubOc.CbEnabled2.Checked = False

            SubOc.BtnCopy1.Enabled = False
            SubOc.BtnCopy2.Enabled = False

            SubOc.CbDpc1.Enabled = False
            SubOc.CbDpc2.Enabled = False

            SubOc.TbFreq1.Enabled = False
            SubOc.TbFreq2.Enabled = False
            SubOc.TbTaa1.Enabled = False
            SubOc.TbTaa2.Enabled = False
            SubOc.TbTrcd1.Enabled = False
            SubOc.TbTrcd2.Enabled = False
            SubOc.TbTrp1.Enabled = False
            SubOc.TbTrp2.Enabled = False
            SubOc.TbTras1.Enabled = False
            SubOc.TbTras2.Enabled = False

            SubOc.TbVdd1.Enabled = False
            SubOc.TbVdd2.Enabled = False

            SubOc.BtnCas1.Enabled = False
            SubOc.BtnCas2.Enabled = False

            SubOc.TbTrc1.Enabled = False
            SubOc.TbTrc2.Enabled = False
            SubOc.TbTrfc1_1.Enabled = False
            SubOc.TbTrfc1_2.Enabled = False
            SubOc.TbTrfc2_1.Enabled = False
            SubOc.TbTrfc2_2.Enabled = False
            SubOc.TbTrfc4_1.Enabled = False
            SubOc.TbTrfc4_2.Enabled = False
            SubOc.TbTfaw1.Enabled = False
            SubOc.TbTfaw2.Enabled = False
            SubOc.TbTrrds1.Enabled = False
            SubOc.TbTrrds2.Enabled = False
            SubOc.TbTrrdl1.Enabled = False
            SubOc.TbTrrdl2.Enabled = False

        ElseIf xmpPro1Enabled = True Then

            SubOc.BtnCopy1.Enabled = True
            SubOc.CbDpc1.Enabled = True
            SubOc.TbFreq1.Enabled = True
            SubOc.TbTaa1.Enabled = True
            SubOc.TbTrcd1.Enabled = True
            SubOc.TbTrp1.Enabled = True
            SubOc.TbTras1.Enabled = True

            SubOc.TbVdd1.Enabled = True

            SubOc.BtnCas1.Enabled = True

            SubOc.TbTrc1.Enabled = True
            SubOc.TbTrfc1_1.Enabled = True
            SubOc.TbTrfc2_1.Enabled = True
            SubOc.TbTrfc4_1.Enabled = True
            SubOc.TbTfaw1.Enabled = True
            SubOc.TbTrrds1.Enabled = True
            SubOc.TbTrrdl1.Enabled = True

            If xmpPro2Enabled = True Then

                SubOc.BtnCopy2.Enabled = True
                SubOc.CbDpc2.Enabled = True
                SubOc.TbFreq2.Enabled = True
                SubOc.TbTaa2.Enabled = True
                SubOc.TbTrcd2.Enabled = True
                SubOc.TbTrp2.Enabled = True
                SubOc.TbTras2.Enabled = True

                SubOc.TbVdd2.Enabled = True

                SubOc.BtnCas2.Enabled = True

                SubOc.TbTrc2.Enabled = True
                SubOc.TbTrfc1_2.Enabled = True
                SubOc.TbTrfc2_2.Enabled = True
                SubOc.TbTrfc4_2.Enabled = True
                SubOc.TbTfaw2.Enabled = True
                SubOc.TbTrrds2.Enabled = True
                SubOc.TbTrrdl2.Enabled = True

            Else

                SubOc.BtnCopy2.Enabled = False
                SubOc.CbDpc2.Enabled = False
                SubOc.TbFreq2.Enabled = False
                SubOc.TbTaa2.Enabled = False
                SubOc.TbTrcd2.Enabled = False
                SubOc.TbTrp2.Enabled = False
                SubOc.TbTras2.Enabled = False

                SubOc.TbVdd2.Enabled = False

                SubOc.BtnCas2.Enabled = False

                SubOc.TbTrc2.Enabled = False
                SubOc.TbTrfc1_2.Enabled = False
                SubOc.TbTrfc2_2.Enabled = False
                SubOc.TbTrfc4_2.Enabled = False
                SubOc.TbTfaw2.Enabled = False
                SubOc.TbTrrds2.Enabled = False
                SubOc.TbTrrdl2.Enabled = False

            End If

        End If

    End Sub

    ''' <summary>
    ''' Maps an SPD byte number to its row in the named grid by subtracting the grid's first byte:
    ''' 0, 128, 256, 320, or 384 for any other name. Example: byte 330 in DgvInfo is row 10. The
    ''' caller must pass a byte inside that grid's range.
    ''' </summary>
    Public Function GetDgvRowIndex(ByVal byteNo As Integer, ByVal dgvName As String) As Integer
        Dim rowIndex As Integer

        Select Case dgvName

            Case "DgvBasic"
                rowIndex = byteNo
            Case "DgvMod"
                rowIndex = byteNo - 128
            Case "DgvExt"
                rowIndex = byteNo - 256
            Case "DgvInfo"
                rowIndex = byteNo - 320
            Case Else
                rowIndex = byteNo - 384

        End Select

        Return rowIndex

    End Function

    ''' <summary>
    ''' Inverse of GetDgvRowIndex: row 10 of DgvInfo is byte 330. Any name other than the four
    ''' listed is treated as DgvUser.
    ''' </summary>
    Public Function GetDgvByteNo(rowIndex As Integer, ByVal dgvName As String) As Integer
        Dim byteNo As Integer

        Select Case dgvName

            Case "DgvBasic"
                byteNo = rowIndex
            Case "DgvMod"
                byteNo = rowIndex + 128
            Case "DgvExt"
                byteNo = rowIndex + 256
            Case "DgvInfo"
                byteNo = rowIndex + 320
            Case Else
                byteNo = rowIndex + 384

        End Select

        Return byteNo
    End Function

#End Region

    ''' <summary>
    ''' Sets ModuleProp.StrDDR from byte 2. The match is on the exact text, so the hex must be two
    ''' upper-case digits; anything unlisted gives DDRx-.
    ''' </summary>
    Public Sub Hex2DdrStr(ByVal hexValue As String)

        Dim tmpStr As String

        Select Case hexValue
            Case Is = "02"
                tmpStr = "EDO "
            Case Is = "04"
                tmpStr = "SDRAM "
            Case Is = "05"
                tmpStr = "ROM "
            Case Is = "06"
                tmpStr = "DDR SGRAM "
            Case Is = "07"
                tmpStr = "DDR SDRAM "
            Case Is = "08"
                tmpStr = "DDR2-"
            Case Is = "09"
                tmpStr = "DDR2 FB-DIMM "
            Case Is = "0A"
                tmpStr = "DDR2 FB-DIMM PROBE "
            Case Is = "0B"
                tmpStr = "DDR3-"
            Case Is = "0C"
                tmpStr = "DDR4-"
            Case Is = "0E"
                tmpStr = "DDR4E-"
            Case Is = "0F"
                tmpStr = "LPDDR3-"
            Case Is = "10"
                tmpStr = "LPDDR4-"
            Case Else
                tmpStr = "DDRx-"
        End Select

        ModuleProp.StrDDR = tmpStr

    End Sub

    ''' <summary>
    ''' Compares all eight bits of byte 3, so a bit pattern not listed gives an empty type. Example:
    ''' 03 and 09 both give SO-DIMM.
    ''' </summary>
    Public Sub Hex2DimmStr(ByVal hexValue As String)

        Dim tmpStr As String
        Dim binStr As String = LibConvert.Hex2Bin(hexValue)

        Select Case True
            Case binStr = "00000001"
                tmpStr = "RDIMM "
            Case binStr = "00000010"
                tmpStr = "UDIMM "
            Case (binStr = "00000011" Or binStr = "00001001")
                tmpStr = "SO-DIMM "
            Case binStr = "00000100"
                tmpStr = "LRDIMM "
            Case binStr = "00001000"
                tmpStr = "SO-RDIMM "
            Case binStr = "10010001"
                tmpStr = "NVDIMM RDIMM "
            Case binStr = "10010100"
                tmpStr = "NVDIMM LRDIMM "
            Case Else
                tmpStr = ""
        End Select

        ModuleProp.StrDimmType = tmpStr

    End Sub

    Public Sub Hex2EccStr(ByVal hexVal As String)
        Dim tmpString As String = ""
        Dim binVal As String = LibConvert.Hex2Bin(hexVal)
        ' The ECC text depends on bit 3 alone, which is character 5 of the bit string. Example: 0B
        ' is 00001011, which has bit 3 set, so ECC is shown.
        Dim bitCheck As String = Mid(binVal, 5, 1)

        If bitCheck = "1" Then
            tmpString = "ECC "
        End If

        ModuleProp.StrEcc = tmpString

    End Sub

#Region "DDR4 Module Size(MB or GB) Function"

    ''' <summary>
    ''' Calculates module size for DDR4
    ''' </summary>
    ''' <param name="hexByte04"></param>
    ''' <param name="hexByte13"></param>
    ''' <param name="hexByte12"></param>
    ''' <remarks></remarks>
    Public Sub Hex2Ddr4ModuleSize( _
            ByVal hexByte04 As String, _
            ByVal hexByte13 As String, _
            ByVal hexByte12 As String _
        )

        ' The capacity code is the low hex digit of byte 4; the high digit is ignored. The
        ' bus-width code is bits 2-0 of byte 13, the rank code bits 5-3 of byte 12 and the
        ' device-width code bits 2-0 of byte 12. Example: byte 4 = 45, byte 13 = 03 and byte 12 =
        ' 01 give codes 5, 3, 0 and 1, which GetDdr4ModuleSize turns into 8192, shown as 8GB.
        Dim sdramCapacity As Integer = Convert.ToInt32(Strings.Right(hexByte04, 1), 16)
        Dim primBusWidth As Integer = Convert.ToInt32(Strings.Right(LibConvert.Hex2Bin(hexByte13), 3), 2) ' 13ho no 7 3 ko [2:0]
        Dim hexBinByte12 As String = LibConvert.Hex2Bin(hexByte12)
        Dim strRanks As String = Mid(hexBinByte12, 3, 3) 'hexByte12 no 654 ko [5:3]
        Dim strSdramWidth As String = Mid(hexBinByte12, 6, 3)
        Dim ranks As Integer = Convert.ToInt32(strRanks, 2)
        Dim sdramWidth As Integer = Convert.ToInt32(strSdramWidth, 2)

        Dim simpleSize As Integer = GetDdr4ModuleSize(sdramCapacity, primBusWidth, sdramWidth, ranks)
        Dim strUnitSize As String

        ' 0 means a code outside the tables. Sizes from 1 to 1023 are shown in MB and larger ones
        ' in GB, divided as a Double, so 1536 becomes 1.5GB. A size of 64 or less leaves
        ' StrDensity unchanged.
        If simpleSize = 0 Then
            ModuleProp.StrDensity = "(Uknown Dimm Size) "
            Exit Sub
        ElseIf simpleSize < 1024 Then
            strUnitSize = (simpleSize).ToString & "MB "
        Else
            strUnitSize = (simpleSize / 1024).ToString & "GB "
        End If

        If simpleSize > 64 Then
            ModuleProp.StrDensity = strUnitSize
        End If

    End Sub

    ''' <summary>
    ''' Calculates module size in MB
    ''' </summary>
    Public Function GetDdr4ModuleSize( _
            ByVal sdramCapacity As Integer, _
            ByVal primBusWidth As Integer, _
            ByVal sdramWidth As Integer, _
            ByVal ranks As Integer _
        ) As Integer ' 1024 = 1GB

        ' Size in MB. The capacity table value is divided by 8, multiplied by the bus width (8,
        ' 16, 32 or 64), divided by the device width (4, 8, 16 or 32), then multiplied by ranks +
        ' 1. Example: code 5 gives 8192 / 8 = 1024, times 64 = 65536, divided by 8 = 8192, times
        ' one rank = 8192. A code outside any table returns 0 at once. As a side effect StrRankBit
        ' is set, here 1Rx8, when the result exceeds 64.
        Dim simpleSize As Integer

        Select Case sdramCapacity
            Case Is = 0 '256Mb (32MB)
                simpleSize = 256
            Case Is = 1 '512Mb  (64MB)
                simpleSize = 512
            Case Is = 2 '1Gb (128MB)
                simpleSize = 1024
            Case Is = 3 '2Gb (256MB)
                simpleSize = 2048
            Case Is = 4 '4Gb (512MB)
                simpleSize = 4096
            Case Is = 5 '8Gb (1GB)
                simpleSize = 8192
            Case 6 '16Gb (2GB)
                simpleSize = 16384
            Case 7 '32Gb (4GB)
                simpleSize = 32768
            Case 8 '12Gb (1.5GB)
                simpleSize = 12288
            Case 9 '24Gb (3GB)
                simpleSize = 24576
            Case Else
                Return 0 '(Unknown Dimm Size)
        End Select

        ' The table values are multiples of 256 and the divisors are powers of two up to 32, so
        ' every division here is exact even though the / operator yields a Double.
        simpleSize = simpleSize / 8

        Select Case primBusWidth
            Case Is = 0
                simpleSize = simpleSize * 8
            Case Is = 1
                simpleSize = simpleSize * 16
            Case Is = 2
                simpleSize = simpleSize * 32
            Case Is = 3
                simpleSize = simpleSize * 64
            Case Else
                Return 0 '(Unknown Dimm Size)
        End Select

        Dim sdramWidthShow As Integer
        Select Case sdramWidth
            Case Is = 0
                simpleSize = simpleSize / 4
                sdramWidthShow = "4"
            Case Is = 1
                simpleSize = simpleSize / 8
                sdramWidthShow = "8"
            Case Is = 2
                simpleSize = simpleSize / 16
                sdramWidthShow = "16"
            Case Is = 3
                simpleSize = simpleSize / 32
                sdramWidthShow = "32"
            Case Else
                Return 0 '(Unknown Dimm Size)
        End Select

        simpleSize = simpleSize * (ranks + 1)

        If simpleSize > 64 Then
            ModuleProp.StrRankBit = (ranks + 1).ToString & "Rx" & CStr(sdramWidthShow) & " "
        End If

        Return simpleSize

    End Function

#End Region

    ''' <summary>
    ''' Computes the two SPD checksums: one over bytes 0-127, stored in 126-127, and one over
    ''' 128-255, stored in 254-255, reading the checksum bytes themselves as 00. Each is a
    ''' bit-by-bit CRC with polynomial 0x1021 starting at 0. Data bits enter at the low end and the
    ''' two zero bytes flush them through, so the result equals the usual CRC-16 with that
    ''' polynomial and start value over bytes 0-125 or 128-253.
    ''' </summary>
    Private Sub Crcs()

        Dim hexstring As String = ""
        Dim crc_string As String = ""


        For k As Integer = 0 To 1           ' 2回ループ(0回目で0-125, 1回目で128-253のCRCを計算)

            crc_string = "0000"  ' initialize

            For i As Integer = 0 To 127   ' 128ループ

                ' The stored checksum bytes are read as 00, so the old checksum never feeds into
                ' the new one.
                Select Case k * 128 + i
                    Case 126, 127, 254, 255
                        hexstring = "00"
                    Case Else
                        hexstring = HexSpdBuffer(k * 128 + i)
                End Select

                ' Val reads the two hex digits through the &H prefix. The CRC is carried from byte
                ' to byte as four-digit hex text and read back with CLng.
                Dim bytValue As Integer = Val("&H" & hexstring)      ' 元になる値を1バイトの配列から１つ取り出す
                ' 値を設定(CRCの初期値)
                Dim intCRC As Long = CLng("&H" & crc_string)

                'Byteから1ビットづつシフトさせる
                For j As Byte = 0 To 7                               ' 8ループ
                    ' Shifts left one bit; a carry out of bit 15 is removed and the polynomial
                    ' 0x1021 is folded in.
                    intCRC = intCRC * 2
                    If intCRC >= &H10000 Then
                        intCRC = intCRC - &H10000
                        intCRC = intCRC Xor &H1021
                    End If

                    ' The data byte shifts the same way, top bit first, and the bit leaving it is
                    ' XORed into bit 0 of the CRC.
                    bytValue = bytValue * 2
                    If bytValue >= &H100 Then
                        bytValue = bytValue - &H100
                        intCRC = intCRC Xor &H1
                    End If

                Next j

                Dim tmpString As String = ""
                ' Hex drops leading zeros, so the CRC is padded back to four digits: A3 becomes
                ' 00A3. This keeps Left and Right below working on whole bytes.
                For tmpLen As Integer = 1 To 4 - Len(Hex(intCRC))
                    tmpString = tmpString & "0"
                Next
                crc_string = tmpString & Hex(intCRC)

            Next i

            ' The low byte comes first: CRC 1A2B stores 2B in byte 126 and 1A in byte 127, and the
            ' summary shows 2B1A.
            Dim crcLs As String = Strings.Right(crc_string, 2)
            Dim crcMs As String = Strings.Left(crc_string, 2)

            ' The bytes are written into both arrays, so the next UpdateSpd sees no difference at
            ' them and never redraws their grid cells. That is why the cells are set directly
            ' below.
            If k = 0 Then
                ' SPD CRC0
                HexSpdTmp(126) = crcLs
                HexSpdBuffer(126) = crcLs
                HexSpdTmp(127) = crcMs
                HexSpdBuffer(127) = crcMs
                ModuleProp.StrCRC0 = crcLs & crcMs
            Else
                ' SPD CRC1
                HexSpdTmp(254) = crcLs
                HexSpdBuffer(254) = crcLs
                HexSpdTmp(255) = crcMs
                HexSpdBuffer(255) = crcMs
                ModuleProp.StrCRC1 = crcLs & crcMs
            End If

        Next k

        ' The CRC bytes' Hex, Bin and Asc columns are written here. This runs while UpdateSpd has the
        ' grids' CellValueChanged handlers detached, so these writes do not come back as user
        ' edits.
        If Not IsNothing(DetailEdit) Then
            If (DetailEdit.IsDisposed = False) Then
                DetailEdit.DgvBasic.Item("HexBasic", GetDgvRowIndex(126, "DgvBasic")).Value = HexSpdBuffer(126)
                DetailEdit.DgvBasic.Item("HexBasic", GetDgvRowIndex(127, "DgvBasic")).Value = HexSpdBuffer(127)
                DetailEdit.DgvMod.Item("HexMod", GetDgvRowIndex(254, "DgvMod")).Value = HexSpdBuffer(254)
                DetailEdit.DgvMod.Item("HexMod", GetDgvRowIndex(255, "DgvMod")).Value = HexSpdBuffer(255)
                For Each byteNo As Integer In {126, 127}
                    DetailEdit.DgvBasic.Item("BinBasic", GetDgvRowIndex(byteNo, "DgvBasic")).Value = LibConvert.Hex2Bin(HexSpdBuffer(byteNo))
                    DetailEdit.DgvBasic.Item("AscBasic", GetDgvRowIndex(byteNo, "DgvBasic")).Value = LibConvert.Hex2Ascii(HexSpdBuffer(byteNo))
                    DetailEdit.DgvMod.Item("BinMod", GetDgvRowIndex(byteNo + 128, "DgvMod")).Value = LibConvert.Hex2Bin(HexSpdBuffer(byteNo + 128))
                    DetailEdit.DgvMod.Item("AscMod", GetDgvRowIndex(byteNo + 128, "DgvMod")).Value = LibConvert.Hex2Ascii(HexSpdBuffer(byteNo + 128))
                Next
            End If
        End If

    End Sub

#Region "設定値の永続化"

    ''' <summary>
    ''' Restores the run options from last_state.xml in the working directory. A missing file is
    ''' replaced by a default one. A file that fails to load is left as it is, and the designer
    ''' defaults stay. An absent element defaults to 0, or to 1 for the two masks, and text that is
    ''' not numeric becomes 0. Setting Checked raises CheckStateChanged when the value changes, so
    ''' switchEnabledState also runs for READ and RPS.
    ''' </summary>
    Private Sub CheckLastState()

        Dim strPath As String = "last_state.xml"

        If System.IO.File.Exists(strPath) Then

            ' last_stateからコントロールを本制御する
            Dim xmldoc As New Xml.XmlDocument
            Dim rootElem As Xml.XmlElement
            Dim nodeList As Xml.XmlNodeList

            ' With no resolver, Load fetches no external entity or DTD that the file names.
            xmldoc.XmlResolver = Nothing
            Try
                xmldoc.Load(strPath)
            Catch ex As Exception
                Exit Sub
            End Try

            rootElem = xmldoc.DocumentElement

            nodeList = rootElem.GetElementsByTagName("READ")
            Dim strRead As String = "0"
            If nodeList.Count > 0 Then
                strRead = nodeList.Item(0).InnerText
                If Not IsNumeric(strRead) Then
                    strRead = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("CWP")
            Dim strCwp As String = "0"
            If nodeList.Count > 0 Then
                strCwp = nodeList.Item(0).InnerText
                If Not IsNumeric(strCwp) Then
                    strCwp = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("WRITE")
            Dim strWrite As String = "0"
            If nodeList.Count > 0 Then
                strWrite = nodeList.Item(0).InnerText
                If Not IsNumeric(strWrite) Then
                    strWrite = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("VERIFY")
            Dim strVerify As String = "0"
            If nodeList.Count > 0 Then
                strVerify = nodeList.Item(0).InnerText
                If Not IsNumeric(strVerify) Then
                    strVerify = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("SWP")
            Dim strSwp As String = "0"
            If nodeList.Count > 0 Then
                strSwp = nodeList.Item(0).InnerText
                If Not IsNumeric(strSwp) Then
                    strSwp = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("RPS")
            Dim strRps As String = "0"
            If nodeList.Count > 0 Then
                strRps = nodeList.Item(0).InnerText
                If Not IsNumeric(strRps) Then
                    strRps = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("COUNTER")
            Dim strCtr As String = "0"
            If nodeList.Count > 0 Then
                strCtr = nodeList.Item(0).InnerText
                If Not IsNumeric(strCtr) Then
                    strCtr = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("INCREMENT")
            Dim strIncrement As String = "0"
            If nodeList.Count > 0 Then
                strIncrement = nodeList.Item(0).InnerText
                If Not IsNumeric(strIncrement) Then
                    strIncrement = "0"
                End If
            End If

            ' An absent mask element keeps the box as designed; a non-numeric one becomes 0 and
            ' clears the box below.
            nodeList = rootElem.GetElementsByTagName("VERIFYMASK")
            Dim strVrfyMsk As String = "1"
            If nodeList.Count > 0 Then
                strVrfyMsk = nodeList.Item(0).InnerText
                If Not IsNumeric(strVrfyMsk) Then
                    strVrfyMsk = "0"
                End If
            End If

            nodeList = rootElem.GetElementsByTagName("WRITEMASK")
            Dim strWrtMsk As String = "1"
            If nodeList.Count > 0 Then
                strWrtMsk = nodeList.Item(0).InnerText
                If Not IsNumeric(strWrtMsk) Then
                    strWrtMsk = "0"
                End If
            End If

            ' The load type, save type and SWP range are read only when their element is present;
            ' otherwise the field initialisers stand.
            nodeList = rootElem.GetElementsByTagName("LAST_FILE_LOAD_TYPE")
            If nodeList.Count > 0 Then
                Dim strLastLoad As String = nodeList.Item(0).InnerText
                Select Case strLastLoad
                    Case "CSV"
                        LastFileLoadType = "CSV"
                    Case Else
                        LastFileLoadType = "BIN"
                End Select
            End If

            nodeList = rootElem.GetElementsByTagName("LAST_FILE_SAVE_TYPE")
            If nodeList.Count > 0 Then
                Dim strLastSave As String = nodeList.Item(0).InnerText
                Select Case strLastSave
                    Case "CSV"
                        LastFileSaveType = "CSV"
                    Case Else
                        LastFileSaveType = "BIN"
                End Select
            End If

            nodeList = rootElem.GetElementsByTagName("SWP_RANGE")
            If nodeList.Count > 0 Then
                Dim strSwpRng As String = nodeList.Item(0).InnerText
                If System.Text.RegularExpressions.Regex.IsMatch(strSwpRng, "\d\d\d\d") Then
                    SwpRange = strSwpRng
                Else
                    SwpRange = "1111"
                End If
                ' Valid SWP range
            End If

            ' RPS is applied before READ. If both were saved as 1, the READ block runs last and
            ' leaves READ enabled and RPS disabled, with both boxes checked, so Run performs only
            ' READ.
            If Integer.Parse(strRps) = 1 Then
                CbRead1.Enabled = False
                CbCwp1.Enabled = False
                CbWrite1.Enabled = False
                CbVerify1.Enabled = False
                CbSwp1.Enabled = False

                CbRps1.Enabled = True
                CbRps1.Checked = True
            End If

            If Integer.Parse(strRead) = 1 Then
                CbRead1.Enabled = True
                CbCwp1.Enabled = False
                CbWrite1.Enabled = False
                CbVerify1.Enabled = False
                CbSwp1.Enabled = False
                CbRps1.Enabled = False

                CbRead1.Checked = True

            End If

            ' The other steps only set Checked. When READ or RPS was restored, these steps stay
            ' greyed and Run skips them.
            If Integer.Parse(strCwp) = 1 Then
                CbCwp1.Checked = True
            End If

            If Integer.Parse(strWrite) = 1 Then
                CbWrite1.Checked = True
            End If

            If Integer.Parse(strVerify) = 1 Then
                CbVerify1.Checked = True
            End If

            If Integer.Parse(strSwp) = 1 Then
                CbSwp1.Checked = True
            End If

            ' A counter of 0, or of 1000000000 and above, is not restored, so the box keeps its
            ' designer text. The 0 written into a default file therefore has no effect.
            If Integer.Parse(strCtr) > 0 And Integer.Parse(strCtr) < 1000000000 Then
                TbCounter1.Text = strCtr
            End If

            ' Likewise, the increment must be from 1 to 999 to be restored.
            If Integer.Parse(strIncrement) > 0 And Integer.Parse(strIncrement) < 1000 Then
                TbIncrement.Text = strIncrement
            End If

            ' Masks are only ever cleared here: any stored value other than 1 unchecks the box.
            If Integer.Parse(strVrfyMsk) <> 1 Then
                CbVerifyMask.Checked = False
            End If

            If Integer.Parse(strWrtMsk) <> 1 Then
                CbWriteMask.Checked = False
            End If

        Else
            'なかったらOFFをセットする
            SetLastState(0)
        End If

    End Sub

    ''' <summary>
    ''' Writes last_state.xml in the working directory, replacing any earlier file. allZero = 0 is
    ''' used when no file existed: it writes 0 for every step, the counter and the increment, and 1
    ''' for both masks. Otherwise the current boxes are written. The load type, save type and SWP
    ''' range come from the fields in both modes.
    ''' </summary>
    Private Sub SetLastState(Optional ByVal allZero As Integer = 1)

        Dim strPath As String = "last_state.xml"

        Dim xmlWriter As New Xml.XmlTextWriter(strPath, System.Text.Encoding.UTF8)

        ' インデント空け
        xmlWriter.Formatting = Xml.Formatting.Indented
        ' ルートWriting開始
        xmlWriter.WriteStartElement("root")

        ' Read要素設定
        xmlWriter.WriteStartElement("READ")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            ' Checked is compared with the form's own Enabled property, so a checked box gives 1
            ' while the form is enabled.
            If CbRead1.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Cwp要素設定
        xmlWriter.WriteStartElement("CWP")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            If CbCwp1.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Write要素設定
        xmlWriter.WriteStartElement("WRITE")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            If CbWrite1.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Verify要素設定
        xmlWriter.WriteStartElement("VERIFY")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            If CbVerify1.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Swp要素設定
        xmlWriter.WriteStartElement("SWP")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            If CbSwp1.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Rps要素設定
        xmlWriter.WriteStartElement("RPS")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            If CbRps1.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Counter要素設定
        xmlWriter.WriteStartElement("COUNTER")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            ' The counter and increment text are written as shown; CheckLastState checks their
            ' range when it reads them back.
            xmlWriter.WriteString(TbCounter1.Text)
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Increment要素設定
        xmlWriter.WriteStartElement("INCREMENT")
        If allZero = 0 Then
            xmlWriter.WriteString("0")
        Else
            xmlWriter.WriteString(TbIncrement.Text)
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Verify Mask要素設定
        xmlWriter.WriteStartElement("VERIFYMASK")
        If allZero = 0 Then
            xmlWriter.WriteString("1")
        Else
            If CbVerifyMask.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Write Mask要素設定
        xmlWriter.WriteStartElement("WRITEMASK")
        If allZero = 0 Then
            xmlWriter.WriteString("1")
        Else
            If CbWriteMask.Checked = Enabled Then
                xmlWriter.WriteString("1")
            Else
                xmlWriter.WriteString("0")
            End If
        End If
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Last file load type
        xmlWriter.WriteStartElement("LAST_FILE_LOAD_TYPE")
        xmlWriter.WriteString(LastFileLoadType)
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' Last file save type
        xmlWriter.WriteStartElement("LAST_FILE_SAVE_TYPE")
        xmlWriter.WriteString(LastFileSaveType)
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' SWP range
        xmlWriter.WriteStartElement("SWP_RANGE")
        xmlWriter.WriteString(SwpRange)
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' root要素閉じる
        xmlWriter.WriteEndElement()
        xmlWriter.Flush()

        ' ドキュメント全体を閉じる
        xmlWriter.Close()

    End Sub

#End Region

#Region "JEDEC Mode Form"

    Private Sub LinkBackToNormal_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles LinkBackToNormal.MouseHover
        LinkBackToNormal.LinkBehavior = LinkBehavior.NeverUnderline
    End Sub

    Private Sub LinkBackToNormal_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles LinkBackToNormal.MouseLeave
        LinkBackToNormal.LinkBehavior = LinkBehavior.AlwaysUnderline
    End Sub

    ''' <summary>
    ''' Leaves command-set mode for this session only: the panel is hidden and Run goes back to the
    ''' check boxes. command_set.txt stays in place, so the next start enters the mode again.
    ''' </summary>
    Private Sub LinkBackToNormal_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkBackToNormal.LinkClicked
        MsgBox(Messages.GetInfo(2005))
        ExtCmdSetMode = False
        PanelExtCmdSet.Size = New Size(0, 0)
        Messages.SetMessage(101, INFO, "")
    End Sub

    ''' <summary>
    ''' Reads command_set.txt as Shift_JIS, one command per line in the form NAME:CODE. Lines that
    ''' IsValidCmdSet rejects are skipped. So are lines without a colon, whose missing second field
    ''' throws inside the Try. Accepted lines are appended in file order, and any further
    ''' colon-separated fields are ignored. Example: WRITE:1 gives the entry {WRITE, 1}.
    ''' </summary>
    Private Sub ExtCmdSetFile2Array()

        Dim stReader As New System.IO.StreamReader("command_set.txt", System.Text.Encoding.GetEncoding("shift_jis"))
        Dim i As Integer
        Dim tmpStr As String()
        ReDim tmpStr(1)

        Do While stReader.Peek() > -1
            tmpStr = Split(stReader.ReadLine(), ":")
            Try
                If IsValidCmdSet(tmpStr(0), tmpStr(1)) Then
                    ' The outer array grows by one and keeps its earlier entries; the new entry
                    ' gets its own two-element array.
                    ReDim Preserve ExtCmdSetArray(i)
                    ReDim ExtCmdSetArray(i)(1)
                    ExtCmdSetArray(i)(0) = tmpStr(0)
                    ExtCmdSetArray(i)(1) = tmpStr(1)
                    i = i + 1
                End If
            Catch ex As Exception
            End Try
        Loop
        stReader.Close()

    End Sub

    ''' <summary>
    ''' Lists the commands one per line as NAME/criteria: and keeps the result in
    ''' strDefaultExtCmdSet. Example: READ:1 shows as READ/Can read SPD:. The last line has no
    ''' break, so splitting the text gives exactly one entry per command. With no accepted line,
    ''' ExtCmdSetArray is Nothing, the NullReferenceException is caught, and the box stays empty.
    ''' </summary>
    Private Sub ShowExtCmdSet()

        Dim i As Integer
        Dim tmpStr As String = ""

        Try
            For i = 0 To ExtCmdSetArray.Length - 1

                tmpStr = RtbExtCmdSet.Text
                Dim criteria As String = GetCriteria(ExtCmdSetArray(i)(0), ExtCmdSetArray(i)(1))
                tmpStr = tmpStr + ExtCmdSetArray(i)(0) + "/" + criteria + ":"
                If i < ExtCmdSetArray.Length - 1 Then
                    tmpStr = tmpStr + vbCrLf
                End If
                RtbExtCmdSet.Text = tmpStr
            Next
        Catch ex As NullReferenceException
        End Try
        strDefaultExtCmdSet = tmpStr

    End Sub

    ''' <summary>
    ''' Accepts only the six command names. RPS takes the codes 0, 1 or 2 and the others 0 or 1,
    ''' matching the codes RunExtCmd returns.
    ''' </summary>
    Private Function IsValidCmdSet(cmdStr As String, statStr As String) As Boolean
        Select Case cmdStr
            Case "READ", "CWP", "WRITE", "VERIFY", "SWP", "RPS"
            Case Else
                Return False
        End Select

        If cmdStr = "RPS" Then
            Select Case statStr
                Case "0", "1", "2"
                    Return True
                Case Else
                    Return False
            End Select

        Else
            Select Case statStr
                Case "0", "1"
                    Return True
                Case Else
                    Return False
            End Select
        End If
    End Function

    ''' <summary>
    ''' Returns the text shown after a command name for its expected code; a code not listed gives
    ''' an empty string.
    ''' </summary>
    Private Function GetCriteria(ByVal cmdStr As String, ByVal statStr As String) As String

        If cmdStr = "READ" Then
            If statStr = "1" Then
                Return "Can read SPD"
            ElseIf statStr = "0" Then
                Return "Cannot read SPD"
            Else
                Return ""
            End If

        ElseIf cmdStr = "CWP" Then
            If statStr = "1" Then
                Return "Can clear write protect"
            ElseIf statStr = "0" Then
                Return "Cannot Clear write protect"
            Else
                Return ""
            End If

        ElseIf cmdStr = "WRITE" Then
            If statStr = "1" Then
                Return "Can write SPD"
            ElseIf statStr = "0" Then
                Return "Cannot write SPD"
            Else
                Return ""
            End If

        ElseIf cmdStr = "VERIFY" Then
            If statStr = "1" Then
                Return "Not find any differece"
            ElseIf statStr = "0" Then
                Return "Find difference(s)"
            Else
                Return ""
            End If

        ElseIf cmdStr = "SWP" Then
            If statStr = "1" Then
                Return "Can set write protect"
            ElseIf statStr = "0" Then
                Return "Cannot set write protect"
            Else
                Return ""
            End If

        ElseIf cmdStr = "RPS" Then
            If statStr = "1" Then
                Return "Is protected"
            ElseIf statStr = "2" Then
                Return "Is not protected"
            ElseIf statStr = "0" Then
                Return "Cannot read protect status"
            Else
                Return ""
            End If
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Runs every listed command in order, even after a mismatch, and marks each line PASS or FAIL
    ''' by comparing RunExtCmd's code with the expected one. The text box is first reset to the list
    ''' without marks. The run ends in PASS only when every code matched.
    ''' </summary>
    Private Sub RunExtCmdSet()
        'フラグセット
        RtbExtCmdSet.Text = strDefaultExtCmdSet
        Dim isTestPass As Boolean = True
        Dim resultCode As Integer = 0
        Dim i As Integer
        Dim j As Integer
        Dim currentStr As String = Nothing
        Dim splitted() As String = Nothing
        Dim rtbIndex As Integer = 0

        Try
            ' ExtCmdSetArray is Nothing when the file had no valid line, which is the
            ' NullReferenceException caught below, as in ShowExtCmdSet.
            For i = 0 To ExtCmdSetArray.Length - 1
                'コマンドループ
                resultCode = RunExtCmd(ExtCmdSetArray(i)(0))

                currentStr = RtbExtCmdSet.Text
                ' RichTextBox keeps line breaks as LF alone, even though ShowExtCmdSet wrote CRLF.
                ' Splitting on vbLf gives one entry per command, and entry i belongs to command i.
                ' Mono's RichTextBox keeps the CR as well, so it is dropped first.
                splitted = Split(Replace(currentStr, vbCr, ""), vbLf)

                ' The codes are compared as text. A WRITE line expecting 1 whose write fails gets
                ' code 0, so its line becomes WRITE/Can write SPD:FAIL and the run is marked
                ' failed.
                If resultCode.ToString <> ExtCmdSetArray(i)(1) Then
                    isTestPass = False
                    splitted(i) = splitted(i) + "FAIL"
                Else
                    splitted(i) = splitted(i) + "PASS"
                End If

                ' The lines are joined again with CRLF, and rtbIndex records where line i ends, so
                ' the caret goes after the mark just added.
                currentStr = ""
                For j = 0 To splitted.Length - 1
                    If j < splitted.Length - 1 Then
                        currentStr = currentStr & splitted(j) & vbCrLf
                    Else
                        currentStr = currentStr & splitted(j)
                    End If
                    If j = i Then
                        rtbIndex = currentStr.Length
                    End If
                Next
                RtbExtCmdSet.Text = currentStr
                RtbExtCmdSet.Focus()
                RtbExtCmdSet.ScrollToCaret()
                RtbExtCmdSet.Refresh()
                RtbExtCmdSet.SelectionStart = rtbIndex

            Next
        Catch ex As NullReferenceException
        End Try

        'ループ完了後 true ならPASS, false ならFAIL を返す
        If isTestPass Then
            RunState.State = LibRunState.PASS
        Else
            RunState.State = LibRunState.FAIL
        End If

    End Sub

    ''' <summary>
    ''' Runs one command and turns its outcome into the code compared with the file: 1 or 0 for
    ''' success or failure, and for RPS 1, 2 or 0. IsValidCmdSet lets only the six names through, so
    ''' Case Else means RPS.
    ''' </summary>
    Private Function RunExtCmd(ByVal cmdStr As String) As Integer

        Select Case cmdStr
            Case "READ"
                If OperateSpd.ReadMemory(UPDATE_STATUS) Then
                    Return 1
                Else
                    Return 0
                End If

            Case "CWP"
                ' Unlike READ here and every step in Run, this step and the next three pass True
                ' as the status argument.
                If OperateSpd.ClearWriteProtect(True) Then
                    Return 1
                Else
                    Return 0
                End If

            Case "WRITE"
                Dim maskWrite As Boolean = CbWriteMask.Checked
                If OperateSpd.WriteMemory(maskWrite, True) Then
                    ' A successful WRITE advances the serial as Run does, with caller flag 1.
                    SerialIncrement(1)
                    Return 1
                Else
                    Return 0
                End If
            Case "VERIFY"
                Dim maskVerify = CbVerifyMask.Checked
                If OperateSpd.VerifyMemory(maskVerify, True) Then
                    Return 1
                Else
                    Return 0
                End If
            Case "SWP"
                If OperateSpd.SetWriteProtect(True) Then
                    Return 1
                Else
                    Return 0
                End If
            Case Else '(蛇足)Case "RPS"
                Select Case OperateSpd.ReadProtectStatus(False, False)
                    Case RPS_ENABLED
                        Return 1
                    Case RPS_DISABLED
                        Return 2
                    Case Else
                        Return 0 'RPS_UNKNOWN
                End Select
        End Select

    End Function

    Private Sub LblSwpRange_MouseLeave(sender As Object, e As EventArgs) Handles LblSwpRange.MouseLeave
        LblSwpRange.LinkBehavior = LinkBehavior.AlwaysUnderline
    End Sub

    Private Sub LblSwpRange_MouseHover(sender As Object, e As EventArgs) Handles LblSwpRange.MouseHover
        LblSwpRange.LinkBehavior = LinkBehavior.NeverUnderline
    End Sub

    ''' <summary>
    ''' ShowDialog blocks MainForm until the range window closes.
    ''' </summary>
    Private Sub LblSwpRange_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LblSwpRange.LinkClicked
        My.Forms.ProtectRange.ShowDialog()
    End Sub

#End Region

    ''' <summary>
    ''' Any text other than exactly 0 - Not Protect maps to 1.
    ''' </summary>
    Public Function CbStr2ZeroOne(ByVal cbStr As String) As String
        If cbStr = "0 - Not Protect" Then
            Return "0"
        Else
            Return "1"
        End If

    End Function

    ''' <summary>
    ''' Any value other than 0 maps to 1 - Protect, the reverse of CbStr2ZeroOne.
    ''' </summary>
    Public Function ZeroOne2CbStr(ByVal zeroOne As String) As String

        If zeroOne = "0" Then
            Return "0 - Not Protect"
        Else
            Return "1 - Protect"
        End If

    End Function

#Region "少しでも負荷を軽くしたいから仲間ハズレにしてるUtil関数"

    ''' <summary>
    ''' 既に起動しているかチェックし、実行中の場合 TRUE を返す
    ''' </summary>
    ''' <returns></returns>
    Private Function PrevInstance() As Boolean

        ' The count includes this process, so a value above 1 means another copy is running.
        Dim tKencheck As Integer = Process.GetProcessesByName( _
                                 Process.GetCurrentProcess.ProcessName).Length
        ' Mono names another copy after its runtime, so such processes' command lines are read too.
        For Each p In Process.GetProcessesByName("mono-sgen")
            If IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains(Process.GetCurrentProcess.ProcessName & ".exe") Then tKencheck += 1
        Next

        If tKencheck > 1 Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region


End Class
