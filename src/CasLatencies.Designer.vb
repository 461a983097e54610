<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CasLatencies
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TlpClSupports = New System.Windows.Forms.TableLayoutPanel()
        Me.CbHighRange = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CbByte23_Bit0 = New System.Windows.Forms.CheckBox()
        Me.CbByte23_Bit1 = New System.Windows.Forms.CheckBox()
        Me.CbByte23_Bit2 = New System.Windows.Forms.CheckBox()
        Me.CbByte23_Bit3 = New System.Windows.Forms.CheckBox()
        Me.CbByte23_Bit4 = New System.Windows.Forms.CheckBox()
        Me.CbByte23_Bit5 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit0 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit1 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit2 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit3 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit4 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit5 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit6 = New System.Windows.Forms.CheckBox()
        Me.CbByte22_Bit7 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit0 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit1 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit2 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit3 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit4 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit5 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit6 = New System.Windows.Forms.CheckBox()
        Me.CbByte21_Bit7 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit0 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit1 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit2 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit3 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit4 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit5 = New System.Windows.Forms.CheckBox()
        Me.CbByte20_Bit6 = New System.Windows.Forms.CheckBox()
        Me.LblByte23_Bit0 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit1 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit2 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit3 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit4 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit5 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit6 = New System.Windows.Forms.Label()
        Me.LblByte23_Bit7 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit0 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit1 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit2 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit3 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit4 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit5 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit6 = New System.Windows.Forms.Label()
        Me.LblByte22_Bit7 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit0 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit1 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit2 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit3 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit4 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit5 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit6 = New System.Windows.Forms.Label()
        Me.LblByte21_Bit7 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit0 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit1 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit2 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit3 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit4 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit5 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit6 = New System.Windows.Forms.Label()
        Me.LblByte20_Bit7 = New System.Windows.Forms.Label()
        Me.CbByte20_Bit7 = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.TlpClSupports.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TlpClSupports)
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(648, 328)
        Me.Panel1.TabIndex = 0
        '
        'TlpClSupports
        '
        Me.TlpClSupports.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TlpClSupports.ColumnCount = 8
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TlpClSupports.Controls.Add(Me.CbHighRange, 0, 7)
        Me.TlpClSupports.Controls.Add(Me.Label1, 1, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte23_Bit0, 7, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte23_Bit1, 6, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte23_Bit2, 5, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte23_Bit3, 4, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte23_Bit4, 3, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte23_Bit5, 2, 7)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit0, 7, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit1, 6, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit2, 5, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit3, 4, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit4, 3, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit5, 2, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit6, 1, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte22_Bit7, 0, 5)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit0, 7, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit1, 6, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit2, 5, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit3, 4, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit4, 3, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit5, 2, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit6, 1, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte21_Bit7, 0, 3)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit0, 7, 1)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit1, 6, 1)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit2, 5, 1)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit3, 4, 1)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit4, 3, 1)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit5, 2, 1)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit6, 1, 1)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit0, 7, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit1, 6, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit2, 5, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit3, 4, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit4, 3, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit5, 2, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit6, 1, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte23_Bit7, 0, 6)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit0, 7, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit1, 6, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit2, 5, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit3, 4, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit4, 3, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit5, 2, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit6, 1, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte22_Bit7, 0, 4)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit0, 7, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit1, 6, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit2, 5, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit3, 4, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit4, 3, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit5, 2, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit6, 1, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte21_Bit7, 0, 2)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit0, 7, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit1, 6, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit2, 5, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit3, 4, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit4, 3, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit5, 2, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit6, 1, 0)
        Me.TlpClSupports.Controls.Add(Me.LblByte20_Bit7, 0, 0)
        Me.TlpClSupports.Controls.Add(Me.CbByte20_Bit7, 0, 1)
        Me.TlpClSupports.Location = New System.Drawing.Point(0, 0)
        Me.TlpClSupports.Name = "TlpClSupports"
        Me.TlpClSupports.RowCount = 8
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TlpClSupports.Size = New System.Drawing.Size(647, 327)
        Me.TlpClSupports.TabIndex = 0
        '
        'CbHighRange
        '
        Me.CbHighRange.AutoSize = True
        Me.CbHighRange.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbHighRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbHighRange.Location = New System.Drawing.Point(4, 291)
        Me.CbHighRange.Name = "CbHighRange"
        Me.CbHighRange.Size = New System.Drawing.Size(74, 34)
        Me.CbHighRange.TabIndex = 1
        Me.CbHighRange.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(85, 288)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 40)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "ー"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CbByte23_Bit0
        '
        Me.CbByte23_Bit0.AutoSize = True
        Me.CbByte23_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.CbByte23_Bit0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte23_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte23_Bit0.Location = New System.Drawing.Point(568, 288)
        Me.CbByte23_Bit0.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte23_Bit0.Name = "CbByte23_Bit0"
        Me.CbByte23_Bit0.Size = New System.Drawing.Size(80, 40)
        Me.CbByte23_Bit0.TabIndex = 61
        Me.CbByte23_Bit0.UseVisualStyleBackColor = False
        '
        'CbByte23_Bit1
        '
        Me.CbByte23_Bit1.AutoSize = True
        Me.CbByte23_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.CbByte23_Bit1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte23_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte23_Bit1.Location = New System.Drawing.Point(487, 288)
        Me.CbByte23_Bit1.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte23_Bit1.Name = "CbByte23_Bit1"
        Me.CbByte23_Bit1.Size = New System.Drawing.Size(80, 40)
        Me.CbByte23_Bit1.TabIndex = 60
        Me.CbByte23_Bit1.UseVisualStyleBackColor = False
        '
        'CbByte23_Bit2
        '
        Me.CbByte23_Bit2.AutoSize = True
        Me.CbByte23_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.CbByte23_Bit2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte23_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte23_Bit2.Location = New System.Drawing.Point(406, 288)
        Me.CbByte23_Bit2.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte23_Bit2.Name = "CbByte23_Bit2"
        Me.CbByte23_Bit2.Size = New System.Drawing.Size(80, 40)
        Me.CbByte23_Bit2.TabIndex = 59
        Me.CbByte23_Bit2.UseVisualStyleBackColor = False
        '
        'CbByte23_Bit3
        '
        Me.CbByte23_Bit3.AutoSize = True
        Me.CbByte23_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.CbByte23_Bit3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte23_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte23_Bit3.Location = New System.Drawing.Point(325, 288)
        Me.CbByte23_Bit3.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte23_Bit3.Name = "CbByte23_Bit3"
        Me.CbByte23_Bit3.Size = New System.Drawing.Size(80, 40)
        Me.CbByte23_Bit3.TabIndex = 58
        Me.CbByte23_Bit3.UseVisualStyleBackColor = False
        '
        'CbByte23_Bit4
        '
        Me.CbByte23_Bit4.AutoSize = True
        Me.CbByte23_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.CbByte23_Bit4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte23_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte23_Bit4.Location = New System.Drawing.Point(244, 288)
        Me.CbByte23_Bit4.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte23_Bit4.Name = "CbByte23_Bit4"
        Me.CbByte23_Bit4.Size = New System.Drawing.Size(80, 40)
        Me.CbByte23_Bit4.TabIndex = 57
        Me.CbByte23_Bit4.UseVisualStyleBackColor = False
        '
        'CbByte23_Bit5
        '
        Me.CbByte23_Bit5.AutoSize = True
        Me.CbByte23_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.CbByte23_Bit5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte23_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte23_Bit5.Location = New System.Drawing.Point(163, 288)
        Me.CbByte23_Bit5.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte23_Bit5.Name = "CbByte23_Bit5"
        Me.CbByte23_Bit5.Size = New System.Drawing.Size(80, 40)
        Me.CbByte23_Bit5.TabIndex = 56
        Me.CbByte23_Bit5.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit0
        '
        Me.CbByte22_Bit0.AutoSize = True
        Me.CbByte22_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit0.Location = New System.Drawing.Point(568, 206)
        Me.CbByte22_Bit0.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit0.Name = "CbByte22_Bit0"
        Me.CbByte22_Bit0.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit0.TabIndex = 55
        Me.CbByte22_Bit0.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit1
        '
        Me.CbByte22_Bit1.AutoSize = True
        Me.CbByte22_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit1.Location = New System.Drawing.Point(487, 206)
        Me.CbByte22_Bit1.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit1.Name = "CbByte22_Bit1"
        Me.CbByte22_Bit1.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit1.TabIndex = 54
        Me.CbByte22_Bit1.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit2
        '
        Me.CbByte22_Bit2.AutoSize = True
        Me.CbByte22_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit2.Location = New System.Drawing.Point(406, 206)
        Me.CbByte22_Bit2.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit2.Name = "CbByte22_Bit2"
        Me.CbByte22_Bit2.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit2.TabIndex = 53
        Me.CbByte22_Bit2.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit3
        '
        Me.CbByte22_Bit3.AutoSize = True
        Me.CbByte22_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit3.Location = New System.Drawing.Point(325, 206)
        Me.CbByte22_Bit3.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit3.Name = "CbByte22_Bit3"
        Me.CbByte22_Bit3.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit3.TabIndex = 52
        Me.CbByte22_Bit3.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit4
        '
        Me.CbByte22_Bit4.AutoSize = True
        Me.CbByte22_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit4.Location = New System.Drawing.Point(244, 206)
        Me.CbByte22_Bit4.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit4.Name = "CbByte22_Bit4"
        Me.CbByte22_Bit4.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit4.TabIndex = 51
        Me.CbByte22_Bit4.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit5
        '
        Me.CbByte22_Bit5.AutoSize = True
        Me.CbByte22_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit5.Location = New System.Drawing.Point(163, 206)
        Me.CbByte22_Bit5.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit5.Name = "CbByte22_Bit5"
        Me.CbByte22_Bit5.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit5.TabIndex = 50
        Me.CbByte22_Bit5.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit6
        '
        Me.CbByte22_Bit6.AutoSize = True
        Me.CbByte22_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit6.Location = New System.Drawing.Point(82, 206)
        Me.CbByte22_Bit6.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit6.Name = "CbByte22_Bit6"
        Me.CbByte22_Bit6.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit6.TabIndex = 49
        Me.CbByte22_Bit6.UseVisualStyleBackColor = False
        '
        'CbByte22_Bit7
        '
        Me.CbByte22_Bit7.AutoSize = True
        Me.CbByte22_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.CbByte22_Bit7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte22_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte22_Bit7.Location = New System.Drawing.Point(1, 206)
        Me.CbByte22_Bit7.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte22_Bit7.Name = "CbByte22_Bit7"
        Me.CbByte22_Bit7.Size = New System.Drawing.Size(80, 40)
        Me.CbByte22_Bit7.TabIndex = 48
        Me.CbByte22_Bit7.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit0
        '
        Me.CbByte21_Bit0.AutoSize = True
        Me.CbByte21_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit0.Location = New System.Drawing.Point(568, 124)
        Me.CbByte21_Bit0.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit0.Name = "CbByte21_Bit0"
        Me.CbByte21_Bit0.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit0.TabIndex = 47
        Me.CbByte21_Bit0.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit1
        '
        Me.CbByte21_Bit1.AutoSize = True
        Me.CbByte21_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit1.Location = New System.Drawing.Point(487, 124)
        Me.CbByte21_Bit1.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit1.Name = "CbByte21_Bit1"
        Me.CbByte21_Bit1.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit1.TabIndex = 46
        Me.CbByte21_Bit1.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit2
        '
        Me.CbByte21_Bit2.AutoSize = True
        Me.CbByte21_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit2.Location = New System.Drawing.Point(406, 124)
        Me.CbByte21_Bit2.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit2.Name = "CbByte21_Bit2"
        Me.CbByte21_Bit2.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit2.TabIndex = 45
        Me.CbByte21_Bit2.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit3
        '
        Me.CbByte21_Bit3.AutoSize = True
        Me.CbByte21_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit3.Location = New System.Drawing.Point(325, 124)
        Me.CbByte21_Bit3.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit3.Name = "CbByte21_Bit3"
        Me.CbByte21_Bit3.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit3.TabIndex = 44
        Me.CbByte21_Bit3.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit4
        '
        Me.CbByte21_Bit4.AutoSize = True
        Me.CbByte21_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit4.Location = New System.Drawing.Point(244, 124)
        Me.CbByte21_Bit4.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit4.Name = "CbByte21_Bit4"
        Me.CbByte21_Bit4.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit4.TabIndex = 43
        Me.CbByte21_Bit4.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit5
        '
        Me.CbByte21_Bit5.AutoSize = True
        Me.CbByte21_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit5.Location = New System.Drawing.Point(163, 124)
        Me.CbByte21_Bit5.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit5.Name = "CbByte21_Bit5"
        Me.CbByte21_Bit5.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit5.TabIndex = 42
        Me.CbByte21_Bit5.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit6
        '
        Me.CbByte21_Bit6.AutoSize = True
        Me.CbByte21_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit6.Location = New System.Drawing.Point(82, 124)
        Me.CbByte21_Bit6.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit6.Name = "CbByte21_Bit6"
        Me.CbByte21_Bit6.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit6.TabIndex = 41
        Me.CbByte21_Bit6.UseVisualStyleBackColor = False
        '
        'CbByte21_Bit7
        '
        Me.CbByte21_Bit7.AutoSize = True
        Me.CbByte21_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.CbByte21_Bit7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte21_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte21_Bit7.Location = New System.Drawing.Point(1, 124)
        Me.CbByte21_Bit7.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte21_Bit7.Name = "CbByte21_Bit7"
        Me.CbByte21_Bit7.Size = New System.Drawing.Size(80, 40)
        Me.CbByte21_Bit7.TabIndex = 40
        Me.CbByte21_Bit7.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit0
        '
        Me.CbByte20_Bit0.AutoSize = True
        Me.CbByte20_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit0.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit0.Location = New System.Drawing.Point(568, 42)
        Me.CbByte20_Bit0.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit0.Name = "CbByte20_Bit0"
        Me.CbByte20_Bit0.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit0.TabIndex = 39
        Me.CbByte20_Bit0.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit1
        '
        Me.CbByte20_Bit1.AutoSize = True
        Me.CbByte20_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit1.Location = New System.Drawing.Point(487, 42)
        Me.CbByte20_Bit1.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit1.Name = "CbByte20_Bit1"
        Me.CbByte20_Bit1.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit1.TabIndex = 38
        Me.CbByte20_Bit1.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit2
        '
        Me.CbByte20_Bit2.AutoSize = True
        Me.CbByte20_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit2.Location = New System.Drawing.Point(406, 42)
        Me.CbByte20_Bit2.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit2.Name = "CbByte20_Bit2"
        Me.CbByte20_Bit2.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit2.TabIndex = 37
        Me.CbByte20_Bit2.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit3
        '
        Me.CbByte20_Bit3.AutoSize = True
        Me.CbByte20_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit3.Location = New System.Drawing.Point(325, 42)
        Me.CbByte20_Bit3.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit3.Name = "CbByte20_Bit3"
        Me.CbByte20_Bit3.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit3.TabIndex = 36
        Me.CbByte20_Bit3.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit4
        '
        Me.CbByte20_Bit4.AutoSize = True
        Me.CbByte20_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit4.Location = New System.Drawing.Point(244, 42)
        Me.CbByte20_Bit4.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit4.Name = "CbByte20_Bit4"
        Me.CbByte20_Bit4.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit4.TabIndex = 35
        Me.CbByte20_Bit4.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit5
        '
        Me.CbByte20_Bit5.AutoSize = True
        Me.CbByte20_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit5.Location = New System.Drawing.Point(163, 42)
        Me.CbByte20_Bit5.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit5.Name = "CbByte20_Bit5"
        Me.CbByte20_Bit5.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit5.TabIndex = 34
        Me.CbByte20_Bit5.UseVisualStyleBackColor = False
        '
        'CbByte20_Bit6
        '
        Me.CbByte20_Bit6.AutoSize = True
        Me.CbByte20_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit6.Location = New System.Drawing.Point(82, 42)
        Me.CbByte20_Bit6.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit6.Name = "CbByte20_Bit6"
        Me.CbByte20_Bit6.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit6.TabIndex = 33
        Me.CbByte20_Bit6.UseVisualStyleBackColor = False
        '
        'LblByte23_Bit0
        '
        Me.LblByte23_Bit0.AutoSize = True
        Me.LblByte23_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit0.Location = New System.Drawing.Point(571, 247)
        Me.LblByte23_Bit0.Name = "LblByte23_Bit0"
        Me.LblByte23_Bit0.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit0.TabIndex = 31
        Me.LblByte23_Bit0.Text = "CL=31"
        Me.LblByte23_Bit0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit1
        '
        Me.LblByte23_Bit1.AutoSize = True
        Me.LblByte23_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit1.Location = New System.Drawing.Point(490, 247)
        Me.LblByte23_Bit1.Name = "LblByte23_Bit1"
        Me.LblByte23_Bit1.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit1.TabIndex = 30
        Me.LblByte23_Bit1.Text = "CL=32"
        Me.LblByte23_Bit1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit2
        '
        Me.LblByte23_Bit2.AutoSize = True
        Me.LblByte23_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit2.Location = New System.Drawing.Point(409, 247)
        Me.LblByte23_Bit2.Name = "LblByte23_Bit2"
        Me.LblByte23_Bit2.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit2.TabIndex = 29
        Me.LblByte23_Bit2.Text = "CL=33"
        Me.LblByte23_Bit2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit3
        '
        Me.LblByte23_Bit3.AutoSize = True
        Me.LblByte23_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit3.Location = New System.Drawing.Point(328, 247)
        Me.LblByte23_Bit3.Name = "LblByte23_Bit3"
        Me.LblByte23_Bit3.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit3.TabIndex = 28
        Me.LblByte23_Bit3.Text = "CL=34"
        Me.LblByte23_Bit3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit4
        '
        Me.LblByte23_Bit4.AutoSize = True
        Me.LblByte23_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit4.Location = New System.Drawing.Point(247, 247)
        Me.LblByte23_Bit4.Name = "LblByte23_Bit4"
        Me.LblByte23_Bit4.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit4.TabIndex = 27
        Me.LblByte23_Bit4.Text = "CL=35"
        Me.LblByte23_Bit4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit5
        '
        Me.LblByte23_Bit5.AutoSize = True
        Me.LblByte23_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit5.Location = New System.Drawing.Point(166, 247)
        Me.LblByte23_Bit5.Name = "LblByte23_Bit5"
        Me.LblByte23_Bit5.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit5.TabIndex = 26
        Me.LblByte23_Bit5.Text = "CL=36"
        Me.LblByte23_Bit5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit6
        '
        Me.LblByte23_Bit6.AutoSize = True
        Me.LblByte23_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit6.Location = New System.Drawing.Point(85, 247)
        Me.LblByte23_Bit6.Name = "LblByte23_Bit6"
        Me.LblByte23_Bit6.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit6.TabIndex = 25
        Me.LblByte23_Bit6.Text = "Reserved"
        Me.LblByte23_Bit6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte23_Bit7
        '
        Me.LblByte23_Bit7.AutoSize = True
        Me.LblByte23_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.LblByte23_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte23_Bit7.Location = New System.Drawing.Point(4, 247)
        Me.LblByte23_Bit7.Name = "LblByte23_Bit7"
        Me.LblByte23_Bit7.Size = New System.Drawing.Size(74, 40)
        Me.LblByte23_Bit7.TabIndex = 24
        Me.LblByte23_Bit7.Text = "High Range"
        Me.LblByte23_Bit7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit0
        '
        Me.LblByte22_Bit0.AutoSize = True
        Me.LblByte22_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit0.Location = New System.Drawing.Point(571, 165)
        Me.LblByte22_Bit0.Name = "LblByte22_Bit0"
        Me.LblByte22_Bit0.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit0.TabIndex = 23
        Me.LblByte22_Bit0.Text = "CL=23"
        Me.LblByte22_Bit0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit1
        '
        Me.LblByte22_Bit1.AutoSize = True
        Me.LblByte22_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit1.Location = New System.Drawing.Point(490, 165)
        Me.LblByte22_Bit1.Name = "LblByte22_Bit1"
        Me.LblByte22_Bit1.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit1.TabIndex = 22
        Me.LblByte22_Bit1.Text = "CL=24"
        Me.LblByte22_Bit1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit2
        '
        Me.LblByte22_Bit2.AutoSize = True
        Me.LblByte22_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit2.Location = New System.Drawing.Point(409, 165)
        Me.LblByte22_Bit2.Name = "LblByte22_Bit2"
        Me.LblByte22_Bit2.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit2.TabIndex = 21
        Me.LblByte22_Bit2.Text = "CL=25"
        Me.LblByte22_Bit2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit3
        '
        Me.LblByte22_Bit3.AutoSize = True
        Me.LblByte22_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit3.Location = New System.Drawing.Point(328, 165)
        Me.LblByte22_Bit3.Name = "LblByte22_Bit3"
        Me.LblByte22_Bit3.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit3.TabIndex = 20
        Me.LblByte22_Bit3.Text = "CL=26"
        Me.LblByte22_Bit3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit4
        '
        Me.LblByte22_Bit4.AutoSize = True
        Me.LblByte22_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit4.Location = New System.Drawing.Point(247, 165)
        Me.LblByte22_Bit4.Name = "LblByte22_Bit4"
        Me.LblByte22_Bit4.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit4.TabIndex = 19
        Me.LblByte22_Bit4.Text = "CL=27"
        Me.LblByte22_Bit4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit5
        '
        Me.LblByte22_Bit5.AutoSize = True
        Me.LblByte22_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit5.Location = New System.Drawing.Point(166, 165)
        Me.LblByte22_Bit5.Name = "LblByte22_Bit5"
        Me.LblByte22_Bit5.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit5.TabIndex = 18
        Me.LblByte22_Bit5.Text = "CL=28"
        Me.LblByte22_Bit5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit6
        '
        Me.LblByte22_Bit6.AutoSize = True
        Me.LblByte22_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit6.Location = New System.Drawing.Point(85, 165)
        Me.LblByte22_Bit6.Name = "LblByte22_Bit6"
        Me.LblByte22_Bit6.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit6.TabIndex = 17
        Me.LblByte22_Bit6.Text = "CL=29"
        Me.LblByte22_Bit6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte22_Bit7
        '
        Me.LblByte22_Bit7.AutoSize = True
        Me.LblByte22_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.LblByte22_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte22_Bit7.Location = New System.Drawing.Point(4, 165)
        Me.LblByte22_Bit7.Name = "LblByte22_Bit7"
        Me.LblByte22_Bit7.Size = New System.Drawing.Size(74, 40)
        Me.LblByte22_Bit7.TabIndex = 16
        Me.LblByte22_Bit7.Text = "CL=30"
        Me.LblByte22_Bit7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit0
        '
        Me.LblByte21_Bit0.AutoSize = True
        Me.LblByte21_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit0.Location = New System.Drawing.Point(571, 83)
        Me.LblByte21_Bit0.Name = "LblByte21_Bit0"
        Me.LblByte21_Bit0.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit0.TabIndex = 15
        Me.LblByte21_Bit0.Text = "CL=15"
        Me.LblByte21_Bit0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit1
        '
        Me.LblByte21_Bit1.AutoSize = True
        Me.LblByte21_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit1.Location = New System.Drawing.Point(490, 83)
        Me.LblByte21_Bit1.Name = "LblByte21_Bit1"
        Me.LblByte21_Bit1.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit1.TabIndex = 14
        Me.LblByte21_Bit1.Text = "CL=16"
        Me.LblByte21_Bit1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit2
        '
        Me.LblByte21_Bit2.AutoSize = True
        Me.LblByte21_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit2.Location = New System.Drawing.Point(409, 83)
        Me.LblByte21_Bit2.Name = "LblByte21_Bit2"
        Me.LblByte21_Bit2.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit2.TabIndex = 13
        Me.LblByte21_Bit2.Text = "CL=17"
        Me.LblByte21_Bit2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit3
        '
        Me.LblByte21_Bit3.AutoSize = True
        Me.LblByte21_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit3.Location = New System.Drawing.Point(328, 83)
        Me.LblByte21_Bit3.Name = "LblByte21_Bit3"
        Me.LblByte21_Bit3.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit3.TabIndex = 12
        Me.LblByte21_Bit3.Text = "CL=18"
        Me.LblByte21_Bit3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit4
        '
        Me.LblByte21_Bit4.AutoSize = True
        Me.LblByte21_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit4.Location = New System.Drawing.Point(247, 83)
        Me.LblByte21_Bit4.Name = "LblByte21_Bit4"
        Me.LblByte21_Bit4.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit4.TabIndex = 11
        Me.LblByte21_Bit4.Text = "CL=19"
        Me.LblByte21_Bit4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit5
        '
        Me.LblByte21_Bit5.AutoSize = True
        Me.LblByte21_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit5.Location = New System.Drawing.Point(166, 83)
        Me.LblByte21_Bit5.Name = "LblByte21_Bit5"
        Me.LblByte21_Bit5.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit5.TabIndex = 10
        Me.LblByte21_Bit5.Text = "CL=20"
        Me.LblByte21_Bit5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit6
        '
        Me.LblByte21_Bit6.AutoSize = True
        Me.LblByte21_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit6.Location = New System.Drawing.Point(85, 83)
        Me.LblByte21_Bit6.Name = "LblByte21_Bit6"
        Me.LblByte21_Bit6.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit6.TabIndex = 9
        Me.LblByte21_Bit6.Text = "CL=21"
        Me.LblByte21_Bit6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte21_Bit7
        '
        Me.LblByte21_Bit7.AutoSize = True
        Me.LblByte21_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.LblByte21_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte21_Bit7.Location = New System.Drawing.Point(4, 83)
        Me.LblByte21_Bit7.Name = "LblByte21_Bit7"
        Me.LblByte21_Bit7.Size = New System.Drawing.Size(74, 40)
        Me.LblByte21_Bit7.TabIndex = 8
        Me.LblByte21_Bit7.Text = "CL=22"
        Me.LblByte21_Bit7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit0
        '
        Me.LblByte20_Bit0.AutoSize = True
        Me.LblByte20_Bit0.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit0.Location = New System.Drawing.Point(568, 1)
        Me.LblByte20_Bit0.Margin = New System.Windows.Forms.Padding(0)
        Me.LblByte20_Bit0.Name = "LblByte20_Bit0"
        Me.LblByte20_Bit0.Size = New System.Drawing.Size(80, 40)
        Me.LblByte20_Bit0.TabIndex = 7
        Me.LblByte20_Bit0.Text = "CL=7"
        Me.LblByte20_Bit0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit1
        '
        Me.LblByte20_Bit1.AutoSize = True
        Me.LblByte20_Bit1.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit1.Location = New System.Drawing.Point(490, 1)
        Me.LblByte20_Bit1.Name = "LblByte20_Bit1"
        Me.LblByte20_Bit1.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit1.TabIndex = 6
        Me.LblByte20_Bit1.Text = "CL=8"
        Me.LblByte20_Bit1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit2
        '
        Me.LblByte20_Bit2.AutoSize = True
        Me.LblByte20_Bit2.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit2.Location = New System.Drawing.Point(409, 1)
        Me.LblByte20_Bit2.Name = "LblByte20_Bit2"
        Me.LblByte20_Bit2.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit2.TabIndex = 5
        Me.LblByte20_Bit2.Text = "CL=9"
        Me.LblByte20_Bit2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit3
        '
        Me.LblByte20_Bit3.AutoSize = True
        Me.LblByte20_Bit3.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit3.Location = New System.Drawing.Point(328, 1)
        Me.LblByte20_Bit3.Name = "LblByte20_Bit3"
        Me.LblByte20_Bit3.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit3.TabIndex = 4
        Me.LblByte20_Bit3.Text = "CL=10"
        Me.LblByte20_Bit3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit4
        '
        Me.LblByte20_Bit4.AutoSize = True
        Me.LblByte20_Bit4.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit4.Location = New System.Drawing.Point(247, 1)
        Me.LblByte20_Bit4.Name = "LblByte20_Bit4"
        Me.LblByte20_Bit4.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit4.TabIndex = 3
        Me.LblByte20_Bit4.Text = "CL=11"
        Me.LblByte20_Bit4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit5
        '
        Me.LblByte20_Bit5.AutoSize = True
        Me.LblByte20_Bit5.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit5.Location = New System.Drawing.Point(166, 1)
        Me.LblByte20_Bit5.Name = "LblByte20_Bit5"
        Me.LblByte20_Bit5.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit5.TabIndex = 2
        Me.LblByte20_Bit5.Text = "CL=12"
        Me.LblByte20_Bit5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit6
        '
        Me.LblByte20_Bit6.AutoSize = True
        Me.LblByte20_Bit6.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit6.Location = New System.Drawing.Point(85, 1)
        Me.LblByte20_Bit6.Name = "LblByte20_Bit6"
        Me.LblByte20_Bit6.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit6.TabIndex = 1
        Me.LblByte20_Bit6.Text = "CL=13"
        Me.LblByte20_Bit6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblByte20_Bit7
        '
        Me.LblByte20_Bit7.AutoSize = True
        Me.LblByte20_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.LblByte20_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LblByte20_Bit7.Location = New System.Drawing.Point(4, 1)
        Me.LblByte20_Bit7.Name = "LblByte20_Bit7"
        Me.LblByte20_Bit7.Size = New System.Drawing.Size(74, 40)
        Me.LblByte20_Bit7.TabIndex = 0
        Me.LblByte20_Bit7.Text = "CL=14"
        Me.LblByte20_Bit7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CbByte20_Bit7
        '
        Me.CbByte20_Bit7.AutoSize = True
        Me.CbByte20_Bit7.BackColor = System.Drawing.Color.Transparent
        Me.CbByte20_Bit7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CbByte20_Bit7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CbByte20_Bit7.Location = New System.Drawing.Point(1, 42)
        Me.CbByte20_Bit7.Margin = New System.Windows.Forms.Padding(0)
        Me.CbByte20_Bit7.Name = "CbByte20_Bit7"
        Me.CbByte20_Bit7.Size = New System.Drawing.Size(80, 40)
        Me.CbByte20_Bit7.TabIndex = 32
        Me.CbByte20_Bit7.UseVisualStyleBackColor = False
        '
        'CasLatencies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(693, 389)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "CasLatencies"
        Me.Text = "CasLatencies"
        Me.Panel1.ResumeLayout(False)
        Me.TlpClSupports.ResumeLayout(False)
        Me.TlpClSupports.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TlpClSupports As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblByte23_Bit0 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit1 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit2 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit3 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit4 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit5 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit6 As System.Windows.Forms.Label
    Friend WithEvents LblByte23_Bit7 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit0 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit1 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit2 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit3 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit4 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit5 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit6 As System.Windows.Forms.Label
    Friend WithEvents LblByte22_Bit7 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit0 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit1 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit2 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit3 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit4 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit5 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit6 As System.Windows.Forms.Label
    Friend WithEvents LblByte21_Bit7 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit0 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit1 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit2 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit3 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit4 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit5 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit6 As System.Windows.Forms.Label
    Friend WithEvents LblByte20_Bit7 As System.Windows.Forms.Label
    Friend WithEvents CbByte20_Bit7 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte23_Bit0 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte23_Bit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte23_Bit2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte23_Bit3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte23_Bit4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte23_Bit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit0 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit6 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte22_Bit7 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit0 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit6 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte21_Bit7 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit0 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit4 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit5 As System.Windows.Forms.CheckBox
    Friend WithEvents CbByte20_Bit6 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CbHighRange As System.Windows.Forms.CheckBox
End Class
