''' <summary>
''' Form for editing MainForm.SwpRange, a four-character string of "1"/"0" flags in which "1" marks
''' a 128-byte range as write-protected. On load, each flag sets one checkbox, and OK rebuilds the
''' string from the checkboxes and closes the form. The characters run in reverse order: the first
''' is bytes 384–511 and the last is bytes 0–127.
''' </summary>
Public Class ProtectRange
    Dim Messages As New Messages
    'Write Protection Range

    Private Sub ProtectRange_Load(sender As Object, e As EventArgs) Handles Me.Load
        'SwpRange変数は、１桁目がバイト範囲０～１２７、２桁目が１２８～２５５、３桁目が２５６～３８３、４桁目が３８４～５１１
        '書込禁止の場合は1、書込可能の場合は0が格納されている。
        'SwpRange変数をバラす
        Dim strSwp(3) As String
        strSwp(0) = Mid$(MainForm.SwpRange, 4, 1)    '．．．0～127
        strSwp(1) = Mid$(MainForm.SwpRange, 3, 1)    '．．．128～255
        strSwp(2) = Mid$(MainForm.SwpRange, 2, 1)    '．．．256～383
        strSwp(3) = Mid$(MainForm.SwpRange, 1, 1)    '．．．384～511

        ' Any character other than "1" leaves the box unchecked, including the empty result Mid$
        ' gives when SwpRange is shorter than four characters.
        If strSwp(0) = "1" Then CbRange0.Checked = True Else CbRange0.Checked = False
        If strSwp(1) = "1" Then CbRange1.Checked = True Else CbRange1.Checked = False
        If strSwp(2) = "1" Then CbRange2.Checked = True Else CbRange2.Checked = False
        If strSwp(3) = "1" Then CbRange3.Checked = True Else CbRange3.Checked = False
    End Sub

    Private Sub BtnCancel_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Dim strSwp(3) As String
        If CbRange0.Checked Then strSwp(0) = "1" Else strSwp(0) = "0"
        If CbRange1.Checked Then strSwp(1) = "1" Else strSwp(1) = "0"
        If CbRange2.Checked Then strSwp(2) = "1" Else strSwp(2) = "0"
        If CbRange3.Checked Then strSwp(3) = "1" Else strSwp(3) = "0"
        ' Joining the flags in reverse index order restores the layout read at load, so checking
        ' only CbRange0 gives "0001".
        MainForm.SwpRange = strSwp(3) + strSwp(2) + strSwp(1) + strSwp(0)
        Me.Close()
    End Sub
End Class
