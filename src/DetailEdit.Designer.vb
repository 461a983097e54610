<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetailEdit
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DetailEdit))
        Me.TabMenu = New System.Windows.Forms.TabControl()
        Me.TabBasic = New System.Windows.Forms.TabPage()
        Me.DgvBasic = New System.Windows.Forms.DataGridView()
        Me.TabMod = New System.Windows.Forms.TabPage()
        Me.DgvMod = New System.Windows.Forms.DataGridView()
        Me.TabExt = New System.Windows.Forms.TabPage()
        Me.DgvExt = New System.Windows.Forms.DataGridView()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.DgvInfo = New System.Windows.Forms.DataGridView()
        Me.TabUser = New System.Windows.Forms.TabPage()
        Me.DgvUser = New System.Windows.Forms.DataGridView()
        Me.CheckBox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ByteNoBasic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunctionBasic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BinBasic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HexBasic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AscBasic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ByteNoMod = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunctionMod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BinMod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HexMod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AscMod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ByteNoExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunctionExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BinExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HexExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AscExt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ByteNoInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunctionInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BinInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HexInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AscInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ByteNoUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FunctionUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BinUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HexUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AscUser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabMenu.SuspendLayout()
        Me.TabBasic.SuspendLayout()
        CType(Me.DgvBasic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMod.SuspendLayout()
        CType(Me.DgvMod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabExt.SuspendLayout()
        CType(Me.DgvExt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabInfo.SuspendLayout()
        CType(Me.DgvInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabUser.SuspendLayout()
        CType(Me.DgvUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabMenu
        '
        Me.TabMenu.Controls.Add(Me.TabBasic)
        Me.TabMenu.Controls.Add(Me.TabMod)
        Me.TabMenu.Controls.Add(Me.TabExt)
        Me.TabMenu.Controls.Add(Me.TabInfo)
        Me.TabMenu.Controls.Add(Me.TabUser)
        Me.TabMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMenu.Location = New System.Drawing.Point(0, 0)
        Me.TabMenu.Name = "TabMenu"
        Me.TabMenu.SelectedIndex = 0
        Me.TabMenu.Size = New System.Drawing.Size(784, 561)
        Me.TabMenu.TabIndex = 1
        Me.TabMenu.TabStop = False
        '
        'TabBasic
        '
        Me.TabBasic.Controls.Add(Me.DgvBasic)
        Me.TabBasic.Location = New System.Drawing.Point(4, 24)
        Me.TabBasic.Name = "TabBasic"
        Me.TabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBasic.Size = New System.Drawing.Size(776, 533)
        Me.TabBasic.TabIndex = 0
        Me.TabBasic.Text = "Base Configuration"
        Me.TabBasic.UseVisualStyleBackColor = True
        '
        'DgvBasic
        '
        Me.DgvBasic.AllowUserToAddRows = False
        Me.DgvBasic.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvBasic.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvBasic.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvBasic.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CheckBox, Me.ByteNoBasic, Me.FunctionBasic, Me.BinBasic, Me.HexBasic, Me.AscBasic})
        Me.DgvBasic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvBasic.Location = New System.Drawing.Point(3, 3)
        Me.DgvBasic.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DgvBasic.Name = "DgvBasic"
        Me.DgvBasic.RowHeadersVisible = False
        Me.DgvBasic.RowTemplate.Height = 21
        Me.DgvBasic.Size = New System.Drawing.Size(770, 527)
        Me.DgvBasic.TabIndex = 1
        '
        'TabMod
        '
        Me.TabMod.Controls.Add(Me.DgvMod)
        Me.TabMod.Location = New System.Drawing.Point(4, 24)
        Me.TabMod.Name = "TabMod"
        Me.TabMod.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMod.Size = New System.Drawing.Size(776, 533)
        Me.TabMod.TabIndex = 1
        Me.TabMod.Text = "Module Specific"
        Me.TabMod.UseVisualStyleBackColor = True
        '
        'DgvMod
        '
        Me.DgvMod.AllowUserToAddRows = False
        Me.DgvMod.AllowUserToDeleteRows = False
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvMod.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.DgvMod.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvMod.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ByteNoMod, Me.DataGridViewTextBoxColumn1, Me.FunctionMod, Me.BinMod, Me.HexMod, Me.AscMod})
        Me.DgvMod.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvMod.Location = New System.Drawing.Point(3, 3)
        Me.DgvMod.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DgvMod.Name = "DgvMod"
        Me.DgvMod.RowHeadersVisible = False
        Me.DgvMod.RowTemplate.Height = 21
        Me.DgvMod.Size = New System.Drawing.Size(770, 527)
        Me.DgvMod.TabIndex = 1
        '
        'TabExt
        '
        Me.TabExt.Controls.Add(Me.DgvExt)
        Me.TabExt.Location = New System.Drawing.Point(4, 24)
        Me.TabExt.Name = "TabExt"
        Me.TabExt.Padding = New System.Windows.Forms.Padding(3)
        Me.TabExt.Size = New System.Drawing.Size(776, 533)
        Me.TabExt.TabIndex = 2
        Me.TabExt.Text = "Extended Function"
        Me.TabExt.UseVisualStyleBackColor = True
        '
        'DgvExt
        '
        Me.DgvExt.AllowUserToAddRows = False
        Me.DgvExt.AllowUserToDeleteRows = False
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvExt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle30
        Me.DgvExt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvExt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn2, Me.ByteNoExt, Me.FunctionExt, Me.BinExt, Me.HexExt, Me.AscExt})
        Me.DgvExt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvExt.Location = New System.Drawing.Point(3, 3)
        Me.DgvExt.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DgvExt.Name = "DgvExt"
        Me.DgvExt.RowHeadersVisible = False
        Me.DgvExt.RowTemplate.Height = 21
        Me.DgvExt.Size = New System.Drawing.Size(770, 527)
        Me.DgvExt.TabIndex = 1
        '
        'TabInfo
        '
        Me.TabInfo.Controls.Add(Me.DgvInfo)
        Me.TabInfo.Location = New System.Drawing.Point(4, 24)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInfo.Size = New System.Drawing.Size(776, 533)
        Me.TabInfo.TabIndex = 3
        Me.TabInfo.Text = "Manufacturing"
        Me.TabInfo.UseVisualStyleBackColor = True
        '
        'DgvInfo
        '
        Me.DgvInfo.AllowUserToAddRows = False
        Me.DgvInfo.AllowUserToDeleteRows = False
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvInfo.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.DgvInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn3, Me.ByteNoInfo, Me.FunctionInfo, Me.BinInfo, Me.HexInfo, Me.AscInfo})
        Me.DgvInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvInfo.Location = New System.Drawing.Point(3, 3)
        Me.DgvInfo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DgvInfo.Name = "DgvInfo"
        Me.DgvInfo.RowHeadersVisible = False
        Me.DgvInfo.RowTemplate.Height = 21
        Me.DgvInfo.Size = New System.Drawing.Size(770, 527)
        Me.DgvInfo.TabIndex = 1
        '
        'TabUser
        '
        Me.TabUser.Controls.Add(Me.DgvUser)
        Me.TabUser.Location = New System.Drawing.Point(4, 24)
        Me.TabUser.Name = "TabUser"
        Me.TabUser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUser.Size = New System.Drawing.Size(776, 533)
        Me.TabUser.TabIndex = 4
        Me.TabUser.Text = "XMP/etc."
        Me.TabUser.UseVisualStyleBackColor = True
        '
        'DgvUser
        '
        Me.DgvUser.AllowUserToAddRows = False
        Me.DgvUser.AllowUserToDeleteRows = False
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvUser.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle36
        Me.DgvUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvUser.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn4, Me.ByteNoUser, Me.FunctionUser, Me.BinUser, Me.HexUser, Me.AscUser})
        Me.DgvUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgvUser.Location = New System.Drawing.Point(3, 3)
        Me.DgvUser.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DgvUser.Name = "DgvUser"
        Me.DgvUser.RowHeadersVisible = False
        Me.DgvUser.RowTemplate.Height = 21
        Me.DgvUser.Size = New System.Drawing.Size(770, 527)
        Me.DgvUser.TabIndex = 1
        '
        'CheckBox
        '
        Me.CheckBox.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.NullValue = "False"
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        Me.CheckBox.DefaultCellStyle = DataGridViewCellStyle29
        Me.CheckBox.FalseValue = "0"
        Me.CheckBox.HeaderText = ""
        Me.CheckBox.Name = "CheckBox"
        Me.CheckBox.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CheckBox.TrueValue = "1"
        Me.CheckBox.Visible = False
        Me.CheckBox.Width = 5
        '
        'ByteNoBasic
        '
        Me.ByteNoBasic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.ByteNoBasic.DefaultCellStyle = DataGridViewCellStyle3
        Me.ByteNoBasic.HeaderText = "No."
        Me.ByteNoBasic.Name = "ByteNoBasic"
        Me.ByteNoBasic.ReadOnly = True
        Me.ByteNoBasic.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ByteNoBasic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ByteNoBasic.Width = 33
        '
        'FunctionBasic
        '
        Me.FunctionBasic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        Me.FunctionBasic.DefaultCellStyle = DataGridViewCellStyle4
        Me.FunctionBasic.HeaderText = "FunctionDescribed"
        Me.FunctionBasic.Name = "FunctionBasic"
        Me.FunctionBasic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunctionBasic.ToolTipText = "編集可能ですが保存はされません。"
        '
        'BinBasic
        '
        Me.BinBasic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.BinBasic.DefaultCellStyle = DataGridViewCellStyle5
        Me.BinBasic.HeaderText = "Bin"
        Me.BinBasic.MaxInputLength = 8
        Me.BinBasic.Name = "BinBasic"
        Me.BinBasic.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BinBasic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BinBasic.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.BinBasic.Width = 31
        '
        'HexBasic
        '
        Me.HexBasic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        Me.HexBasic.DefaultCellStyle = DataGridViewCellStyle6
        Me.HexBasic.HeaderText = "Hex"
        Me.HexBasic.MaxInputLength = 2
        Me.HexBasic.Name = "HexBasic"
        Me.HexBasic.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HexBasic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HexBasic.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.HexBasic.Width = 36
        '
        'AscBasic
        '
        Me.AscBasic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.AscBasic.DefaultCellStyle = DataGridViewCellStyle8
        Me.AscBasic.HeaderText = "Asc"
        Me.AscBasic.Name = "AscBasic"
        Me.AscBasic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AscBasic.ToolTipText = "編集可能ですが保存はされません。"
        Me.AscBasic.Width = 33
        '
        'ByteNoMod
        '
        Me.ByteNoMod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.NullValue = "False"
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.ByteNoMod.DefaultCellStyle = DataGridViewCellStyle7
        Me.ByteNoMod.FalseValue = "0"
        Me.ByteNoMod.HeaderText = ""
        Me.ByteNoMod.Name = "ByteNoMod"
        Me.ByteNoMod.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ByteNoMod.TrueValue = "1"
        Me.ByteNoMod.Visible = False
        Me.ByteNoMod.Width = 5
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridViewTextBoxColumn1.HeaderText = "No."
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 33
        '
        'FunctionMod
        '
        Me.FunctionMod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.White
        Me.FunctionMod.DefaultCellStyle = DataGridViewCellStyle10
        Me.FunctionMod.HeaderText = "FunctionDescribed"
        Me.FunctionMod.Name = "FunctionMod"
        Me.FunctionMod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunctionMod.ToolTipText = "編集可能ですが保存はされません。"
        '
        'BinMod
        '
        Me.BinMod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.White
        Me.BinMod.DefaultCellStyle = DataGridViewCellStyle11
        Me.BinMod.HeaderText = "Bin"
        Me.BinMod.MaxInputLength = 8
        Me.BinMod.Name = "BinMod"
        Me.BinMod.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BinMod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BinMod.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.BinMod.Width = 31
        '
        'HexMod
        '
        Me.HexMod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.White
        Me.HexMod.DefaultCellStyle = DataGridViewCellStyle13
        Me.HexMod.HeaderText = "Hex"
        Me.HexMod.MaxInputLength = 2
        Me.HexMod.Name = "HexMod"
        Me.HexMod.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HexMod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HexMod.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.HexMod.Width = 36
        '
        'AscMod
        '
        Me.AscMod.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.AscMod.DefaultCellStyle = DataGridViewCellStyle12
        Me.AscMod.HeaderText = "Asc"
        Me.AscMod.Name = "AscMod"
        Me.AscMod.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AscMod.ToolTipText = "編集可能ですが保存はされません。"
        Me.AscMod.Width = 33
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.NullValue = "False"
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewCheckBoxColumn2.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewCheckBoxColumn2.FalseValue = "0"
        Me.DataGridViewCheckBoxColumn2.HeaderText = ""
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.TrueValue = "1"
        Me.DataGridViewCheckBoxColumn2.Visible = False
        Me.DataGridViewCheckBoxColumn2.Width = 5
        '
        'ByteNoExt
        '
        Me.ByteNoExt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.Black
        Me.ByteNoExt.DefaultCellStyle = DataGridViewCellStyle15
        Me.ByteNoExt.HeaderText = "No."
        Me.ByteNoExt.Name = "ByteNoExt"
        Me.ByteNoExt.ReadOnly = True
        Me.ByteNoExt.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ByteNoExt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ByteNoExt.Width = 33
        '
        'FunctionExt
        '
        Me.FunctionExt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.White
        Me.FunctionExt.DefaultCellStyle = DataGridViewCellStyle16
        Me.FunctionExt.HeaderText = "FunctionDescribed"
        Me.FunctionExt.Name = "FunctionExt"
        Me.FunctionExt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunctionExt.ToolTipText = "編集可能ですが保存はされません。"
        '
        'BinExt
        '
        Me.BinExt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        Me.BinExt.DefaultCellStyle = DataGridViewCellStyle17
        Me.BinExt.HeaderText = "Bin"
        Me.BinExt.MaxInputLength = 8
        Me.BinExt.Name = "BinExt"
        Me.BinExt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BinExt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BinExt.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.BinExt.Width = 31
        '
        'HexExt
        '
        Me.HexExt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.White
        Me.HexExt.DefaultCellStyle = DataGridViewCellStyle18
        Me.HexExt.HeaderText = "Hex"
        Me.HexExt.MaxInputLength = 2
        Me.HexExt.Name = "HexExt"
        Me.HexExt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HexExt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HexExt.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.HexExt.Width = 36
        '
        'AscExt
        '
        Me.AscExt.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.AscExt.DefaultCellStyle = DataGridViewCellStyle19
        Me.AscExt.HeaderText = "Asc"
        Me.AscExt.Name = "AscExt"
        Me.AscExt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AscExt.ToolTipText = "編集可能ですが保存はされません。"
        Me.AscExt.Width = 33
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.NullValue = "False"
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewCheckBoxColumn3.DefaultCellStyle = DataGridViewCellStyle20
        Me.DataGridViewCheckBoxColumn3.FalseValue = "0"
        Me.DataGridViewCheckBoxColumn3.HeaderText = ""
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn3.TrueValue = "1"
        Me.DataGridViewCheckBoxColumn3.Visible = False
        Me.DataGridViewCheckBoxColumn3.Width = 5
        '
        'ByteNoInfo
        '
        Me.ByteNoInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.ByteNoInfo.DefaultCellStyle = DataGridViewCellStyle21
        Me.ByteNoInfo.HeaderText = "No."
        Me.ByteNoInfo.Name = "ByteNoInfo"
        Me.ByteNoInfo.ReadOnly = True
        Me.ByteNoInfo.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ByteNoInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ByteNoInfo.Width = 33
        '
        'FunctionInfo
        '
        Me.FunctionInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.White
        Me.FunctionInfo.DefaultCellStyle = DataGridViewCellStyle22
        Me.FunctionInfo.HeaderText = "FunctionDescribed"
        Me.FunctionInfo.Name = "FunctionInfo"
        Me.FunctionInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunctionInfo.ToolTipText = "編集可能ですが保存はされません。"
        '
        'BinInfo
        '
        Me.BinInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.White
        Me.BinInfo.DefaultCellStyle = DataGridViewCellStyle23
        Me.BinInfo.HeaderText = "Bin"
        Me.BinInfo.MaxInputLength = 8
        Me.BinInfo.Name = "BinInfo"
        Me.BinInfo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BinInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BinInfo.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.BinInfo.Width = 31
        '
        'HexInfo
        '
        Me.HexInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.White
        Me.HexInfo.DefaultCellStyle = DataGridViewCellStyle24
        Me.HexInfo.HeaderText = "Hex"
        Me.HexInfo.MaxInputLength = 2
        Me.HexInfo.Name = "HexInfo"
        Me.HexInfo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HexInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HexInfo.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.HexInfo.Width = 36
        '
        'AscInfo
        '
        Me.AscInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.AscInfo.DefaultCellStyle = DataGridViewCellStyle25
        Me.AscInfo.HeaderText = "Asc"
        Me.AscInfo.Name = "AscInfo"
        Me.AscInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AscInfo.ToolTipText = "編集可能ですが保存はされません。"
        Me.AscInfo.Width = 33
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.NullValue = "False"
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        Me.DataGridViewCheckBoxColumn4.DefaultCellStyle = DataGridViewCellStyle26
        Me.DataGridViewCheckBoxColumn4.FalseValue = "0"
        Me.DataGridViewCheckBoxColumn4.HeaderText = ""
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn4.TrueValue = "1"
        Me.DataGridViewCheckBoxColumn4.Visible = False
        Me.DataGridViewCheckBoxColumn4.Width = 5
        '
        'ByteNoUser
        '
        Me.ByteNoUser.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.ByteNoUser.DefaultCellStyle = DataGridViewCellStyle28
        Me.ByteNoUser.HeaderText = "No."
        Me.ByteNoUser.Name = "ByteNoUser"
        Me.ByteNoUser.ReadOnly = True
        Me.ByteNoUser.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ByteNoUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ByteNoUser.Width = 33
        '
        'FunctionUser
        '
        Me.FunctionUser.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.White
        Me.FunctionUser.DefaultCellStyle = DataGridViewCellStyle31
        Me.FunctionUser.HeaderText = "FunctionDescribed"
        Me.FunctionUser.Name = "FunctionUser"
        Me.FunctionUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FunctionUser.ToolTipText = "編集可能ですが保存はされません。"
        '
        'BinUser
        '
        Me.BinUser.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.White
        Me.BinUser.DefaultCellStyle = DataGridViewCellStyle32
        Me.BinUser.HeaderText = "Bin"
        Me.BinUser.MaxInputLength = 8
        Me.BinUser.Name = "BinUser"
        Me.BinUser.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BinUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BinUser.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.BinUser.Width = 31
        '
        'HexUser
        '
        Me.HexUser.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.White
        Me.HexUser.DefaultCellStyle = DataGridViewCellStyle34
        Me.HexUser.HeaderText = "Hex"
        Me.HexUser.MaxInputLength = 2
        Me.HexUser.Name = "HexUser"
        Me.HexUser.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HexUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HexUser.ToolTipText = "シングルクリックまたはスペースキーで編集モード"
        Me.HexUser.Width = 36
        '
        'AscUser
        '
        Me.AscUser.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.SystemColors.Highlight
        Me.AscUser.DefaultCellStyle = DataGridViewCellStyle37
        Me.AscUser.HeaderText = "Asc"
        Me.AscUser.Name = "AscUser"
        Me.AscUser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AscUser.ToolTipText = "編集可能ですが保存はされません。"
        Me.AscUser.Width = 33
        '
        'DetailEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.TabMenu)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(768, 576)
        Me.Name = "DetailEdit"
        Me.TabMenu.ResumeLayout(False)
        Me.TabBasic.ResumeLayout(False)
        CType(Me.DgvBasic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMod.ResumeLayout(False)
        CType(Me.DgvMod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabExt.ResumeLayout(False)
        CType(Me.DgvExt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabInfo.ResumeLayout(False)
        CType(Me.DgvInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabUser.ResumeLayout(False)
        CType(Me.DgvUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabMenu As TabControl
    Friend WithEvents TabBasic As TabPage
    Friend WithEvents TabMod As TabPage
    Friend WithEvents TabExt As TabPage
    Friend WithEvents TabInfo As TabPage
    Friend WithEvents TabUser As TabPage
    Friend WithEvents DgvBasic As DataGridView
    Friend WithEvents DgvMod As DataGridView
    Friend WithEvents DgvExt As DataGridView
    Friend WithEvents DgvInfo As DataGridView
    Friend WithEvents DgvUser As DataGridView
    Friend WithEvents CheckBox As DataGridViewCheckBoxColumn
    Friend WithEvents ByteNoBasic As DataGridViewTextBoxColumn
    Friend WithEvents FunctionBasic As DataGridViewTextBoxColumn
    Friend WithEvents BinBasic As DataGridViewTextBoxColumn
    Friend WithEvents HexBasic As DataGridViewTextBoxColumn
    Friend WithEvents AscBasic As DataGridViewTextBoxColumn
    Friend WithEvents ByteNoMod As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents FunctionMod As DataGridViewTextBoxColumn
    Friend WithEvents BinMod As DataGridViewTextBoxColumn
    Friend WithEvents HexMod As DataGridViewTextBoxColumn
    Friend WithEvents AscMod As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents ByteNoExt As DataGridViewTextBoxColumn
    Friend WithEvents FunctionExt As DataGridViewTextBoxColumn
    Friend WithEvents BinExt As DataGridViewTextBoxColumn
    Friend WithEvents HexExt As DataGridViewTextBoxColumn
    Friend WithEvents AscExt As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As DataGridViewCheckBoxColumn
    Friend WithEvents ByteNoInfo As DataGridViewTextBoxColumn
    Friend WithEvents FunctionInfo As DataGridViewTextBoxColumn
    Friend WithEvents BinInfo As DataGridViewTextBoxColumn
    Friend WithEvents HexInfo As DataGridViewTextBoxColumn
    Friend WithEvents AscInfo As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As DataGridViewCheckBoxColumn
    Friend WithEvents ByteNoUser As DataGridViewTextBoxColumn
    Friend WithEvents FunctionUser As DataGridViewTextBoxColumn
    Friend WithEvents BinUser As DataGridViewTextBoxColumn
    Friend WithEvents HexUser As DataGridViewTextBoxColumn
    Friend WithEvents AscUser As DataGridViewTextBoxColumn
End Class
