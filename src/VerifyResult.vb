''' <summary>
''' Shows 512 SPD bytes in a grid, pairing each row's text from five embedded resource tables with
''' either the buffer hex alone or a buffer/target pair from a verify run. State picks the mode:
''' READY shows only the buffer, while other states read MainForm.VerifyResult. WITH_ERRORS also
''' marks mismatches red and enables a toggle between all rows and mismatches only. FullLoad builds
''' StrArray and ErrorsLoad reuses it, so the full load must run first.
''' </summary>
Public Class VerifyResult

    Private LibConvert As New LibConvert
    Const READ_BUFFER As Boolean = True
    Const VERIFY_BUFFER As Boolean = False

    ''' <summary>
    ''' There is one split resource line per SPD byte. Columns 0 and 1 go to the grid unchanged,
    ''' column 3 holds the buffer hex and column 4 holds the target hex.
    ''' </summary>
    Dim StrArray(511)() As String

    Const READY As Integer = 1
    Const NO_ERRORS As Integer = 2
    Const WITH_ERRORS As Integer = 3
    ''' <summary>
    ''' State is copied once when the form is created, so later changes to
    ''' LibStatus.VerifyResultStatus do not reach an open form.
    ''' </summary>
    Dim State As Integer = LibStatus.VerifyResultStatus

    Private Sub VerifyResult_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = MainForm.formText + MainForm.version
        Me.MaximizeBox = False

        FullLoad()

        If State <> WITH_ERRORS Then
            BtnSwichMode.Enabled = False
        End If

    End Sub

    Private Sub FullLoad()

        Dim Buffer01() As String = MainForm.LoadSpdResouce(My.Resources.SpdBasic)
        Dim Buffer080() As String = MainForm.LoadSpdResouce(My.Resources.SpdMod)
        Dim Buffer100() As String = MainForm.LoadSpdResouce(My.Resources.SpdExt)
        Dim Buffer180() As String = MainForm.LoadSpdResouce(My.Resources.SpdInfo)
        Dim Buffer200() As String = MainForm.LoadSpdResouce(My.Resources.SpdUser)

        For i As Integer = 0 To 127
            StrArray(i) = Split(Buffer01(i + 1), vbTab)
            StrArray(i)(4) = ""
        Next
        For i As Integer = 128 To 255
            StrArray(i) = Split(Buffer080(i - 127), vbTab)
            StrArray(i)(4) = ""
        Next
        For i As Integer = 256 To 319
            StrArray(i) = Split(Buffer100(i - 255), vbTab)
            StrArray(i)(4) = ""
        Next
        For i As Integer = 320 To 383
            StrArray(i) = Split(Buffer180(i - 319), vbTab)
            StrArray(i)(4) = ""
        Next
        For i As Integer = 384 To 511
            StrArray(i) = Split(Buffer200(i - 383), vbTab)
            StrArray(i)(4) = ""
        Next

        Dim Count2 As Integer = 0
        Dim Count0 As Integer
        Dim Count1 As Integer

        Dim Buffer2(1) As String
        Count0 = 0
        If State = READY = True Then
            For Count2 = 0 To 511
                StrArray(Count0)(3) = MainForm.HexSpdBuffer(Count2)
                Count0 = Count0 + 1
            Next
            Text = "SPD PROGRAMMER 2 - Buffer Contents -"
        Else
            ' VerifyResult is indexed (byte, half). Count1=0 fills rows 0–255 and Count1=1 fills
            ' rows 256–511, so VerifyResult(5,1) lands in row 261. Each entry has the form
            ' "buffer|target", and padding turns "A" into "0A" so it compares equal to "0A".
            For Count1 = 0 To 1
                For Count2 = 0 To 255
                    Buffer2 = Split(MainForm.VerifyResult(Count2, Count1), "|")
                    If Buffer2(0).Length < 2 Then Buffer2(0) = "0" + Buffer2(0)
                    If Buffer2(1).Length < 2 Then Buffer2(1) = "0" + Buffer2(1)
                    StrArray(Count0)(3) = Buffer2(0)
                    StrArray(Count0)(4) = Buffer2(1)
                    Count0 = Count0 + 1
                Next
            Next
            Text = MainForm.formText + MainForm.version + " - Verify Result -"
        End If

        ' Rows are appended in order, so grid row i matches StrArray(i) and the colour lookup can
        ' use i directly.
        For i As Integer = 0 To 511
            DgvVerifyResult.Rows.Add(StrArray(i)(0), StrArray(i)(1), StrArray(i)(3), StrArray(i)(4))
            If State = WITH_ERRORS Then
                If StrArray(i)(3) <> StrArray(i)(4) Then
                    DgvVerifyResult("VrBufHex", i).Style.ForeColor = Color.Red
                    DgvVerifyResult("VrTargetHex", i).Style.ForeColor = Color.Red
                End If
            End If
        Next

    End Sub

    Private Sub ErrorsLoad()
        Dim Count1 As Integer = 0
        For Count2 As Integer = 0 To 511
            If StrArray(Count2)(3) <> StrArray(Count2)(4) Then
                DgvVerifyResult.Rows.Add(StrArray(Count2)(0), StrArray(Count2)(1), StrArray(Count2)(3), StrArray(Count2)(4))
                ' The grid was cleared before this call, so Count1, not Count2, is the index of
                ' the row just added.
                DgvVerifyResult("VrBufHex", Count1).Style.ForeColor = Color.Red
                DgvVerifyResult("VrTargetHex", Count1).Style.ForeColor = Color.Red
                Count1 = Count1 + 1
            End If
        Next
    End Sub

    Private Sub Dgv_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DgvVerifyResult.CellEnter
        ' Only column 0 of the entered row is shaded, and CellLeave turns it white again.
        CType(sender, DataGridView)(0, e.RowIndex).Style.BackColor = Color.LightGray
    End Sub

    Private Sub Dgv_CellLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DgvVerifyResult.CellLeave
        CType(sender, DataGridView)(0, e.RowIndex).Style.BackColor = Color.White
    End Sub

    Private Sub BtnFormClose_Click(sender As Object, e As EventArgs) Handles BtnFormClose.Click
        Close()
    End Sub

    Private Sub BtnSwichMode_Click(sender As Object, e As EventArgs) Handles BtnSwichMode.Click

        Dim Caption As String = BtnSwichMode.Text
        ' Both loads append rows and colour them by index from 0, so the grid must be empty first.
        DgvVerifyResult.Rows.Clear()

        ' The caption holds the mode. "DIFFERENCE" means all rows are currently shown, while the
        ' two-line "ALL/RESULT" caption never matches, so the next click runs FullLoad. FullLoad
        ' re-reads the resources and rebuilds StrArray.
        If Caption = "DIFFERENCE" Then
            ErrorsLoad()
            BtnSwichMode.Text = "ALL" + vbCrLf + "RESULT"
        Else
            FullLoad()
            BtnSwichMode.Text = "DIFFERENCE"
        End If
    End Sub
End Class
