''' <summary>
''' Shows four characters of the main form's RpsRange as four checkboxes when the form opens, and
''' closes on OK without writing the boxes back.
''' </summary>
Public Class CurrentProtect
    Private Sub CurrentProtect_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim vRange(3) As String
        Dim X As Integer

        ' Characters are read right to left, so for RpsRange "1000" CbRange0 gets the fourth
        ' character "0" and CbRange3 the first, "1".
        vRange(0) = Mid(My.Forms.MainForm.RpsRange, 4, 1)
        vRange(1) = Mid(My.Forms.MainForm.RpsRange, 3, 1)
        vRange(2) = Mid(My.Forms.MainForm.RpsRange, 2, 1)
        vRange(3) = Mid(My.Forms.MainForm.RpsRange, 1, 1)
        X = 0
        For X = 0 To 3
            ' The recursive name search also finds boxes inside containers, and a missing name is
            ' simply skipped.
            Dim c() As Control = Me.Controls.Find("CbRange" & X.ToString, True)
            If c.Length > 0 Then
                Dim cb As CheckBox = CType(c(0), CheckBox)
                ' A "0" unchecks the box; any other character checks it.
                If vRange(X) = 0 Then
                    cb.CheckState = CheckState.Unchecked
                Else
                    cb.CheckState = CheckState.Checked
                End If
            End If
        Next X
    End Sub
    Private Sub CbRange_Click(sender As Object, e As EventArgs) Handles CbRange0.Click, CbRange1.Click, CbRange2.Click, CbRange3.Click
        Dim cb As CheckBox
        cb = CType(sender, CheckBox)
        If cb.Checked Then
            cb.Checked = False
        Else
            cb.Checked = True
        End If
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click
        Me.Close()
    End Sub
End Class
