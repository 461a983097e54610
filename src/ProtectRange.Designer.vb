<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProtectRange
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CbRange3 = New System.Windows.Forms.CheckBox()
        Me.CbRange2 = New System.Windows.Forms.CheckBox()
        Me.CbRange1 = New System.Windows.Forms.CheckBox()
        Me.CbRange0 = New System.Windows.Forms.CheckBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 128)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(258, 47)
        Me.Panel2.TabIndex = 11
        '
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(92, 4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Put check marks for the write protection."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CbRange3)
        Me.Panel1.Controls.Add(Me.CbRange2)
        Me.Panel1.Controls.Add(Me.CbRange1)
        Me.Panel1.Controls.Add(Me.CbRange0)
        Me.Panel1.Location = New System.Drawing.Point(56, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(147, 102)
        Me.Panel1.TabIndex = 9
        '
        'CbRange3
        '
        Me.CbRange3.AutoSize = True
        Me.CbRange3.Location = New System.Drawing.Point(6, 75)
        Me.CbRange3.Name = "CbRange3"
        Me.CbRange3.Size = New System.Drawing.Size(136, 19)
        Me.CbRange3.TabIndex = 16
        Me.CbRange3.Text = "Byte No. 384 - 511"
        Me.CbRange3.UseVisualStyleBackColor = True
        '
        'CbRange2
        '
        Me.CbRange2.AutoSize = True
        Me.CbRange2.Location = New System.Drawing.Point(6, 53)
        Me.CbRange2.Name = "CbRange2"
        Me.CbRange2.Size = New System.Drawing.Size(136, 19)
        Me.CbRange2.TabIndex = 15
        Me.CbRange2.Text = "Byte No. 256 - 383"
        Me.CbRange2.UseVisualStyleBackColor = True
        '
        'CbRange1
        '
        Me.CbRange1.AutoSize = True
        Me.CbRange1.Location = New System.Drawing.Point(6, 31)
        Me.CbRange1.Name = "CbRange1"
        Me.CbRange1.Size = New System.Drawing.Size(136, 19)
        Me.CbRange1.TabIndex = 14
        Me.CbRange1.Text = "Byte No. 128 - 255"
        Me.CbRange1.UseVisualStyleBackColor = True
        '
        'CbRange0
        '
        Me.CbRange0.AutoSize = True
        Me.CbRange0.Location = New System.Drawing.Point(6, 9)
        Me.CbRange0.Name = "CbRange0"
        Me.CbRange0.Size = New System.Drawing.Size(118, 19)
        Me.CbRange0.TabIndex = 13
        Me.CbRange0.Text = "Byte No. 0 -127"
        Me.CbRange0.UseVisualStyleBackColor = True
        '
        'ProtectRange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(258, 175)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "ProtectRange"
        Me.Text = "Protect Range"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CbRange3 As System.Windows.Forms.CheckBox
    Friend WithEvents CbRange2 As System.Windows.Forms.CheckBox
    Friend WithEvents CbRange1 As System.Windows.Forms.CheckBox
    Friend WithEvents CbRange0 As System.Windows.Forms.CheckBox
End Class
