''' <summary>
''' Shows the 512 entries of MainForm.HexSpdBuffer in five grids split by index (0-127, 128-255,
''' 256-319, 320-383, 384-511), each row holding the hex text plus its Hex2Bin and Hex2Ascii
''' results. While a Bin or Hex cell is edited, key filters limit input, each keystroke is committed
''' and EditBinHex rewrites the sibling columns of that row. Dgv_CellValueChanged is attached only
''' in Shown, after Load has filled the grids; from then on every Hex column change is stored in
''' MainForm.HexSpdTmp and followed by MainForm.UpdateSpd(False). CellFormatting pads Bin and Hex
''' text and writes it back into the cell. When MainForm.edition is 1, all five grids are read-only.
''' </summary>
Public Class DetailEdit
    ''' <summary>
    ''' One converter instance serves the load loop and every edit handler.
    ''' </summary>
    Dim LibConvert As New LibConvert
    Dim OperateSpd As New OperateSpd

    Private Sub DetailEdit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = MainForm.formText & MainForm.version
        '************************************************************
        '* SPDデータを読み込み、DataGridViewに表示する
        '* 2016/03/16  Create
        '************************************************************
        Dim i As Integer

        '****************************************
        '* バイトNoを取得
        '****************************************

        Dim spdBasic() As String = MainForm.LoadSpdResouce(My.Resources.SpdBasic)
        ' The third argument equals the number of buffer indexes the fill loop below later sends
        ' to that grid: 128, 128, 64, 64 and 128, which together make 512.
        MainForm.GetSpdList(DgvBasic, spdBasic, 128)

        Dim spdMod() As String = MainForm.LoadSpdResouce(My.Resources.SpdMod)
        MainForm.GetSpdList(DgvMod, spdMod, 128)

        Dim spdExt() As String = MainForm.LoadSpdResouce(My.Resources.SpdExt)
        MainForm.GetSpdList(DgvExt, spdExt, 64) '256→64に変更

        Dim spdInfo() As String = MainForm.LoadSpdResouce(My.Resources.SpdInfo)
        MainForm.GetSpdList(DgvInfo, spdInfo, 64) '256→64に変更

        Dim spdUser() As String = MainForm.LoadSpdResouce(My.Resources.SpdUser)
        MainForm.GetSpdList(DgvUser, spdUser, 128)


        Dim hex As String
        Dim bin As String
        Dim asc As Object
        '****************************************
        '* DataGridView追加
        '****************************************
        For i = 0 To 511
            '****************************************
            '* Hex to Binary 変換
            '****************************************
            hex = MainForm.HexSpdBuffer(i) '16進データを格納
            ' The conversions are done once per index and reused for whichever grid the index
            ' belongs to.
            bin = LibConvert.Hex2Bin(hex)
            '****************************************
            '* Hex to Ascii 変換
            '****************************************
            asc = LibConvert.Hex2Ascii(hex)

            ' The grid is chosen by index range, but the row inside it comes from
            ' MainForm.GetDgvRowIndex, not from subtracting the range start; for example i = 300
            ' goes to DgvExt, at the row GetDgvRowIndex(300, "DgvExt") returns.
            Select Case i 'カレントバイトNoを評価
                Case 0 To 127
                    ' The same row index is looked up three times, once for each of the Hex, Bin
                    ' and Asc cells of that row.
                    DgvBasic.Item("HexBasic", MainForm.GetDgvRowIndex(i, "DgvBasic")).Value = hex
                    DgvBasic.Item("BinBasic", MainForm.GetDgvRowIndex(i, "DgvBasic")).Value = bin
                    DgvBasic.Item("AscBasic", MainForm.GetDgvRowIndex(i, "DgvBasic")).Value = asc
                Case 128 To 255
                    DgvMod.Item("HexMod", MainForm.GetDgvRowIndex(i, "DgvMod")).Value = hex
                    DgvMod.Item("BinMod", MainForm.GetDgvRowIndex(i, "DgvMod")).Value = bin
                    DgvMod.Item("AscMod", MainForm.GetDgvRowIndex(i, "DgvMod")).Value = asc
                Case 256 To 319
                    DgvExt.Item("HexExt", MainForm.GetDgvRowIndex(i, "DgvExt")).Value = hex
                    DgvExt.Item("BinExt", MainForm.GetDgvRowIndex(i, "DgvExt")).Value = bin
                    DgvExt.Item("AscExt", MainForm.GetDgvRowIndex(i, "DgvExt")).Value = asc
                Case 320 To 383
                    DgvInfo.Item("HexInfo", MainForm.GetDgvRowIndex(i, "DgvInfo")).Value = hex
                    DgvInfo.Item("BinInfo", MainForm.GetDgvRowIndex(i, "DgvInfo")).Value = bin
                    DgvInfo.Item("AscInfo", MainForm.GetDgvRowIndex(i, "DgvInfo")).Value = asc
                Case 384 To 511
                    DgvUser.Item("HexUser", MainForm.GetDgvRowIndex(i, "DgvUser")).Value = hex
                    DgvUser.Item("BinUser", MainForm.GetDgvRowIndex(i, "DgvUser")).Value = bin
                    DgvUser.Item("AscUser", MainForm.GetDgvRowIndex(i, "DgvUser")).Value = asc
            End Select
        Next

        ' Besides making the grids read-only, this gives the Bin and Hex columns the same
        ' WhiteSmoke back color whether selected or not, and black selected text, so selection is
        ' hardly visible in this edition.
        If (MainForm.edition = 1) Then
            DgvBasic.ReadOnly = True
            DgvMod.ReadOnly = True
            DgvExt.ReadOnly = True
            DgvInfo.ReadOnly = True
            DgvUser.ReadOnly = True

            DgvBasic.RowsDefaultCellStyle.SelectionForeColor = Color.Black
            DgvBasic.Columns("ByteNoBasic").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvBasic.Columns("FunctionBasic").DefaultCellStyle.SelectionBackColor = Color.White
            DgvBasic.Columns("BinBasic").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvBasic.Columns("BinBasic").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvBasic.Columns("HexBasic").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvBasic.Columns("HexBasic").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvBasic.Columns("AscBasic").DefaultCellStyle.SelectionBackColor = Color.White

            DgvMod.RowsDefaultCellStyle.SelectionForeColor = Color.Black
            DgvMod.Columns("ByteNoMod").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvMod.Columns("FunctionMod").DefaultCellStyle.SelectionBackColor = Color.White
            DgvMod.Columns("BinMod").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvMod.Columns("BinMod").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvMod.Columns("HexMod").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvMod.Columns("HexMod").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvMod.Columns("AscMod").DefaultCellStyle.SelectionBackColor = Color.White

            DgvExt.RowsDefaultCellStyle.SelectionForeColor = Color.Black
            DgvExt.Columns("ByteNoExt").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvExt.Columns("FunctionExt").DefaultCellStyle.SelectionBackColor = Color.White
            DgvExt.Columns("BinExt").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvExt.Columns("BinExt").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvExt.Columns("HexExt").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvExt.Columns("HexExt").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvExt.Columns("AscExt").DefaultCellStyle.SelectionBackColor = Color.White

            DgvInfo.RowsDefaultCellStyle.SelectionForeColor = Color.Black
            DgvInfo.Columns("ByteNoInfo").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvInfo.Columns("FunctionInfo").DefaultCellStyle.SelectionBackColor = Color.White
            DgvInfo.Columns("BinInfo").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvInfo.Columns("BinInfo").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvInfo.Columns("HexInfo").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvInfo.Columns("HexInfo").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvInfo.Columns("AscInfo").DefaultCellStyle.SelectionBackColor = Color.White

            DgvUser.RowsDefaultCellStyle.SelectionForeColor = Color.Black
            DgvUser.Columns("ByteNoUser").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvUser.Columns("FunctionUser").DefaultCellStyle.SelectionBackColor = Color.White
            DgvUser.Columns("BinUser").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvUser.Columns("BinUser").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvUser.Columns("HexUser").DefaultCellStyle.BackColor = Color.WhiteSmoke
            DgvUser.Columns("HexUser").DefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
            DgvUser.Columns("AscUser").DefaultCellStyle.SelectionBackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Subscribing here, rather than in Load, keeps the values written during Load out of HexSpdTmp
    ''' and away from UpdateSpd. Removing before adding leaves exactly one subscription per grid.
    ''' </summary>
    Private Sub DetailEdit_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        '****************************************
        '* 変更時以外Dirtyフラグを立てない
        '****************************************
        MainForm.Cursor = Cursors.Default

        RemoveHandler DgvBasic.CellValueChanged, AddressOf Dgv_CellValueChanged
        RemoveHandler DgvMod.CellValueChanged, AddressOf Dgv_CellValueChanged
        RemoveHandler DgvExt.CellValueChanged, AddressOf Dgv_CellValueChanged
        RemoveHandler DgvInfo.CellValueChanged, AddressOf Dgv_CellValueChanged
        RemoveHandler DgvUser.CellValueChanged, AddressOf Dgv_CellValueChanged
        AddHandler DgvBasic.CellValueChanged, AddressOf Dgv_CellValueChanged
        AddHandler DgvMod.CellValueChanged, AddressOf Dgv_CellValueChanged
        AddHandler DgvExt.CellValueChanged, AddressOf Dgv_CellValueChanged
        AddHandler DgvInfo.CellValueChanged, AddressOf Dgv_CellValueChanged
        AddHandler DgvUser.CellValueChanged, AddressOf Dgv_CellValueChanged
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this runs only through the AddHandler calls in Shown. A Bin
    ''' edit reaches the buffer indirectly: EditBinHex writes the Hex cell, that write raises this
    ''' event for the Hex column, and the Hex case stores the value.
    ''' </summary>
    Sub Dgv_CellValueChanged(ByVal sender As Object, _
        ByVal e As DataGridViewCellEventArgs)
        '****************************************
        '* ValueChangedイベント(Bin->Hex同期)
        '****************************************
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim dgvName As String = dgv.Name 'DgvBasic...
        Dim colName As String = dgv.Columns(e.ColumnIndex).Name 'HexBasic, BinBasic, AscBasic...
        Dim celVal As String = dgv(e.ColumnIndex, e.RowIndex).Value
        Dim flag As Boolean = False

        ' Only the five Hex columns are handled. The Bin and Asc writes made here raise this event
        ' again, but those column names match no case, so the chain stops after one step.
        Select Case colName
            Case "HexBasic"
                dgv("BinBasic", e.RowIndex).Value = LibConvert.Hex2Bin(celVal) 'コンバート結果を設定
                dgv("AscBasic", e.RowIndex).Value = LibConvert.Hex2Ascii(celVal)
                flag = True
            Case "HexMod"
                dgv("BinMod", e.RowIndex).Value = LibConvert.Hex2Bin(celVal)
                dgv("AscMod", e.RowIndex).Value = LibConvert.Hex2Ascii(celVal)
                flag = True
            Case "HexExt"
                dgv("BinExt", e.RowIndex).Value = LibConvert.Hex2Bin(celVal)
                dgv("AscExt", e.RowIndex).Value = LibConvert.Hex2Ascii(celVal)
                flag = True
            Case "HexInfo"
                dgv("BinInfo", e.RowIndex).Value = LibConvert.Hex2Bin(celVal)
                dgv("AscInfo", e.RowIndex).Value = LibConvert.Hex2Ascii(celVal)
                flag = True
            Case "HexUser"
                dgv("BinUser", e.RowIndex).Value = LibConvert.Hex2Bin(celVal)
                dgv("AscUser", e.RowIndex).Value = LibConvert.Hex2Ascii(celVal)
                flag = True
        End Select
        ' The flag stays False for Bin, Asc and any other column, so edits there never touch
        ' HexSpdTmp directly.
        If flag = True Then
            '****************************************
            'HexSpdTmpに書き込む
            '****************************************
            MainForm.HexSpdTmp(MainForm.GetDgvByteNo(e.RowIndex, dgvName)) = celVal
            MainForm.UpdateSpd(False)
        End If
    End Sub

    ''' <summary>
    ''' A click on a Bin or Hex cell starts editing at once, with the whole text selected. On
    ''' read-only grids, BeginEdit starts no edit.
    ''' </summary>
    Private Sub Dgv_CellClick(sender As Object, _
            e As DataGridViewCellEventArgs) _
            Handles DgvBasic.CellClick, _
                DgvMod.CellClick, _
                DgvExt.CellClick, _
                    DgvInfo.CellClick, DgvUser.CellClick
        Dim dgv As DataGridView = CType(sender, DataGridView)
        Dim colName As String = dgv.Columns(e.ColumnIndex).Name

        Select Case colName
            Case "BinBasic", "HexBasic", "BinMod", "HexMod", _
                "BinExt", "HexExt", "BinInfo", "HexInfo", _
                "BinUser", "HexUser"
                dgv.BeginEdit(True)

            Case Else
        End Select
    End Sub

    'エディットコントロールのイベントハンドラ
    Private Sub Dgv_EditingControlShowing(sender As Object, _
        e As DataGridViewEditingControlShowingEventArgs) _
        Handles DgvBasic.EditingControlShowing, _
            DgvMod.EditingControlShowing, _
            DgvExt.EditingControlShowing, DgvInfo.EditingControlShowing, DgvUser.EditingControlShowing

        '****************************************
        '* イベントハンドラの追加削除
        '* 2016/03/16  Create
        '****************************************
        If (TypeOf e.Control Is DataGridViewTextBoxEditingControl) Then

            ' The grid reuses one text editing control across cells. Both filters are removed
            ' first so that handlers don't pile up, and so a filter from a previous Bin or Hex
            ' cell isn't left on the current one.
            Dim dgvR As DataGridView = CType(sender, DataGridView)
            Dim txb As DataGridViewTextBoxEditingControl = _
                CType(e.Control, DataGridViewTextBoxEditingControl)

            RemoveHandler txb.KeyPress, AddressOf DgvBinCol_KeyPress
            RemoveHandler txb.KeyPress, AddressOf DgvHexCol_KeyPress

            ' Columns other than Bin and Hex, such as Asc, get no filter and accept any key.
            Dim colName As String = dgvR.CurrentCell.OwningColumn.Name
            Select Case colName
                Case "BinBasic", "BinMod", "BinExt", _
                        "BinInfo", "BinUser"
                    AddHandler txb.KeyPress, AddressOf DgvBinCol_KeyPress
                Case "HexBasic", "HexMod", "HexExt", _
                        "HexInfo", "HexUser"
                    AddHandler txb.KeyPress, AddressOf DgvHexCol_KeyPress
            End Select
        End If
    End Sub

    '****************************************
    '* 入力制限
    '* 2016/03/16  Create
    '****************************************
    Private Sub DgvBinCol_KeyPress(ByVal sender As Object, _
            ByVal e As KeyPressEventArgs)

        ' Only the characters 0 and 1 and Backspace reach the cell; setting Handled discards any
        ' other typed character.
        If ((e.KeyChar < "0"c Or e.KeyChar > "1"c) And _
            e.KeyChar <> ControlChars.Back) Then

            e.Handled = True
        End If
    End Sub
    Private Sub DgvHexCol_KeyPress(ByVal sender As Object, _
        ByVal e As KeyPressEventArgs)

        ' The three ranges are the ASCII codes of 0-9, A-F and a-f. And binds tighter than Or in
        ' VB, so each range test is grouped correctly. Lowercase is accepted here and uppercased
        ' later by Dgv_CellFormatting.
        If Not (Asc(e.KeyChar) >= &H30 And Asc(e.KeyChar) <= &H39 Or _
                  Asc(e.KeyChar) >= &H41 And Asc(e.KeyChar) <= &H46 Or _
                  Asc(e.KeyChar) >= &H61 And Asc(e.KeyChar) <= &H66) And _
                    e.KeyChar <> ControlChars.Back Then

            e.Handled = True
        End If
    End Sub

    '****************************************
    '* Bin<->Hex <->Asc連動イベントハンドラー
    '* 2016/03/16  Create
    '****************************************
    Private Sub Dgv_CurrentCellDirtyStateChanged( _
            ByVal sender As Object, ByVal e As EventArgs) _
            Handles DgvBasic.CurrentCellDirtyStateChanged, _
                DgvMod.CurrentCellDirtyStateChanged, _
                    DgvExt.CurrentCellDirtyStateChanged, DgvInfo.CurrentCellDirtyStateChanged, DgvUser.CurrentCellDirtyStateChanged

        ' Together with CommitEdit, this makes the linked columns follow each keystroke instead of
        ' waiting until the cell is left.
        Dim dgv As DataGridView = CType(sender, DataGridView)

        If dgv.IsCurrentCellDirty Then

            ' Committing moves the text being typed into the cell Value, which also raises
            ' CellValueChanged for that cell.
            dgv.CommitEdit(DataGridViewDataErrorContexts.Commit)

            Dim colName As String = dgv.CurrentCell.OwningColumn.Name
            Dim rowIndex As Integer = dgv.CurrentCell.RowIndex
            ' The value is read after the commit, so it holds the text as typed so far.
            Dim celVal As String = dgv.Item(colName, rowIndex).Value

            EditBinHex(dgv, colName, rowIndex, celVal)
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the other two columns of one row from the column just edited. Both directions
    ''' derive the Asc column from hex text, so Bin and Hex edits give the same Asc result for the
    ''' same byte.
    ''' </summary>
    Private Sub EditBinHex(dgv As DataGridView, colName As String, rowIndex As Integer, celVal As String)
        Dim tmp As String = Nothing
        Dim c2Hex As String = ""
        Dim c2Bin As String = ""
        Dim c2Asc As String = ""
        Dim result As String

        ' Despite their names, c2Bin records whether the edited column is "bin" or "hex", and
        ' c2Hex names the other numeric column: the Hex column for a Bin edit, or the Bin column
        ' for a Hex edit.
        Select Case colName
            Case "BinBasic"
                c2Bin = "bin"
                c2Hex = "HexBasic"
                c2Asc = "AscBasic"
            Case "BinMod"
                c2Bin = "bin"
                c2Hex = "HexMod"
                c2Asc = "AscMod"
            Case "BinExt"
                c2Bin = "bin"
                c2Hex = "HexExt"
                c2Asc = "AscExt"
            Case "BinInfo"
                c2Bin = "bin"
                c2Hex = "HexInfo"
                c2Asc = "AscInfo"
            Case "BinUser"
                c2Bin = "bin"
                c2Hex = "HexUser"
                c2Asc = "AscUser"

            Case "HexBasic"
                c2Bin = "hex"
                c2Hex = "BinBasic"
                c2Asc = "AscBasic"
            Case "HexMod"
                c2Bin = "hex"
                c2Hex = "BinMod"
                c2Asc = "AscMod"
            Case "HexExt"
                c2Bin = "hex"
                c2Hex = "BinExt"
                c2Asc = "AscExt"
            Case "HexInfo"
                c2Bin = "hex"
                c2Hex = "BinInfo"
                c2Asc = "AscInfo"
            Case "HexUser"
                c2Bin = "hex"
                c2Hex = "BinUser"
                c2Asc = "AscUser"
            ' Edits in Asc or any other column change nothing else in the row.
            Case Else
                Exit Sub
        End Select

        ' For a Bin edit, the Bin2Hex result fills the Hex cell and is kept in tmp. That Hex write
        ' then runs Dgv_CellValueChanged, which recomputes Bin and Asc from it.
        If (c2Bin = "bin") Then
            'Bin->HexとAscに変換
            tmp = LibConvert.Bin2Hex(celVal)
            dgv(c2Hex, rowIndex).Value = tmp

        ElseIf (c2Bin = "hex") Then
            'Hex->BinとAscに変換
            dgv(c2Hex, rowIndex).Value = LibConvert.Hex2Bin(celVal)
            ' For a Hex edit, the typed text itself is the source for Asc. Dgv_CellValueChanged
            ' writes the same Bin and Asc values again for this cell.
            tmp = celVal
        End If

        ' tmp holds hex text in both branches and is only Nothing when neither branch ran, which
        ' the Case Else exit prevents.
        result = LibConvert.Hex2Ascii(tmp)
        dgv(c2Asc, rowIndex).Value = result
    End Sub

    '****************************************
    '* セレクトされた行反転
    '* 2016/03/16  Create
    '****************************************
    Private Sub Dgv_CellEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles DgvBasic.CellEnter, DgvMod.CellEnter, DgvExt.CellEnter, DgvInfo.CellEnter, DgvUser.CellEnter

        ' Column 1 of the entered row is greyed whatever column was entered; for example, entering
        ' the Hex cell of row 5 greys column 1 of row 5.
        Dim dgv As DataGridView = CType(sender, DataGridView)
        dgv(1, e.RowIndex).Style.BackColor = Color.LightGray
    End Sub

    Private Sub Dgv_CellLeave(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) _
        Handles DgvBasic.CellLeave, DgvMod.CellLeave, DgvExt.CellLeave, DgvInfo.CellLeave, DgvUser.CellLeave

        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' Leaving a cell sets column 1 to WhiteSmoke, whatever color that cell had before it was
        ' entered.
        dgv(1, e.RowIndex).Style.BackColor = Color.WhiteSmoke
    End Sub

    '****************************************
    '* セルのフォーマット
    '****************************************
    Public Sub Dgv_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) _
        Handles DgvBasic.CellFormatting, DgvMod.CellFormatting, DgvExt.CellFormatting, DgvInfo.CellFormatting, DgvUser.CellFormatting

        ' Header cells (row or column index -1) have no value to pad.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim dgv As DataGridView = CType(sender, DataGridView)
        ' The cell Value is read rather than e.Value, so the text is taken from the cell itself.
        Dim cellVal As String = dgv.Item(e.ColumnIndex, e.RowIndex).Value
        ' In VB string comparison, Nothing equals "", so a null Value and an empty one are both
        ' treated as "" and padded like any other text.
        If cellVal = Nothing Then cellVal = ""

        ' Columns other than Bin and Hex leave through Case Else, so only those ten columns are
        ' ever padded or rewritten.
        Dim dataType As String = "hex"

        Dim colName As String = dgv.Columns(e.ColumnIndex).Name
        Select Case colName
            Case "BinBasic", "BinMod", "BinExt", _
                    "BinInfo", "BinUser"
                dataType = "bin"
            Case "HexBasic", "HexMod", "HexExt", _
                    "HexInfo", "HexUser"
                dataType = "hex"
            Case Else
                Exit Sub
        End Select
        Dim dgvName As String = dgv.Name

        Select Case dataType
            Case "bin"
                'Editモード中でもフォーマットできるように
                Do Until cellVal.Length >= 8
                    cellVal = "0" & cellVal
                Loop
                ' The padded text goes back into the cell Value, not only into the displayed text.
                ' For example, "101" is stored as "00000101". On a Hex column this write raises
                ' CellValueChanged again, which puts the padded value into the buffer. An unchanged value
                ' is not written again: each write repaints the cell and so formats it once more, and
                ' under Mono, which raises CellValueChanged even for an equal value, that never ends.
                If cellVal <> dgv.Item(e.ColumnIndex, e.RowIndex).Value Then dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = cellVal
            Case "hex"
                'Editモード中でもフォーマットできるように
                Do Until cellVal.Length >= 2
                    cellVal = "0" & cellVal
                Loop
                ' Uppercasing makes "ff" and "FF" the same stored value, so the buffer receives
                ' uppercase hex after the write-back raises CellValueChanged.
                cellVal = cellVal.ToUpper()
                ' As in the Bin case, the comparison is made against the unmodified Value, so a
                ' cell that is already padded and uppercase is not written again.
                If cellVal <> dgv.Item(e.ColumnIndex, e.RowIndex).Value Then dgv.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = cellVal
        End Select
    End Sub
End Class
