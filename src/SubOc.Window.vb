' Sizes the window on load, keeps the body panel centred on resize, and fills and wires controls
' once shown. Load sets up the layout first; Shown then attaches the handlers.
Partial Public Class SubOc
    Inherits System.Windows.Forms.Form

    Private Sub SubOc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = MainForm.formText & MainForm.version
        Dim NorSize = Me.Width
        Me.Size = New Size(NorSize, SubOc.INITIAL_HEIGHT)
        AdvancedHeight = PanelAdvanced.Height
        AdvancedHeightTitle = PanelAdvancedTitle.Height
        Dim ActualHeight = PanelOcBody.Height
        Dim X1 = PanelOcBody.Width
        ' The body loses exactly the advanced panel's height; for example, a 500-pixel body with a
        ' 120-pixel advanced panel becomes 380.
        PanelOcBody.Size = New Size(X1, ActualHeight - AdvancedHeight)
        DoTabConfig(False)
    End Sub
    Private Sub SubOc_Resize(sender As Object, e As EventArgs)
        ' A 600-wide sub body and a 400-wide body panel give X = 100.
        Dim X1 = CInt((PanelSubBody.Width - PanelOcBody.Width) / 2)
        PanelOcBody.Location = New System.Drawing.Point(X1, 1)
    End Sub
    Private Sub SubOc_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Attached only here, so the size changes made during Load do not recentre the panel.
        AddHandler Me.Resize, AddressOf SubOc_Resize
        MainForm.SetByte386Controls(MainForm.HexSpdBuffer(386))
        MainForm.XmpControls()
        ' Attached after the calls above, so any check changes those calls make do not reach this
        ' handler.
        AddHandler CbEnabled1.CheckedChanged, AddressOf ChEnabled_CheckedChanged
        AddHandler CbEnabled2.CheckedChanged, AddressOf ChEnabled_CheckedChanged
        bfValFreq0 = TbFreq0.Text
    End Sub

End Class
