<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurrentProtect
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CurrentProtect))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.CbRange3 = New System.Windows.Forms.CheckBox()
        Me.CbRange2 = New System.Windows.Forms.CheckBox()
        Me.CbRange1 = New System.Windows.Forms.CheckBox()
        Me.CbRange0 = New System.Windows.Forms.CheckBox()
        Me.BtnOk = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = """Checked"" : Protected range"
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
        Me.Panel1.TabIndex = 15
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
        'BtnOk
        '
        Me.BtnOk.Location = New System.Drawing.Point(92, 4)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 23)
        Me.BtnOk.TabIndex = 6
        Me.BtnOk.Text = "OK"
        Me.BtnOk.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnOk)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 128)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(258, 47)
        Me.Panel2.TabIndex = 16
        '
        'CurrentProtect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(258, 175)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "CurrentProtect"
        Me.Text = "Protection Status"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents CbRange3 As CheckBox
    Friend WithEvents CbRange2 As CheckBox
    Friend WithEvents CbRange1 As CheckBox
    Friend WithEvents CbRange0 As CheckBox
    Friend WithEvents BtnOk As Button
    Friend WithEvents Panel2 As Panel
End Class
