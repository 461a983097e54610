Partial Class SubOc
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubOc))
        Me.PanelSubBody = New System.Windows.Forms.Panel()
        Me.PanelOcBody = New System.Windows.Forms.Panel()
        Me.PanelAdvanced = New System.Windows.Forms.Panel()
        Me.GbAdvanced = New System.Windows.Forms.GroupBox()
        Me.TlpAdvanced = New System.Windows.Forms.TableLayoutPanel()
        Me.TbTrc0 = New System.Windows.Forms.TextBox()
        Me.TbTrc1 = New System.Windows.Forms.TextBox()
        Me.TbTrc2 = New System.Windows.Forms.TextBox()
        Me.LblTrc = New System.Windows.Forms.Label()
        Me.TbTrfc1_1 = New System.Windows.Forms.TextBox()
        Me.TbTrfc1_0 = New System.Windows.Forms.TextBox()
        Me.TbTrfc1_2 = New System.Windows.Forms.TextBox()
        Me.LblTrfc1 = New System.Windows.Forms.Label()
        Me.TbTrfc2_1 = New System.Windows.Forms.TextBox()
        Me.TbTrfc2_0 = New System.Windows.Forms.TextBox()
        Me.TbTrfc2_2 = New System.Windows.Forms.TextBox()
        Me.LblTrfc2 = New System.Windows.Forms.Label()
        Me.TbTrfc4_1 = New System.Windows.Forms.TextBox()
        Me.TbTrfc4_0 = New System.Windows.Forms.TextBox()
        Me.TbTrfc4_2 = New System.Windows.Forms.TextBox()
        Me.LblTrfc4 = New System.Windows.Forms.Label()
        Me.TbTfaw1 = New System.Windows.Forms.TextBox()
        Me.TbTfaw0 = New System.Windows.Forms.TextBox()
        Me.TbTfaw2 = New System.Windows.Forms.TextBox()
        Me.LblTfaw = New System.Windows.Forms.Label()
        Me.TbTrrds1 = New System.Windows.Forms.TextBox()
        Me.TbTrrds0 = New System.Windows.Forms.TextBox()
        Me.TbTrrds2 = New System.Windows.Forms.TextBox()
        Me.LblTrrds = New System.Windows.Forms.Label()
        Me.TbTrrdl2 = New System.Windows.Forms.TextBox()
        Me.TbTrrdl1 = New System.Windows.Forms.TextBox()
        Me.TbTrrdl0 = New System.Windows.Forms.TextBox()
        Me.LblTrrdl = New System.Windows.Forms.Label()
        Me.TbTccdl0 = New System.Windows.Forms.TextBox()
        Me.LblTccdl = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TbTwr0 = New System.Windows.Forms.TextBox()
        Me.LblTwr = New System.Windows.Forms.Label()
        Me.LblTwtrs0 = New System.Windows.Forms.Label()
        Me.TbTwtrs0 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LblTwtrl0 = New System.Windows.Forms.Label()
        Me.TbTwtrl0 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblAdvanced2 = New System.Windows.Forms.Label()
        Me.PanelAdvancedTitle = New System.Windows.Forms.Panel()
        Me.LblAdvanced = New System.Windows.Forms.Label()
        Me.GbRead = New System.Windows.Forms.GroupBox()
        Me.TlpOcConfig = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnCopy2 = New System.Windows.Forms.Button()
        Me.BtnCopy1 = New System.Windows.Forms.Button()
        Me.LblCopy = New System.Windows.Forms.Label()
        Me.LblMainProfile = New System.Windows.Forms.Label()
        Me.LblFunctionDescribed = New System.Windows.Forms.Label()
        Me.LblProfile1 = New System.Windows.Forms.Label()
        Me.LblProfile2 = New System.Windows.Forms.Label()
        Me.LblEnabled = New System.Windows.Forms.Label()
        Me.CbEnabled = New System.Windows.Forms.CheckBox()
        Me.CbEnabled2 = New System.Windows.Forms.CheckBox()
        Me.CbEnabled1 = New System.Windows.Forms.CheckBox()
        Me.CbDpc2 = New System.Windows.Forms.ComboBox()
        Me.CbDpc1 = New System.Windows.Forms.ComboBox()
        Me.LblDpc = New System.Windows.Forms.Label()
        Me.LblDpcMain = New System.Windows.Forms.Label()
        Me.LblVdd = New System.Windows.Forms.Label()
        Me.LblVddMain = New System.Windows.Forms.Label()
        Me.PanelVdd1 = New System.Windows.Forms.Panel()
        Me.TbVdd1 = New System.Windows.Forms.TextBox()
        Me.LblVddV1 = New System.Windows.Forms.Label()
        Me.LblVdd1_1 = New System.Windows.Forms.Label()
        Me.PanelVdd2 = New System.Windows.Forms.Panel()
        Me.LblVdd1_2 = New System.Windows.Forms.Label()
        Me.TbVdd2 = New System.Windows.Forms.TextBox()
        Me.LblVddV2 = New System.Windows.Forms.Label()
        Me.TbFreq2 = New System.Windows.Forms.TextBox()
        Me.LblFreq = New System.Windows.Forms.Label()
        Me.TbFreq0 = New System.Windows.Forms.TextBox()
        Me.TbFreq1 = New System.Windows.Forms.TextBox()
        Me.BtnCas2 = New System.Windows.Forms.Button()
        Me.BtnCas1 = New System.Windows.Forms.Button()
        Me.LblCas = New System.Windows.Forms.Label()
        Me.BtnCas0 = New System.Windows.Forms.Button()
        Me.TbTaa2 = New System.Windows.Forms.TextBox()
        Me.LblTaa = New System.Windows.Forms.Label()
        Me.TbTaa0 = New System.Windows.Forms.TextBox()
        Me.TbTaa1 = New System.Windows.Forms.TextBox()
        Me.TbTrcd2 = New System.Windows.Forms.TextBox()
        Me.TbTrcd1 = New System.Windows.Forms.TextBox()
        Me.TbTrcd0 = New System.Windows.Forms.TextBox()
        Me.LblTrcd = New System.Windows.Forms.Label()
        Me.TbTrp2 = New System.Windows.Forms.TextBox()
        Me.TbTrp1 = New System.Windows.Forms.TextBox()
        Me.TbTrp0 = New System.Windows.Forms.TextBox()
        Me.LblTrp = New System.Windows.Forms.Label()
        Me.TbTras2 = New System.Windows.Forms.TextBox()
        Me.TbTras1 = New System.Windows.Forms.TextBox()
        Me.TbTras0 = New System.Windows.Forms.TextBox()
        Me.LblTras = New System.Windows.Forms.Label()
        Me.LblCopyConfig = New System.Windows.Forms.Label()
        Me.PanelSubBody.SuspendLayout()
        Me.PanelOcBody.SuspendLayout()
        Me.PanelAdvanced.SuspendLayout()
        Me.GbAdvanced.SuspendLayout()
        Me.TlpAdvanced.SuspendLayout()
        Me.PanelAdvancedTitle.SuspendLayout()
        Me.GbRead.SuspendLayout()
        Me.TlpOcConfig.SuspendLayout()
        Me.PanelVdd1.SuspendLayout()
        Me.PanelVdd2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSubBody
        '
        Me.PanelSubBody.AutoScroll = True
        Me.PanelSubBody.Controls.Add(Me.PanelOcBody)
        Me.PanelSubBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSubBody.Location = New System.Drawing.Point(0, 0)
        Me.PanelSubBody.Margin = New System.Windows.Forms.Padding(8)
        Me.PanelSubBody.Name = "PanelSubBody"
        Me.PanelSubBody.Size = New System.Drawing.Size(584, 1054)
        Me.PanelSubBody.TabIndex = 0
        '
        'PanelOcBody
        '
        Me.PanelOcBody.AutoScroll = True
        Me.PanelOcBody.AutoSize = True
        Me.PanelOcBody.Controls.Add(Me.PanelAdvanced)
        Me.PanelOcBody.Controls.Add(Me.PanelAdvancedTitle)
        Me.PanelOcBody.Controls.Add(Me.GbRead)
        Me.PanelOcBody.Location = New System.Drawing.Point(17, 1)
        Me.PanelOcBody.Margin = New System.Windows.Forms.Padding(8)
        Me.PanelOcBody.Name = "PanelOcBody"
        Me.PanelOcBody.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelOcBody.Size = New System.Drawing.Size(550, 753)
        Me.PanelOcBody.TabIndex = 5
        '
        'PanelAdvanced
        '
        Me.PanelAdvanced.Controls.Add(Me.GbAdvanced)
        Me.PanelAdvanced.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAdvanced.Location = New System.Drawing.Point(8, 392)
        Me.PanelAdvanced.Name = "PanelAdvanced"
        Me.PanelAdvanced.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.PanelAdvanced.Size = New System.Drawing.Size(534, 353)
        Me.PanelAdvanced.TabIndex = 2
        '
        'GbAdvanced
        '
        Me.GbAdvanced.Controls.Add(Me.TlpAdvanced)
        Me.GbAdvanced.Controls.Add(Me.LblAdvanced2)
        Me.GbAdvanced.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GbAdvanced.Location = New System.Drawing.Point(0, 8)
        Me.GbAdvanced.Name = "GbAdvanced"
        Me.GbAdvanced.Padding = New System.Windows.Forms.Padding(16, 8, 16, 12)
        Me.GbAdvanced.Size = New System.Drawing.Size(534, 345)
        Me.GbAdvanced.TabIndex = 0
        Me.GbAdvanced.TabStop = False
        '
        'TlpAdvanced
        '
        Me.TlpAdvanced.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpAdvanced.ColumnCount = 4
        Me.TlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 282.0!))
        Me.TlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TlpAdvanced.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TlpAdvanced.Controls.Add(Me.TbTrc0, 1, 0)
        Me.TlpAdvanced.Controls.Add(Me.TbTrc1, 2, 0)
        Me.TlpAdvanced.Controls.Add(Me.TbTrc2, 3, 0)
        Me.TlpAdvanced.Controls.Add(Me.LblTrc, 0, 0)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc1_1, 2, 1)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc1_0, 1, 1)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc1_2, 3, 1)
        Me.TlpAdvanced.Controls.Add(Me.LblTrfc1, 0, 1)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc2_1, 2, 2)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc2_0, 1, 2)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc2_2, 3, 2)
        Me.TlpAdvanced.Controls.Add(Me.LblTrfc2, 0, 2)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc4_1, 2, 3)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc4_0, 1, 3)
        Me.TlpAdvanced.Controls.Add(Me.TbTrfc4_2, 3, 3)
        Me.TlpAdvanced.Controls.Add(Me.LblTrfc4, 0, 3)
        Me.TlpAdvanced.Controls.Add(Me.TbTfaw1, 2, 4)
        Me.TlpAdvanced.Controls.Add(Me.TbTfaw0, 1, 4)
        Me.TlpAdvanced.Controls.Add(Me.TbTfaw2, 3, 4)
        Me.TlpAdvanced.Controls.Add(Me.LblTfaw, 0, 4)
        Me.TlpAdvanced.Controls.Add(Me.TbTrrds1, 2, 5)
        Me.TlpAdvanced.Controls.Add(Me.TbTrrds0, 1, 5)
        Me.TlpAdvanced.Controls.Add(Me.TbTrrds2, 3, 5)
        Me.TlpAdvanced.Controls.Add(Me.LblTrrds, 0, 5)
        Me.TlpAdvanced.Controls.Add(Me.TbTrrdl2, 3, 6)
        Me.TlpAdvanced.Controls.Add(Me.TbTrrdl1, 2, 6)
        Me.TlpAdvanced.Controls.Add(Me.TbTrrdl0, 1, 6)
        Me.TlpAdvanced.Controls.Add(Me.LblTrrdl, 0, 6)
        Me.TlpAdvanced.Controls.Add(Me.TbTccdl0, 1, 7)
        Me.TlpAdvanced.Controls.Add(Me.LblTccdl, 0, 7)
        Me.TlpAdvanced.Controls.Add(Me.Label2, 3, 7)
        Me.TlpAdvanced.Controls.Add(Me.Label1, 2, 7)
        Me.TlpAdvanced.Controls.Add(Me.Label4, 3, 8)
        Me.TlpAdvanced.Controls.Add(Me.Label3, 2, 8)
        Me.TlpAdvanced.Controls.Add(Me.TbTwr0, 1, 8)
        Me.TlpAdvanced.Controls.Add(Me.LblTwr, 0, 8)
        Me.TlpAdvanced.Controls.Add(Me.LblTwtrs0, 0, 9)
        Me.TlpAdvanced.Controls.Add(Me.TbTwtrs0, 1, 9)
        Me.TlpAdvanced.Controls.Add(Me.Label6, 3, 9)
        Me.TlpAdvanced.Controls.Add(Me.Label5, 2, 9)
        Me.TlpAdvanced.Controls.Add(Me.Label7, 2, 10)
        Me.TlpAdvanced.Controls.Add(Me.LblTwtrl0, 0, 10)
        Me.TlpAdvanced.Controls.Add(Me.TbTwtrl0, 1, 10)
        Me.TlpAdvanced.Controls.Add(Me.Label8, 3, 10)
        Me.TlpAdvanced.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpAdvanced.Location = New System.Drawing.Point(16, 24)
        Me.TlpAdvanced.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me.TlpAdvanced.Name = "TlpAdvanced"
        Me.TlpAdvanced.RowCount = 11
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpAdvanced.Size = New System.Drawing.Size(502, 309)
        Me.TlpAdvanced.TabIndex = 1
        '
        'TbTrc0
        '
        Me.TbTrc0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrc0.Location = New System.Drawing.Point(286, 3)
        Me.TbTrc0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrc0.MaxLength = 3
        Me.TbTrc0.Name = "TbTrc0"
        Me.TbTrc0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrc0.TabIndex = 6
        Me.TbTrc0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrc1
        '
        Me.TbTrc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrc1.Location = New System.Drawing.Point(359, 3)
        Me.TbTrc1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrc1.MaxLength = 2
        Me.TbTrc1.Name = "TbTrc1"
        Me.TbTrc1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrc1.TabIndex = 27
        Me.TbTrc1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrc2
        '
        Me.TbTrc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrc2.Location = New System.Drawing.Point(432, 3)
        Me.TbTrc2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrc2.MaxLength = 2
        Me.TbTrc2.Name = "TbTrc2"
        Me.TbTrc2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrc2.TabIndex = 44
        Me.TbTrc2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrc
        '
        Me.LblTrc.AutoSize = True
        Me.LblTrc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrc.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrc.Location = New System.Drawing.Point(4, 1)
        Me.LblTrc.Name = "LblTrc"
        Me.LblTrc.Size = New System.Drawing.Size(276, 27)
        Me.LblTrc.TabIndex = 133
        Me.LblTrc.Text = "Active to Active/Refresh Delay Time (tRC)"
        Me.LblTrc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTrfc1_1
        '
        Me.TbTrfc1_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc1_1.Location = New System.Drawing.Point(359, 31)
        Me.TbTrfc1_1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc1_1.MaxLength = 3
        Me.TbTrfc1_1.Name = "TbTrfc1_1"
        Me.TbTrfc1_1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc1_1.TabIndex = 28
        Me.TbTrfc1_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrfc1_0
        '
        Me.TbTrfc1_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc1_0.Location = New System.Drawing.Point(286, 31)
        Me.TbTrfc1_0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc1_0.MaxLength = 3
        Me.TbTrfc1_0.Name = "TbTrfc1_0"
        Me.TbTrfc1_0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc1_0.TabIndex = 7
        Me.TbTrfc1_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrfc1_2
        '
        Me.TbTrfc1_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc1_2.Location = New System.Drawing.Point(432, 31)
        Me.TbTrfc1_2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc1_2.MaxLength = 3
        Me.TbTrfc1_2.Name = "TbTrfc1_2"
        Me.TbTrfc1_2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc1_2.TabIndex = 45
        Me.TbTrfc1_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrfc1
        '
        Me.LblTrfc1.AutoSize = True
        Me.LblTrfc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrfc1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrfc1.Location = New System.Drawing.Point(4, 29)
        Me.LblTrfc1.Name = "LblTrfc1"
        Me.LblTrfc1.Size = New System.Drawing.Size(276, 27)
        Me.LblTrfc1.TabIndex = 129
        Me.LblTrfc1.Text = "Refresh Recovery Delay Time (tRFC1)"
        Me.LblTrfc1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTrfc2_1
        '
        Me.TbTrfc2_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc2_1.Location = New System.Drawing.Point(359, 59)
        Me.TbTrfc2_1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc2_1.MaxLength = 3
        Me.TbTrfc2_1.Name = "TbTrfc2_1"
        Me.TbTrfc2_1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc2_1.TabIndex = 29
        Me.TbTrfc2_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrfc2_0
        '
        Me.TbTrfc2_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc2_0.Location = New System.Drawing.Point(286, 59)
        Me.TbTrfc2_0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc2_0.MaxLength = 3
        Me.TbTrfc2_0.Name = "TbTrfc2_0"
        Me.TbTrfc2_0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc2_0.TabIndex = 8
        Me.TbTrfc2_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrfc2_2
        '
        Me.TbTrfc2_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc2_2.Location = New System.Drawing.Point(432, 59)
        Me.TbTrfc2_2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc2_2.MaxLength = 3
        Me.TbTrfc2_2.Name = "TbTrfc2_2"
        Me.TbTrfc2_2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc2_2.TabIndex = 46
        Me.TbTrfc2_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrfc2
        '
        Me.LblTrfc2.AutoSize = True
        Me.LblTrfc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrfc2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrfc2.Location = New System.Drawing.Point(4, 57)
        Me.LblTrfc2.Name = "LblTrfc2"
        Me.LblTrfc2.Size = New System.Drawing.Size(276, 27)
        Me.LblTrfc2.TabIndex = 125
        Me.LblTrfc2.Text = "Refresh Recovery Delay Time (tRFC2)"
        Me.LblTrfc2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTrfc4_1
        '
        Me.TbTrfc4_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc4_1.Location = New System.Drawing.Point(359, 87)
        Me.TbTrfc4_1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc4_1.MaxLength = 3
        Me.TbTrfc4_1.Name = "TbTrfc4_1"
        Me.TbTrfc4_1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc4_1.TabIndex = 30
        Me.TbTrfc4_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrfc4_0
        '
        Me.TbTrfc4_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc4_0.Location = New System.Drawing.Point(286, 87)
        Me.TbTrfc4_0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc4_0.MaxLength = 3
        Me.TbTrfc4_0.Name = "TbTrfc4_0"
        Me.TbTrfc4_0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc4_0.TabIndex = 9
        Me.TbTrfc4_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrfc4_2
        '
        Me.TbTrfc4_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrfc4_2.Location = New System.Drawing.Point(432, 87)
        Me.TbTrfc4_2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrfc4_2.MaxLength = 3
        Me.TbTrfc4_2.Name = "TbTrfc4_2"
        Me.TbTrfc4_2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrfc4_2.TabIndex = 47
        Me.TbTrfc4_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrfc4
        '
        Me.LblTrfc4.AutoSize = True
        Me.LblTrfc4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrfc4.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrfc4.Location = New System.Drawing.Point(4, 85)
        Me.LblTrfc4.Name = "LblTrfc4"
        Me.LblTrfc4.Size = New System.Drawing.Size(276, 27)
        Me.LblTrfc4.TabIndex = 121
        Me.LblTrfc4.Text = "Refresh Recovery Delay Time (tRFC4)"
        Me.LblTrfc4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTfaw1
        '
        Me.TbTfaw1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTfaw1.Location = New System.Drawing.Point(359, 115)
        Me.TbTfaw1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTfaw1.MaxLength = 3
        Me.TbTfaw1.Name = "TbTfaw1"
        Me.TbTfaw1.Size = New System.Drawing.Size(68, 23)
        Me.TbTfaw1.TabIndex = 31
        Me.TbTfaw1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTfaw0
        '
        Me.TbTfaw0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTfaw0.Location = New System.Drawing.Point(286, 115)
        Me.TbTfaw0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTfaw0.MaxLength = 3
        Me.TbTfaw0.Name = "TbTfaw0"
        Me.TbTfaw0.Size = New System.Drawing.Size(68, 23)
        Me.TbTfaw0.TabIndex = 10
        Me.TbTfaw0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTfaw2
        '
        Me.TbTfaw2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTfaw2.Location = New System.Drawing.Point(432, 115)
        Me.TbTfaw2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTfaw2.MaxLength = 3
        Me.TbTfaw2.Name = "TbTfaw2"
        Me.TbTfaw2.Size = New System.Drawing.Size(68, 23)
        Me.TbTfaw2.TabIndex = 48
        Me.TbTfaw2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTfaw
        '
        Me.LblTfaw.AutoSize = True
        Me.LblTfaw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTfaw.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTfaw.Location = New System.Drawing.Point(4, 113)
        Me.LblTfaw.Name = "LblTfaw"
        Me.LblTfaw.Size = New System.Drawing.Size(276, 27)
        Me.LblTfaw.TabIndex = 117
        Me.LblTfaw.Text = "Four Activate Window Time (tFAW)"
        Me.LblTfaw.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTrrds1
        '
        Me.TbTrrds1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrrds1.Location = New System.Drawing.Point(359, 143)
        Me.TbTrrds1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrrds1.MaxLength = 2
        Me.TbTrrds1.Name = "TbTrrds1"
        Me.TbTrrds1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrrds1.TabIndex = 32
        Me.TbTrrds1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrrds0
        '
        Me.TbTrrds0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrrds0.Location = New System.Drawing.Point(286, 143)
        Me.TbTrrds0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrrds0.MaxLength = 2
        Me.TbTrrds0.Name = "TbTrrds0"
        Me.TbTrrds0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrrds0.TabIndex = 11
        Me.TbTrrds0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrrds2
        '
        Me.TbTrrds2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrrds2.Location = New System.Drawing.Point(432, 143)
        Me.TbTrrds2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrrds2.MaxLength = 2
        Me.TbTrrds2.Name = "TbTrrds2"
        Me.TbTrrds2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrrds2.TabIndex = 49
        Me.TbTrrds2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrrds
        '
        Me.LblTrrds.AutoSize = True
        Me.LblTrrds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrrds.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrrds.Location = New System.Drawing.Point(4, 141)
        Me.LblTrrds.Name = "LblTrrds"
        Me.LblTrrds.Size = New System.Drawing.Size(276, 27)
        Me.LblTrrds.TabIndex = 113
        Me.LblTrrds.Text = "Activate to Activate Delay Time(tRRD_S)"
        Me.LblTrrds.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTrrdl2
        '
        Me.TbTrrdl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrrdl2.Location = New System.Drawing.Point(432, 171)
        Me.TbTrrdl2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrrdl2.MaxLength = 2
        Me.TbTrrdl2.Name = "TbTrrdl2"
        Me.TbTrrdl2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrrdl2.TabIndex = 50
        Me.TbTrrdl2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrrdl1
        '
        Me.TbTrrdl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrrdl1.Location = New System.Drawing.Point(359, 171)
        Me.TbTrrdl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrrdl1.MaxLength = 2
        Me.TbTrrdl1.Name = "TbTrrdl1"
        Me.TbTrrdl1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrrdl1.TabIndex = 33
        Me.TbTrrdl1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrrdl0
        '
        Me.TbTrrdl0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrrdl0.Location = New System.Drawing.Point(286, 171)
        Me.TbTrrdl0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrrdl0.MaxLength = 2
        Me.TbTrrdl0.Name = "TbTrrdl0"
        Me.TbTrrdl0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrrdl0.TabIndex = 12
        Me.TbTrrdl0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrrdl
        '
        Me.LblTrrdl.AutoSize = True
        Me.LblTrrdl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrrdl.Location = New System.Drawing.Point(4, 169)
        Me.LblTrrdl.Name = "LblTrrdl"
        Me.LblTrrdl.Size = New System.Drawing.Size(276, 27)
        Me.LblTrrdl.TabIndex = 109
        Me.LblTrrdl.Text = "Activate to Activate Delay Time(tRRD_L)"
        Me.LblTrrdl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTccdl0
        '
        Me.TbTccdl0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTccdl0.Location = New System.Drawing.Point(286, 199)
        Me.TbTccdl0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTccdl0.MaxLength = 2
        Me.TbTccdl0.Name = "TbTccdl0"
        Me.TbTccdl0.Size = New System.Drawing.Size(68, 23)
        Me.TbTccdl0.TabIndex = 13
        Me.TbTccdl0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTccdl
        '
        Me.LblTccdl.AutoSize = True
        Me.LblTccdl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTccdl.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTccdl.Location = New System.Drawing.Point(4, 197)
        Me.LblTccdl.Name = "LblTccdl"
        Me.LblTccdl.Size = New System.Drawing.Size(276, 27)
        Me.LblTccdl.TabIndex = 105
        Me.LblTccdl.Text = "CAS to CAS Delay Time (tCCD_L)"
        Me.LblTccdl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(433, 197)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 27)
        Me.Label2.TabIndex = 103
        Me.Label2.Text = "－"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(360, 197)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 27)
        Me.Label1.TabIndex = 102
        Me.Label1.Text = "－"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(433, 225)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 27)
        Me.Label4.TabIndex = 101
        Me.Label4.Text = "－"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Location = New System.Drawing.Point(360, 225)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 27)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "－"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TbTwr0
        '
        Me.TbTwr0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTwr0.Location = New System.Drawing.Point(286, 227)
        Me.TbTwr0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTwr0.MaxLength = 2
        Me.TbTwr0.Name = "TbTwr0"
        Me.TbTwr0.Size = New System.Drawing.Size(68, 23)
        Me.TbTwr0.TabIndex = 14
        Me.TbTwr0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTwr
        '
        Me.LblTwr.AutoSize = True
        Me.LblTwr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTwr.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTwr.Location = New System.Drawing.Point(4, 225)
        Me.LblTwr.Name = "LblTwr"
        Me.LblTwr.Size = New System.Drawing.Size(276, 27)
        Me.LblTwr.TabIndex = 98
        Me.LblTwr.Text = "Write Recovery Time (tWR)"
        Me.LblTwr.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTwtrs0
        '
        Me.LblTwtrs0.AutoSize = True
        Me.LblTwtrs0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTwtrs0.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTwtrs0.Location = New System.Drawing.Point(4, 253)
        Me.LblTwtrs0.Name = "LblTwtrs0"
        Me.LblTwtrs0.Size = New System.Drawing.Size(276, 27)
        Me.LblTwtrs0.TabIndex = 97
        Me.LblTwtrs0.Text = "Write to Read Time (tWTR_S)"
        Me.LblTwtrs0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTwtrs0
        '
        Me.TbTwtrs0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTwtrs0.Location = New System.Drawing.Point(286, 255)
        Me.TbTwtrs0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTwtrs0.MaxLength = 2
        Me.TbTwtrs0.Name = "TbTwtrs0"
        Me.TbTwtrs0.Size = New System.Drawing.Size(68, 23)
        Me.TbTwtrs0.TabIndex = 15
        Me.TbTwtrs0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Location = New System.Drawing.Point(433, 253)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(66, 27)
        Me.Label6.TabIndex = 95
        Me.Label6.Text = "－"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(360, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 27)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "－"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(360, 281)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 27)
        Me.Label7.TabIndex = 93
        Me.Label7.Text = "－"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTwtrl0
        '
        Me.LblTwtrl0.AutoSize = True
        Me.LblTwtrl0.BackColor = System.Drawing.Color.Transparent
        Me.LblTwtrl0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTwtrl0.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTwtrl0.Location = New System.Drawing.Point(4, 281)
        Me.LblTwtrl0.Name = "LblTwtrl0"
        Me.LblTwtrl0.Size = New System.Drawing.Size(276, 27)
        Me.LblTwtrl0.TabIndex = 92
        Me.LblTwtrl0.Text = "Write to Read Time (tWTR_L)"
        Me.LblTwtrl0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTwtrl0
        '
        Me.TbTwtrl0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTwtrl0.Location = New System.Drawing.Point(286, 283)
        Me.TbTwtrl0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTwtrl0.MaxLength = 2
        Me.TbTwtrl0.Name = "TbTwtrl0"
        Me.TbTwtrl0.Size = New System.Drawing.Size(68, 23)
        Me.TbTwtrl0.TabIndex = 16
        Me.TbTwtrl0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Location = New System.Drawing.Point(433, 281)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 27)
        Me.Label8.TabIndex = 90
        Me.Label8.Text = "－"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAdvanced2
        '
        Me.LblAdvanced2.AutoSize = True
        Me.LblAdvanced2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAdvanced2.Location = New System.Drawing.Point(8, 0)
        Me.LblAdvanced2.Name = "LblAdvanced2"
        Me.LblAdvanced2.Size = New System.Drawing.Size(169, 15)
        Me.LblAdvanced2.TabIndex = 0
        Me.LblAdvanced2.Text = "Advanced Timing Control ▲"
        '
        'PanelAdvancedTitle
        '
        Me.PanelAdvancedTitle.Controls.Add(Me.LblAdvanced)
        Me.PanelAdvancedTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAdvancedTitle.Location = New System.Drawing.Point(8, 361)
        Me.PanelAdvancedTitle.Name = "PanelAdvancedTitle"
        Me.PanelAdvancedTitle.Size = New System.Drawing.Size(534, 31)
        Me.PanelAdvancedTitle.TabIndex = 1
        '
        'LblAdvanced
        '
        Me.LblAdvanced.AutoSize = True
        Me.LblAdvanced.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblAdvanced.Location = New System.Drawing.Point(8, 8)
        Me.LblAdvanced.Margin = New System.Windows.Forms.Padding(8)
        Me.LblAdvanced.Name = "LblAdvanced"
        Me.LblAdvanced.Size = New System.Drawing.Size(169, 15)
        Me.LblAdvanced.TabIndex = 0
        Me.LblAdvanced.Text = "Advanced Timing Control ▼"
        Me.LblAdvanced.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GbRead
        '
        Me.GbRead.Controls.Add(Me.TlpOcConfig)
        Me.GbRead.Dock = System.Windows.Forms.DockStyle.Top
        Me.GbRead.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GbRead.Location = New System.Drawing.Point(8, 8)
        Me.GbRead.Name = "GbRead"
        Me.GbRead.Padding = New System.Windows.Forms.Padding(16, 8, 16, 12)
        Me.GbRead.Size = New System.Drawing.Size(534, 353)
        Me.GbRead.TabIndex = 0
        Me.GbRead.TabStop = False
        Me.GbRead.Text = "DRAM Parameters"
        '
        'TlpOcConfig
        '
        Me.TlpOcConfig.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpOcConfig.ColumnCount = 4
        Me.TlpOcConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 282.0!))
        Me.TlpOcConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TlpOcConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TlpOcConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 72.0!))
        Me.TlpOcConfig.Controls.Add(Me.BtnCopy2, 3, 2)
        Me.TlpOcConfig.Controls.Add(Me.BtnCopy1, 2, 2)
        Me.TlpOcConfig.Controls.Add(Me.LblCopy, 1, 2)
        Me.TlpOcConfig.Controls.Add(Me.LblMainProfile, 1, 0)
        Me.TlpOcConfig.Controls.Add(Me.LblFunctionDescribed, 0, 0)
        Me.TlpOcConfig.Controls.Add(Me.LblProfile1, 2, 0)
        Me.TlpOcConfig.Controls.Add(Me.LblProfile2, 3, 0)
        Me.TlpOcConfig.Controls.Add(Me.LblEnabled, 0, 1)
        Me.TlpOcConfig.Controls.Add(Me.CbEnabled, 1, 1)
        Me.TlpOcConfig.Controls.Add(Me.CbEnabled2, 3, 1)
        Me.TlpOcConfig.Controls.Add(Me.CbEnabled1, 2, 1)
        Me.TlpOcConfig.Controls.Add(Me.CbDpc2, 3, 3)
        Me.TlpOcConfig.Controls.Add(Me.CbDpc1, 2, 3)
        Me.TlpOcConfig.Controls.Add(Me.LblDpc, 0, 3)
        Me.TlpOcConfig.Controls.Add(Me.LblDpcMain, 1, 3)
        Me.TlpOcConfig.Controls.Add(Me.LblVdd, 0, 4)
        Me.TlpOcConfig.Controls.Add(Me.LblVddMain, 1, 4)
        Me.TlpOcConfig.Controls.Add(Me.PanelVdd1, 2, 4)
        Me.TlpOcConfig.Controls.Add(Me.PanelVdd2, 3, 4)
        Me.TlpOcConfig.Controls.Add(Me.TbFreq2, 3, 5)
        Me.TlpOcConfig.Controls.Add(Me.LblFreq, 0, 5)
        Me.TlpOcConfig.Controls.Add(Me.TbFreq0, 1, 5)
        Me.TlpOcConfig.Controls.Add(Me.TbFreq1, 2, 5)
        Me.TlpOcConfig.Controls.Add(Me.BtnCas2, 3, 6)
        Me.TlpOcConfig.Controls.Add(Me.BtnCas1, 2, 6)
        Me.TlpOcConfig.Controls.Add(Me.LblCas, 0, 6)
        Me.TlpOcConfig.Controls.Add(Me.BtnCas0, 1, 6)
        Me.TlpOcConfig.Controls.Add(Me.TbTaa2, 3, 7)
        Me.TlpOcConfig.Controls.Add(Me.LblTaa, 0, 7)
        Me.TlpOcConfig.Controls.Add(Me.TbTaa0, 1, 7)
        Me.TlpOcConfig.Controls.Add(Me.TbTaa1, 2, 7)
        Me.TlpOcConfig.Controls.Add(Me.TbTrcd2, 3, 8)
        Me.TlpOcConfig.Controls.Add(Me.TbTrcd1, 2, 8)
        Me.TlpOcConfig.Controls.Add(Me.TbTrcd0, 1, 8)
        Me.TlpOcConfig.Controls.Add(Me.LblTrcd, 0, 8)
        Me.TlpOcConfig.Controls.Add(Me.TbTrp2, 3, 9)
        Me.TlpOcConfig.Controls.Add(Me.TbTrp1, 2, 9)
        Me.TlpOcConfig.Controls.Add(Me.TbTrp0, 1, 9)
        Me.TlpOcConfig.Controls.Add(Me.LblTrp, 0, 9)
        Me.TlpOcConfig.Controls.Add(Me.TbTras2, 3, 10)
        Me.TlpOcConfig.Controls.Add(Me.TbTras1, 2, 10)
        Me.TlpOcConfig.Controls.Add(Me.TbTras0, 1, 10)
        Me.TlpOcConfig.Controls.Add(Me.LblTras, 0, 10)
        Me.TlpOcConfig.Controls.Add(Me.LblCopyConfig, 0, 2)
        Me.TlpOcConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TlpOcConfig.Location = New System.Drawing.Point(16, 24)
        Me.TlpOcConfig.Margin = New System.Windows.Forms.Padding(8, 9, 8, 9)
        Me.TlpOcConfig.Name = "TlpOcConfig"
        Me.TlpOcConfig.RowCount = 11
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TlpOcConfig.Size = New System.Drawing.Size(502, 317)
        Me.TlpOcConfig.TabIndex = 0
        '
        'BtnCopy2
        '
        Me.BtnCopy2.Location = New System.Drawing.Point(438, 67)
        Me.BtnCopy2.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        Me.BtnCopy2.Name = "BtnCopy2"
        Me.BtnCopy2.Size = New System.Drawing.Size(56, 23)
        Me.BtnCopy2.TabIndex = 35
        Me.BtnCopy2.Text = "Copy"
        Me.BtnCopy2.UseVisualStyleBackColor = True
        '
        'BtnCopy1
        '
        Me.BtnCopy1.Location = New System.Drawing.Point(365, 67)
        Me.BtnCopy1.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        Me.BtnCopy1.Name = "BtnCopy1"
        Me.BtnCopy1.Size = New System.Drawing.Size(56, 23)
        Me.BtnCopy1.TabIndex = 18
        Me.BtnCopy1.Text = "Copy"
        Me.BtnCopy1.UseVisualStyleBackColor = True
        '
        'LblCopy
        '
        Me.LblCopy.AutoSize = True
        Me.LblCopy.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCopy.Location = New System.Drawing.Point(287, 65)
        Me.LblCopy.Name = "LblCopy"
        Me.LblCopy.Size = New System.Drawing.Size(66, 27)
        Me.LblCopy.TabIndex = 43
        Me.LblCopy.Text = "－"
        Me.LblCopy.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMainProfile
        '
        Me.LblMainProfile.AutoSize = True
        Me.LblMainProfile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblMainProfile.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblMainProfile.Location = New System.Drawing.Point(287, 1)
        Me.LblMainProfile.Name = "LblMainProfile"
        Me.LblMainProfile.Size = New System.Drawing.Size(66, 40)
        Me.LblMainProfile.TabIndex = 16
        Me.LblMainProfile.Text = "Main" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Profile"
        Me.LblMainProfile.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblFunctionDescribed
        '
        Me.LblFunctionDescribed.AutoSize = True
        Me.LblFunctionDescribed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFunctionDescribed.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblFunctionDescribed.Location = New System.Drawing.Point(4, 1)
        Me.LblFunctionDescribed.Name = "LblFunctionDescribed"
        Me.LblFunctionDescribed.Size = New System.Drawing.Size(276, 40)
        Me.LblFunctionDescribed.TabIndex = 15
        Me.LblFunctionDescribed.Text = "Function Described"
        Me.LblFunctionDescribed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblProfile1
        '
        Me.LblProfile1.AutoSize = True
        Me.LblProfile1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblProfile1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblProfile1.Location = New System.Drawing.Point(360, 1)
        Me.LblProfile1.Name = "LblProfile1"
        Me.LblProfile1.Size = New System.Drawing.Size(66, 40)
        Me.LblProfile1.TabIndex = 18
        Me.LblProfile1.Text = "XMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Profile 1"
        Me.LblProfile1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblProfile2
        '
        Me.LblProfile2.AutoSize = True
        Me.LblProfile2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblProfile2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblProfile2.Location = New System.Drawing.Point(433, 1)
        Me.LblProfile2.Name = "LblProfile2"
        Me.LblProfile2.Size = New System.Drawing.Size(66, 40)
        Me.LblProfile2.TabIndex = 19
        Me.LblProfile2.Text = "XMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Profile 2"
        Me.LblProfile2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEnabled
        '
        Me.LblEnabled.AutoSize = True
        Me.LblEnabled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblEnabled.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblEnabled.Location = New System.Drawing.Point(4, 42)
        Me.LblEnabled.Name = "LblEnabled"
        Me.LblEnabled.Size = New System.Drawing.Size(276, 22)
        Me.LblEnabled.TabIndex = 33
        Me.LblEnabled.Text = "XMP Profile Enabled / Disabled"
        Me.LblEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CbEnabled
        '
        Me.CbEnabled.AutoSize = True
        Me.CbEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbEnabled.Checked = True
        Me.CbEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbEnabled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbEnabled.Enabled = False
        Me.CbEnabled.Location = New System.Drawing.Point(286, 44)
        Me.CbEnabled.Margin = New System.Windows.Forms.Padding(2)
        Me.CbEnabled.Name = "CbEnabled"
        Me.CbEnabled.Size = New System.Drawing.Size(68, 18)
        Me.CbEnabled.TabIndex = 34
        Me.CbEnabled.TabStop = False
        Me.CbEnabled.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbEnabled.UseVisualStyleBackColor = True
        '
        'CbEnabled2
        '
        Me.CbEnabled2.AutoSize = True
        Me.CbEnabled2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbEnabled2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbEnabled2.Location = New System.Drawing.Point(432, 44)
        Me.CbEnabled2.Margin = New System.Windows.Forms.Padding(2)
        Me.CbEnabled2.Name = "CbEnabled2"
        Me.CbEnabled2.Size = New System.Drawing.Size(68, 18)
        Me.CbEnabled2.TabIndex = 34
        Me.CbEnabled2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbEnabled2.UseVisualStyleBackColor = True
        '
        'CbEnabled1
        '
        Me.CbEnabled1.AutoSize = True
        Me.CbEnabled1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbEnabled1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbEnabled1.Location = New System.Drawing.Point(359, 44)
        Me.CbEnabled1.Margin = New System.Windows.Forms.Padding(2)
        Me.CbEnabled1.Name = "CbEnabled1"
        Me.CbEnabled1.Size = New System.Drawing.Size(68, 18)
        Me.CbEnabled1.TabIndex = 17
        Me.CbEnabled1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbEnabled1.UseVisualStyleBackColor = True
        '
        'CbDpc2
        '
        Me.CbDpc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbDpc2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDpc2.FormattingEnabled = True
        Me.CbDpc2.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.CbDpc2.Location = New System.Drawing.Point(450, 95)
        Me.CbDpc2.Margin = New System.Windows.Forms.Padding(20, 2, 20, 2)
        Me.CbDpc2.Name = "CbDpc2"
        Me.CbDpc2.Size = New System.Drawing.Size(32, 23)
        Me.CbDpc2.TabIndex = 36
        '
        'CbDpc1
        '
        Me.CbDpc1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbDpc1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbDpc1.FormattingEnabled = True
        Me.CbDpc1.ItemHeight = 15
        Me.CbDpc1.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.CbDpc1.Location = New System.Drawing.Point(377, 95)
        Me.CbDpc1.Margin = New System.Windows.Forms.Padding(20, 2, 20, 2)
        Me.CbDpc1.Name = "CbDpc1"
        Me.CbDpc1.Size = New System.Drawing.Size(32, 23)
        Me.CbDpc1.TabIndex = 19
        '
        'LblDpc
        '
        Me.LblDpc.AutoSize = True
        Me.LblDpc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDpc.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblDpc.Location = New System.Drawing.Point(4, 93)
        Me.LblDpc.Name = "LblDpc"
        Me.LblDpc.Size = New System.Drawing.Size(276, 27)
        Me.LblDpc.TabIndex = 37
        Me.LblDpc.Text = "DIMM Per Channel (DPC)"
        Me.LblDpc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDpcMain
        '
        Me.LblDpcMain.AutoSize = True
        Me.LblDpcMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblDpcMain.Location = New System.Drawing.Point(287, 93)
        Me.LblDpcMain.Name = "LblDpcMain"
        Me.LblDpcMain.Size = New System.Drawing.Size(66, 27)
        Me.LblDpcMain.TabIndex = 38
        Me.LblDpcMain.Text = "－"
        Me.LblDpcMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVdd
        '
        Me.LblVdd.AutoSize = True
        Me.LblVdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVdd.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblVdd.Location = New System.Drawing.Point(4, 121)
        Me.LblVdd.Name = "LblVdd"
        Me.LblVdd.Size = New System.Drawing.Size(276, 27)
        Me.LblVdd.TabIndex = 17
        Me.LblVdd.Text = "Module Nominal Voltage, VDD"
        Me.LblVdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVddMain
        '
        Me.LblVddMain.AutoSize = True
        Me.LblVddMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblVddMain.Location = New System.Drawing.Point(287, 121)
        Me.LblVddMain.Name = "LblVddMain"
        Me.LblVddMain.Size = New System.Drawing.Size(66, 27)
        Me.LblVddMain.TabIndex = 20
        Me.LblVddMain.Text = "1.20V"
        Me.LblVddMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelVdd1
        '
        Me.PanelVdd1.Controls.Add(Me.TbVdd1)
        Me.PanelVdd1.Controls.Add(Me.LblVddV1)
        Me.PanelVdd1.Controls.Add(Me.LblVdd1_1)
        Me.PanelVdd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVdd1.Location = New System.Drawing.Point(357, 121)
        Me.PanelVdd1.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelVdd1.Name = "PanelVdd1"
        Me.PanelVdd1.Size = New System.Drawing.Size(72, 27)
        Me.PanelVdd1.TabIndex = 20
        '
        'TbVdd1
        '
        Me.TbVdd1.Location = New System.Drawing.Point(22, 2)
        Me.TbVdd1.MaxLength = 2
        Me.TbVdd1.Name = "TbVdd1"
        Me.TbVdd1.Size = New System.Drawing.Size(30, 23)
        Me.TbVdd1.TabIndex = 20
        Me.TbVdd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblVddV1
        '
        Me.LblVddV1.AutoSize = True
        Me.LblVddV1.Location = New System.Drawing.Point(55, 8)
        Me.LblVddV1.Name = "LblVddV1"
        Me.LblVddV1.Size = New System.Drawing.Size(15, 15)
        Me.LblVddV1.TabIndex = 1
        Me.LblVddV1.Text = "V"
        Me.LblVddV1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblVdd1_1
        '
        Me.LblVdd1_1.AutoSize = True
        Me.LblVdd1_1.Location = New System.Drawing.Point(3, 8)
        Me.LblVdd1_1.Name = "LblVdd1_1"
        Me.LblVdd1_1.Size = New System.Drawing.Size(18, 15)
        Me.LblVdd1_1.TabIndex = 0
        Me.LblVdd1_1.Text = "1."
        Me.LblVdd1_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelVdd2
        '
        Me.PanelVdd2.BackColor = System.Drawing.Color.Transparent
        Me.PanelVdd2.Controls.Add(Me.LblVdd1_2)
        Me.PanelVdd2.Controls.Add(Me.TbVdd2)
        Me.PanelVdd2.Controls.Add(Me.LblVddV2)
        Me.PanelVdd2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVdd2.Location = New System.Drawing.Point(430, 121)
        Me.PanelVdd2.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelVdd2.Name = "PanelVdd2"
        Me.PanelVdd2.Size = New System.Drawing.Size(72, 27)
        Me.PanelVdd2.TabIndex = 36
        '
        'LblVdd1_2
        '
        Me.LblVdd1_2.AutoSize = True
        Me.LblVdd1_2.Location = New System.Drawing.Point(3, 8)
        Me.LblVdd1_2.Name = "LblVdd1_2"
        Me.LblVdd1_2.Size = New System.Drawing.Size(18, 15)
        Me.LblVdd1_2.TabIndex = 3
        Me.LblVdd1_2.Text = "1."
        Me.LblVdd1_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbVdd2
        '
        Me.TbVdd2.Location = New System.Drawing.Point(22, 2)
        Me.TbVdd2.MaxLength = 2
        Me.TbVdd2.Name = "TbVdd2"
        Me.TbVdd2.Size = New System.Drawing.Size(30, 23)
        Me.TbVdd2.TabIndex = 37
        Me.TbVdd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblVddV2
        '
        Me.LblVddV2.AutoSize = True
        Me.LblVddV2.Location = New System.Drawing.Point(55, 8)
        Me.LblVddV2.Name = "LblVddV2"
        Me.LblVddV2.Size = New System.Drawing.Size(15, 15)
        Me.LblVddV2.TabIndex = 3
        Me.LblVddV2.Text = "V"
        Me.LblVddV2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TbFreq2
        '
        Me.TbFreq2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbFreq2.Location = New System.Drawing.Point(432, 151)
        Me.TbFreq2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbFreq2.MaxLength = 4
        Me.TbFreq2.Name = "TbFreq2"
        Me.TbFreq2.Size = New System.Drawing.Size(68, 23)
        Me.TbFreq2.TabIndex = 38
        Me.TbFreq2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblFreq
        '
        Me.LblFreq.AutoSize = True
        Me.LblFreq.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblFreq.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblFreq.Location = New System.Drawing.Point(4, 149)
        Me.LblFreq.Name = "LblFreq"
        Me.LblFreq.Size = New System.Drawing.Size(276, 27)
        Me.LblFreq.TabIndex = 0
        Me.LblFreq.Text = "DRAM Frequency"
        Me.LblFreq.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbFreq0
        '
        Me.TbFreq0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbFreq0.Location = New System.Drawing.Point(286, 151)
        Me.TbFreq0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbFreq0.MaxLength = 4
        Me.TbFreq0.Name = "TbFreq0"
        Me.TbFreq0.Size = New System.Drawing.Size(68, 23)
        Me.TbFreq0.TabIndex = 0
        Me.TbFreq0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbFreq1
        '
        Me.TbFreq1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbFreq1.Location = New System.Drawing.Point(359, 151)
        Me.TbFreq1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbFreq1.MaxLength = 4
        Me.TbFreq1.Name = "TbFreq1"
        Me.TbFreq1.Size = New System.Drawing.Size(68, 23)
        Me.TbFreq1.TabIndex = 21
        Me.TbFreq1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BtnCas2
        '
        Me.BtnCas2.Location = New System.Drawing.Point(438, 179)
        Me.BtnCas2.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        Me.BtnCas2.Name = "BtnCas2"
        Me.BtnCas2.Size = New System.Drawing.Size(56, 23)
        Me.BtnCas2.TabIndex = 39
        Me.BtnCas2.Text = "Edit"
        Me.BtnCas2.UseVisualStyleBackColor = True
        '
        'BtnCas1
        '
        Me.BtnCas1.Location = New System.Drawing.Point(365, 179)
        Me.BtnCas1.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        Me.BtnCas1.Name = "BtnCas1"
        Me.BtnCas1.Size = New System.Drawing.Size(56, 23)
        Me.BtnCas1.TabIndex = 22
        Me.BtnCas1.Text = "Edit"
        Me.BtnCas1.UseVisualStyleBackColor = True
        '
        'LblCas
        '
        Me.LblCas.AutoSize = True
        Me.LblCas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCas.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblCas.Location = New System.Drawing.Point(4, 177)
        Me.LblCas.Name = "LblCas"
        Me.LblCas.Size = New System.Drawing.Size(276, 27)
        Me.LblCas.TabIndex = 41
        Me.LblCas.Text = "CAS Latencies Supported"
        Me.LblCas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnCas0
        '
        Me.BtnCas0.Location = New System.Drawing.Point(292, 179)
        Me.BtnCas0.Margin = New System.Windows.Forms.Padding(8, 2, 8, 2)
        Me.BtnCas0.Name = "BtnCas0"
        Me.BtnCas0.Size = New System.Drawing.Size(56, 23)
        Me.BtnCas0.TabIndex = 1
        Me.BtnCas0.Text = "Edit"
        Me.BtnCas0.UseVisualStyleBackColor = True
        '
        'TbTaa2
        '
        Me.TbTaa2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTaa2.Location = New System.Drawing.Point(432, 207)
        Me.TbTaa2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTaa2.MaxLength = 2
        Me.TbTaa2.Name = "TbTaa2"
        Me.TbTaa2.Size = New System.Drawing.Size(68, 23)
        Me.TbTaa2.TabIndex = 40
        Me.TbTaa2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTaa
        '
        Me.LblTaa.AutoSize = True
        Me.LblTaa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTaa.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTaa.Location = New System.Drawing.Point(4, 205)
        Me.LblTaa.Name = "LblTaa"
        Me.LblTaa.Size = New System.Drawing.Size(276, 27)
        Me.LblTaa.TabIndex = 1
        Me.LblTaa.Text = "CAS Latency Time (tAA)"
        Me.LblTaa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTaa0
        '
        Me.TbTaa0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTaa0.Location = New System.Drawing.Point(286, 207)
        Me.TbTaa0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTaa0.MaxLength = 2
        Me.TbTaa0.Name = "TbTaa0"
        Me.TbTaa0.Size = New System.Drawing.Size(68, 23)
        Me.TbTaa0.TabIndex = 2
        Me.TbTaa0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTaa1
        '
        Me.TbTaa1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTaa1.Location = New System.Drawing.Point(359, 207)
        Me.TbTaa1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTaa1.MaxLength = 2
        Me.TbTaa1.Name = "TbTaa1"
        Me.TbTaa1.Size = New System.Drawing.Size(68, 23)
        Me.TbTaa1.TabIndex = 23
        Me.TbTaa1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrcd2
        '
        Me.TbTrcd2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrcd2.Location = New System.Drawing.Point(432, 235)
        Me.TbTrcd2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrcd2.MaxLength = 2
        Me.TbTrcd2.Name = "TbTrcd2"
        Me.TbTrcd2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrcd2.TabIndex = 41
        Me.TbTrcd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrcd1
        '
        Me.TbTrcd1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrcd1.Location = New System.Drawing.Point(359, 235)
        Me.TbTrcd1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrcd1.MaxLength = 2
        Me.TbTrcd1.Name = "TbTrcd1"
        Me.TbTrcd1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrcd1.TabIndex = 24
        Me.TbTrcd1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrcd0
        '
        Me.TbTrcd0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrcd0.Location = New System.Drawing.Point(286, 235)
        Me.TbTrcd0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrcd0.MaxLength = 2
        Me.TbTrcd0.Name = "TbTrcd0"
        Me.TbTrcd0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrcd0.TabIndex = 3
        Me.TbTrcd0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrcd
        '
        Me.LblTrcd.AutoSize = True
        Me.LblTrcd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrcd.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrcd.Location = New System.Drawing.Point(4, 233)
        Me.LblTrcd.Name = "LblTrcd"
        Me.LblTrcd.Size = New System.Drawing.Size(276, 27)
        Me.LblTrcd.TabIndex = 14
        Me.LblTrcd.Text = "RAS to CAS Delay Time (tRCD)"
        Me.LblTrcd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTrp2
        '
        Me.TbTrp2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrp2.Location = New System.Drawing.Point(432, 263)
        Me.TbTrp2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrp2.MaxLength = 2
        Me.TbTrp2.Name = "TbTrp2"
        Me.TbTrp2.Size = New System.Drawing.Size(68, 23)
        Me.TbTrp2.TabIndex = 42
        Me.TbTrp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrp1
        '
        Me.TbTrp1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrp1.Location = New System.Drawing.Point(359, 263)
        Me.TbTrp1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrp1.MaxLength = 2
        Me.TbTrp1.Name = "TbTrp1"
        Me.TbTrp1.Size = New System.Drawing.Size(68, 23)
        Me.TbTrp1.TabIndex = 25
        Me.TbTrp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTrp0
        '
        Me.TbTrp0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTrp0.Location = New System.Drawing.Point(286, 263)
        Me.TbTrp0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTrp0.MaxLength = 2
        Me.TbTrp0.Name = "TbTrp0"
        Me.TbTrp0.Size = New System.Drawing.Size(68, 23)
        Me.TbTrp0.TabIndex = 4
        Me.TbTrp0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTrp
        '
        Me.LblTrp.AutoSize = True
        Me.LblTrp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTrp.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTrp.Location = New System.Drawing.Point(4, 261)
        Me.LblTrp.Name = "LblTrp"
        Me.LblTrp.Size = New System.Drawing.Size(276, 27)
        Me.LblTrp.TabIndex = 8
        Me.LblTrp.Text = "Row Precharge Delay Time (tRP)"
        Me.LblTrp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TbTras2
        '
        Me.TbTras2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTras2.Location = New System.Drawing.Point(432, 291)
        Me.TbTras2.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTras2.MaxLength = 2
        Me.TbTras2.Name = "TbTras2"
        Me.TbTras2.Size = New System.Drawing.Size(68, 23)
        Me.TbTras2.TabIndex = 43
        Me.TbTras2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTras1
        '
        Me.TbTras1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTras1.Location = New System.Drawing.Point(359, 291)
        Me.TbTras1.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTras1.MaxLength = 2
        Me.TbTras1.Name = "TbTras1"
        Me.TbTras1.Size = New System.Drawing.Size(68, 23)
        Me.TbTras1.TabIndex = 26
        Me.TbTras1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbTras0
        '
        Me.TbTras0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbTras0.Location = New System.Drawing.Point(286, 291)
        Me.TbTras0.Margin = New System.Windows.Forms.Padding(2)
        Me.TbTras0.MaxLength = 2
        Me.TbTras0.Name = "TbTras0"
        Me.TbTras0.Size = New System.Drawing.Size(68, 23)
        Me.TbTras0.TabIndex = 5
        Me.TbTras0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblTras
        '
        Me.LblTras.AutoSize = True
        Me.LblTras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblTras.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTras.Location = New System.Drawing.Point(4, 289)
        Me.LblTras.Name = "LblTras"
        Me.LblTras.Size = New System.Drawing.Size(276, 27)
        Me.LblTras.TabIndex = 9
        Me.LblTras.Text = "Active to Precharge Delay Time (tRAS)"
        Me.LblTras.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCopyConfig
        '
        Me.LblCopyConfig.AutoSize = True
        Me.LblCopyConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblCopyConfig.Location = New System.Drawing.Point(4, 65)
        Me.LblCopyConfig.Name = "LblCopyConfig"
        Me.LblCopyConfig.Size = New System.Drawing.Size(276, 27)
        Me.LblCopyConfig.TabIndex = 42
        Me.LblCopyConfig.Text = "Copy configuration from Main Profile"
        Me.LblCopyConfig.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SubOc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 1054)
        Me.Controls.Add(Me.PanelSubBody)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(600, 300)
        Me.Name = "SubOc"
        Me.PanelSubBody.ResumeLayout(False)
        Me.PanelSubBody.PerformLayout()
        Me.PanelOcBody.ResumeLayout(False)
        Me.PanelAdvanced.ResumeLayout(False)
        Me.GbAdvanced.ResumeLayout(False)
        Me.GbAdvanced.PerformLayout()
        Me.TlpAdvanced.ResumeLayout(False)
        Me.TlpAdvanced.PerformLayout()
        Me.PanelAdvancedTitle.ResumeLayout(False)
        Me.PanelAdvancedTitle.PerformLayout()
        Me.GbRead.ResumeLayout(False)
        Me.TlpOcConfig.ResumeLayout(False)
        Me.TlpOcConfig.PerformLayout()
        Me.PanelVdd1.ResumeLayout(False)
        Me.PanelVdd1.PerformLayout()
        Me.PanelVdd2.ResumeLayout(False)
        Me.PanelVdd2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
