<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VerifyResult
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerifyResult))
        Me.DgvVerifyResult = New System.Windows.Forms.DataGridView()
        Me.VrByteNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VrFunction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VrBufHex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VrTargetHex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnFormClose = New System.Windows.Forms.Button()
        Me.BtnSwichMode = New System.Windows.Forms.Button()
        CType(Me.DgvVerifyResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DgvVerifyResult
        '
        Me.DgvVerifyResult.AllowUserToAddRows = False
        Me.DgvVerifyResult.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgvVerifyResult.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DgvVerifyResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvVerifyResult.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VrByteNo, Me.VrFunction, Me.VrBufHex, Me.VrTargetHex})
        Me.DgvVerifyResult.Dock = System.Windows.Forms.DockStyle.Top
        Me.DgvVerifyResult.Location = New System.Drawing.Point(0, 0)
        Me.DgvVerifyResult.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.DgvVerifyResult.Name = "DgvVerifyResult"
        Me.DgvVerifyResult.RowHeadersVisible = False
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DgvVerifyResult.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DgvVerifyResult.RowTemplate.Height = 21
        Me.DgvVerifyResult.Size = New System.Drawing.Size(624, 488)
        Me.DgvVerifyResult.TabIndex = 0
        '
        'VrByteNo
        '
        Me.VrByteNo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.VrByteNo.DefaultCellStyle = DataGridViewCellStyle3
        Me.VrByteNo.HeaderText = "ByteNo"
        Me.VrByteNo.Name = "VrByteNo"
        Me.VrByteNo.ReadOnly = True
        Me.VrByteNo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VrByteNo.Width = 56
        '
        'VrFunction
        '
        Me.VrFunction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.VrFunction.HeaderText = "Function Described"
        Me.VrFunction.Name = "VrFunction"
        Me.VrFunction.ReadOnly = True
        Me.VrFunction.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'VrBufHex
        '
        Me.VrBufHex.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VrBufHex.DefaultCellStyle = DataGridViewCellStyle4
        Me.VrBufHex.HeaderText = "Buffer"
        Me.VrBufHex.Name = "VrBufHex"
        Me.VrBufHex.ReadOnly = True
        Me.VrBufHex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VrBufHex.Width = 61
        '
        'VrTargetHex
        '
        Me.VrTargetHex.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.VrTargetHex.DefaultCellStyle = DataGridViewCellStyle5
        Me.VrTargetHex.HeaderText = "SPD"
        Me.VrTargetHex.Name = "VrTargetHex"
        Me.VrTargetHex.ReadOnly = True
        Me.VrTargetHex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.VrTargetHex.Width = 61
        '
        'BtnFormClose
        '
        Me.BtnFormClose.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnFormClose.Location = New System.Drawing.Point(229, 500)
        Me.BtnFormClose.Name = "BtnFormClose"
        Me.BtnFormClose.Size = New System.Drawing.Size(75, 40)
        Me.BtnFormClose.TabIndex = 1
        Me.BtnFormClose.Text = "CLOSE"
        Me.BtnFormClose.UseVisualStyleBackColor = True
        '
        'BtnSwichMode
        '
        Me.BtnSwichMode.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSwichMode.Location = New System.Drawing.Point(305, 500)
        Me.BtnSwichMode.Name = "BtnSwichMode"
        Me.BtnSwichMode.Size = New System.Drawing.Size(91, 40)
        Me.BtnSwichMode.TabIndex = 2
        Me.BtnSwichMode.Text = "DIFFERENCE"
        Me.BtnSwichMode.UseVisualStyleBackColor = True
        '
        'VerifyResult
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 551)
        Me.Controls.Add(Me.BtnSwichMode)
        Me.Controls.Add(Me.BtnFormClose)
        Me.Controls.Add(Me.DgvVerifyResult)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(640, 590)
        Me.Name = "VerifyResult"
        CType(Me.DgvVerifyResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DgvVerifyResult As DataGridView
    Friend WithEvents BtnFormClose As Button
    Friend WithEvents BtnSwichMode As Button
    Friend WithEvents VrByteNo As DataGridViewTextBoxColumn
    Friend WithEvents VrFunction As DataGridViewTextBoxColumn
    Friend WithEvents VrBufHex As DataGridViewTextBoxColumn
    Friend WithEvents VrTargetHex As DataGridViewTextBoxColumn
End Class
