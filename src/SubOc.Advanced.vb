' Handles timing fields for three profiles (suffixes 0 to 2) and the expandable advanced area of
' this form. Tb_Enter saves each field's text when focus arrives, so a Validating handler can put
' it back if the field is left empty. The Twtr Validating handler turns the two Twtr fields into
' hex strings, writes them into MainForm.HexSpdTmp, and calls MainForm.UpdateSpd. The advanced
' area opens and closes through two mirror-image click handlers; both resize the panels and window
' and call DoTabConfig so that the Tab key only reaches fields that are shown.
Partial Public Class SubOc
    Inherits System.Windows.Forms.Form


    '-------------------------------------------------------------------------------
    ' フラグ関係
    '-------------------------------------------------------------------------------
    ' TbTwtr
    Private Sub TbTwtr_validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles TbTwtrs0.Validating, TbTwtrl0.Validating
        ' The sender is cast directly, so this handler expects to be wired only to TextBox
        ' controls; both handled controls are.
        Dim tb As TextBox = DirectCast(sender, TextBox)

        '値セット
        Dim bTemp As Integer = 0
        Dim bfVal As String = Nothing
        Dim bIsWr0 As Boolean = True
        Dim retHex(1) As String

        ' Select Case True runs the first Case whose expression is True, here matching the sender
        ' by reference. TbTwtrs0 writes slot 44 and converts with bIsWr0 True; TbTwtrl0 writes
        ' slot 45 with False.
        Select Case True
            Case tb Is TbTwtrs0
                bTemp = 44
                bfVal = bfValTwtrs0
                bIsWr0 = True
            Case tb Is TbTwtrl0
                bTemp = 45
                bfVal = bfValTwtrl0
                bIsWr0 = False
        End Select

        '空 or ""なら元の値を入れる
        If tb.Text = Nothing Or tb.Text = "" Then
            tb.Text = bfVal
            Exit Sub
        End If

        ' TwtrStr2Hex returns two strings. Element 0 goes to slot 43, which both Twtr fields
        ' share, and element 1 goes to the field's own slot, so editing either field also rewrites
        ' slot 43.
        retHex = LibCalc.TwtrStr2Hex(tb.Text, bIsWr0)
        MainForm.HexSpdTmp(43) = retHex(0) ' common
        MainForm.HexSpdTmp(bTemp) = retHex(1) ' each
        ' UpdateSpd runs only after both slots hold the new strings.
        MainForm.UpdateSpd(False)
    End Sub

    'Enterの値を取得（値のセットにはすべてのValidatingが入っているため）
    Private Sub Tb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TbTaa0.Enter, TbTaa1.Enter, TbTaa2.Enter, TbTrcd0.Enter, TbTrcd1.Enter, TbTrcd2.Enter, TbTrp0.Enter, TbTrp1.Enter, TbTrp2.Enter, TbTras0.Enter, TbTras1.Enter, TbTras2.Enter, _
        TbTrc0.Enter, TbTrc1.Enter, TbTrc2.Enter, TbTrfc1_0.Enter, TbTrfc1_1.Enter, TbTrfc1_2.Enter, TbTrfc2_0.Enter, TbTrfc2_1.Enter, TbTrfc2_2.Enter, _
        TbTrfc4_0.Enter, TbTrfc4_1.Enter, TbTrfc4_2.Enter, TbTfaw0.Enter, TbTfaw1.Enter, TbTfaw2.Enter, TbTrrds0.Enter, TbTrrds1.Enter, TbTrrds2.Enter, _
        TbTrrdl0.Enter, TbTrrdl1.Enter, TbTrrdl2.Enter, TbTccdl0.Enter, TbTwr0.Enter, TbTwtrs0.Enter, TbTwtrl0.Enter

        ' Each handled box has its own bfVal field. The matching branch copies the text as it
        ' stands when focus arrives, and that copy is what a later Validating restores if the box
        ' is emptied.
        Dim tb As TextBox = DirectCast(sender, TextBox)
        Select Case True
            Case tb Is TbTaa0
                bfValTaa0 = tb.Text
            Case tb Is TbTaa1
                bfValTaa1 = tb.Text
            Case tb Is TbTaa2
                bfValTaa2 = tb.Text
            Case tb Is TbTrcd0
                bfValTrcd0 = tb.Text
            Case tb Is TbTrcd1
                bfValTrcd1 = tb.Text
            Case tb Is TbTrcd2
                bfValTrcd2 = tb.Text
            Case tb Is TbTrp0
                bfValTrp0 = tb.Text
            Case tb Is TbTrp1
                bfValTrp1 = tb.Text
            Case tb Is TbTrp2
                bfValTrp2 = tb.Text
            Case tb Is TbTras0
                bfValTras0 = tb.Text
            Case tb Is TbTras1
                bfValTras1 = tb.Text
            Case tb Is TbTras2
                bfValTras2 = tb.Text
            Case tb Is TbTrc0
                bfValTrc0 = tb.Text
            Case tb Is TbTrc1
                bfValTrc1 = tb.Text
            Case tb Is TbTrc2
                bfValTrc2 = tb.Text
            Case tb Is TbTrfc1_0
                bfValTrfc1_0 = tb.Text
            Case tb Is TbTrfc1_1
                bfValTrfc1_1 = tb.Text
            Case tb Is TbTrfc1_2
                bfValTrfc1_2 = tb.Text
            Case tb Is TbTrfc2_0
                bfValTrfc2_0 = tb.Text
            Case tb Is TbTrfc2_1
                bfValTrfc2_1 = tb.Text
            Case tb Is TbTrfc2_2
                bfValTrfc2_2 = tb.Text
            Case tb Is TbTrfc4_0
                bfValTrfc4_0 = tb.Text
            Case tb Is TbTrfc4_1
                bfValTrfc4_1 = tb.Text
            Case tb Is TbTrfc4_2
                bfValTrfc4_2 = tb.Text
            Case tb Is TbTfaw0
                bfValTfaw0 = tb.Text
            Case tb Is TbTfaw1
                bfValTfaw1 = tb.Text
            Case tb Is TbTfaw2
                bfValTfaw2 = tb.Text
            Case tb Is TbTrrds0
                bfValTrrds0 = tb.Text
            Case tb Is TbTrrds1
                bfValTrrds1 = tb.Text
            Case tb Is TbTrrds2
                bfValTrrds2 = tb.Text
            Case tb Is TbTrrdl0
                bfValTrrdl0 = tb.Text
            Case tb Is TbTrrdl1
                bfValTrrdl1 = tb.Text
            Case tb Is TbTrrdl2
                bfValTrrdl2 = tb.Text
            Case tb Is TbTccdl0
                bfValTccdl0 = tb.Text
            Case tb Is TbTwr0
                bfValTwr0 = tb.Text
            Case tb Is TbTwtrs0
                bfValTwtrs0 = tb.Text
            Case tb Is TbTwtrl0
                bfValTwtrl0 = tb.Text
        End Select
    End Sub

    Private Sub BtnCas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCas0.Click, BtnCas1.Click, BtnCas2.Click
        Dim pNo As Integer
        ' The profile number is the last character of the button's name; for example, BtnCas2
        ' gives 2. A name not ending in a digit would make Integer.Parse throw.
        pNo = Integer.Parse(Microsoft.VisualBasic.Right(DirectCast(sender, System.Windows.Forms.Button).Name, 1))

        ' A fresh window opens in three cases: there is no window yet, the previous one has been
        ' disposed, or it belongs to another profile. If the open window already shows pNo,
        ' nothing happens.
        If MainForm.CasLatencies Is Nothing Then
            MainForm.CasLatencies = New CasLatencies
            MainForm.CasLatencies.ProfileNo = pNo
            MainForm.CasLatencies.Show()
            Return
        End If
        ' Closing a form shown with Show disposes it but leaves MainForm's reference set, so this
        ' check lets the window reopen after the user closes it.
        If MainForm.CasLatencies.IsDisposed Then
            MainForm.CasLatencies = New CasLatencies
            MainForm.CasLatencies.ProfileNo = pNo
            MainForm.CasLatencies.Show()
            Return
        End If

        If MainForm.CasLatencies.ProfileNo <> pNo Then
            ' The window for the other profile is closed before the shared reference is replaced,
            ' since UpdateSpd refreshes only the window it references.
            MainForm.CasLatencies.Close()
            MainForm.CasLatencies = New CasLatencies
            MainForm.CasLatencies.ProfileNo = pNo
            MainForm.CasLatencies.Show()
        End If
    End Sub

    '-------------------------------------------------------------------------------
    ' いわゆるもう一つの形式
    '-------------------------------------------------------------------------------
    Private Sub LblAdvanced_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAdvanced.MouseHover
        ' Hover and leave swap the cursor so the label behaves like a clickable link.
        LblAdvanced.Cursor = Cursors.Hand
    End Sub

    Private Sub LblAdvanced_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAdvanced.MouseLeave
        LblAdvanced.Cursor = Cursors.Default
    End Sub

    Private Sub LblAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAdvanced.Click

        ' Expanding hides the title strip by setting its height to 0 and gives that space, plus
        ' the advanced area, to the body. The body grows by AdvancedHeight - AdvancedHeightTitle;
        ' for example, 200 - 20 = 180 pixels for those values.
        PanelAdvancedTitle.Size = New Size(PanelAdvancedTitle.Width, 0)

        Dim pHeight As Integer
        pHeight = PanelOcBody.Height
        PanelOcBody.Size = New Size(PanelOcBody.Width, pHeight + AdvancedHeight - AdvancedHeightTitle)

        '最大化されていない場合のみ、ウィンドウサイズを変更
        If Me.WindowState <> FormWindowState.Maximized Then
            ' The window height is set outright from INITIAL_HEIGHT rather than added to, and a
            ' maximized window is left at its size.
            Me.Size = New Size(Me.Width, INITIAL_HEIGHT + AdvancedHeight)
        End If

        ' Tab stops are turned on only once the fields are shown.
        Call DoTabConfig(True)

    End Sub

    Private Sub LblAdvanced2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAdvanced2.MouseHover
        ' Same link-style cursor swap as for LblAdvanced.
        LblAdvanced2.Cursor = Cursors.Hand
    End Sub

    Private Sub LblAdvanced2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblAdvanced2.MouseLeave
        LblAdvanced2.Cursor = Cursors.Default
    End Sub

    Private Sub LblAdvanced2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblAdvanced2.Click

        Dim pHeight As Integer
        pHeight = PanelOcBody.Height
        ' Reverses LblAdvanced_Click: the body shrinks by the same AdvancedHeight -
        ' AdvancedHeightTitle and the title strip gets its height back. One expand followed by one
        ' collapse leaves the body at its starting height.
        PanelOcBody.Size = New Size(PanelOcBody.Width, pHeight - AdvancedHeight + AdvancedHeightTitle)
        PanelAdvancedTitle.Size = New Size(PanelAdvancedTitle.Width, AdvancedHeightTitle)

        '最大化されていない場合のみ、ウィンドウサイズを変更
        If Me.WindowState <> FormWindowState.Maximized Then
            ' Restores the base height that the expand handler added AdvancedHeight to.
            Me.Size = New Size(Me.Width, INITIAL_HEIGHT)
        End If

        Call DoTabConfig(False)

    End Sub

    ''' <summary>
    ''' Called with True on expand and False on collapse, so fields in the hidden area cannot
    ''' receive focus through the Tab key.
    ''' </summary>
    Private Sub DoTabConfig(ByVal isEnabled As Boolean)
        If isEnabled Then
            TbTrc0.TabStop = True
            TbTrc1.TabStop = True
            TbTrc2.TabStop = True
            TbTrfc1_0.TabStop = True
            TbTrfc1_1.TabStop = True
            TbTrfc1_2.TabStop = True
            TbTrfc2_0.TabStop = True
            TbTrfc2_1.TabStop = True
            TbTrfc2_2.TabStop = True
            TbTrfc4_0.TabStop = True
            TbTrfc4_1.TabStop = True
            TbTrfc4_2.TabStop = True
            TbTfaw0.TabStop = True
            TbTfaw1.TabStop = True
            TbTfaw2.TabStop = True
            TbTrrds0.TabStop = True
            TbTrrds1.TabStop = True
            TbTrrds2.TabStop = True
            TbTrrdl0.TabStop = True
            TbTrrdl1.TabStop = True
            TbTrrdl2.TabStop = True
            TbTccdl0.TabStop = True
            TbTwr0.TabStop = True
            TbTwtrs0.TabStop = True
            TbTwtrl0.TabStop = True

            '表示なのでTabIndexを再度修正
            TbTrc0.TabIndex = 6
            ' TabIndex 6 to 50 makes Tab walk profile 0's advanced fields (6 to 16), then profile
            ' 1's controls (17 to 33), then profile 2's (34 to 50). TbTccdl, TbTwr and the two
            ' Twtr boxes exist only for profile 0, so profiles 1 and 2 have fewer entries.
            TbTrfc1_0.TabIndex = 7
            TbTrfc2_0.TabIndex = 8
            TbTrfc4_0.TabIndex = 9
            TbTfaw0.TabIndex = 10
            TbTrrds0.TabIndex = 11
            TbTrrdl0.TabIndex = 12
            TbTccdl0.TabIndex = 13
            TbTwr0.TabIndex = 14
            TbTwtrs0.TabIndex = 15
            TbTwtrl0.TabIndex = 16
            CbEnabled1.TabIndex = 17
            BtnCopy1.TabIndex = 18
            CbDpc1.TabIndex = 19
            TbVdd1.TabIndex = 20
            TbFreq1.TabIndex = 21
            BtnCas1.TabIndex = 22
            TbTaa1.TabIndex = 23
            TbTrcd1.TabIndex = 24
            TbTrp1.TabIndex = 25
            TbTras1.TabIndex = 26
            TbTrc1.TabIndex = 27
            TbTrfc1_1.TabIndex = 28
            TbTrfc2_1.TabIndex = 29
            TbTrfc4_1.TabIndex = 30
            TbTfaw1.TabIndex = 31
            TbTrrds1.TabIndex = 32
            TbTrrdl1.TabIndex = 33
            CbEnabled2.TabIndex = 34
            BtnCopy2.TabIndex = 35
            CbDpc2.TabIndex = 36
            TbVdd2.TabIndex = 37
            TbFreq2.TabIndex = 38
            BtnCas2.TabIndex = 39
            TbTaa2.TabIndex = 40
            TbTrcd2.TabIndex = 41
            TbTrp2.TabIndex = 42
            TbTras2.TabIndex = 43
            TbTrc2.TabIndex = 44
            TbTrfc1_2.TabIndex = 45
            TbTrfc2_2.TabIndex = 46
            TbTrfc4_2.TabIndex = 47
            TbTfaw2.TabIndex = 48
            TbTrrds2.TabIndex = 49
            TbTrrdl2.TabIndex = 50
        Else
            ' Collapsing clears TabStop only and leaves the TabIndex values from the expand branch
            ' in place. Fields not listed here keep their tab stops.
            TbTrc0.TabStop = False
            TbTrc1.TabStop = False
            TbTrc2.TabStop = False
            TbTrfc1_0.TabStop = False
            TbTrfc1_1.TabStop = False
            TbTrfc1_2.TabStop = False
            TbTrfc2_0.TabStop = False
            TbTrfc2_1.TabStop = False
            TbTrfc2_2.TabStop = False
            TbTrfc4_0.TabStop = False
            TbTrfc4_1.TabStop = False
            TbTrfc4_2.TabStop = False
            TbTfaw0.TabStop = False
            TbTfaw1.TabStop = False
            TbTfaw2.TabStop = False
            TbTrrds0.TabStop = False
            TbTrrds1.TabStop = False
            TbTrrds2.TabStop = False
            TbTrrdl0.TabStop = False
            TbTrrdl1.TabStop = False
            TbTrrdl2.TabStop = False
            TbTccdl0.TabStop = False
            TbTwr0.TabStop = False
            TbTwtrs0.TabStop = False
            TbTwtrl0.TabStop = False
        End If
    End Sub

    ''' <summary>
    ''' The D suffix keeps these constants Decimal, so arithmetic with them stays in Decimal without
    ''' binary floating-point rounding.
    ''' </summary>
    Private Const MTB As Decimal = 0.125D
    Private Const FTB As Decimal = 0.001D

End Class
