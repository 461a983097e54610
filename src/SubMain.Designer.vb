<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SubMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubMain))
        Me.PanelOuterBox = New System.Windows.Forms.Panel()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.TabMenu = New System.Windows.Forms.TabControl()
        Me.TabBasic = New System.Windows.Forms.TabPage()
        Me.TabMod = New System.Windows.Forms.TabPage()
        Me.TabExt = New System.Windows.Forms.TabPage()
        Me.TabInfo = New System.Windows.Forms.TabPage()
        Me.TabUser = New System.Windows.Forms.TabPage()
        Me.PanelOuterBox.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.TabMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelOuterBox
        '
        Me.PanelOuterBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelOuterBox.Controls.Add(Me.PanelBody)
        Me.PanelOuterBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOuterBox.Location = New System.Drawing.Point(0, 0)
        Me.PanelOuterBox.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelOuterBox.MaximumSize = New System.Drawing.Size(1280, 3000)
        Me.PanelOuterBox.Name = "PanelOuterBox"
        Me.PanelOuterBox.Size = New System.Drawing.Size(784, 561)
        Me.PanelOuterBox.TabIndex = 1
        '
        'PanelBody
        '
        Me.PanelBody.Controls.Add(Me.TabMenu)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Location = New System.Drawing.Point(0, 0)
        Me.PanelBody.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(784, 561)
        Me.PanelBody.TabIndex = 0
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
        Me.TabMenu.TabIndex = 0
        Me.TabMenu.TabStop = False
        '
        'TabBasic
        '
        Me.TabBasic.Location = New System.Drawing.Point(4, 24)
        Me.TabBasic.Name = "TabBasic"
        Me.TabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBasic.Size = New System.Drawing.Size(776, 533)
        Me.TabBasic.TabIndex = 0
        Me.TabBasic.Text = "Base Configuration"
        Me.TabBasic.UseVisualStyleBackColor = True
        '
        'TabMod
        '
        Me.TabMod.Location = New System.Drawing.Point(4, 24)
        Me.TabMod.Name = "TabMod"
        Me.TabMod.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMod.Size = New System.Drawing.Size(776, 533)
        Me.TabMod.TabIndex = 1
        Me.TabMod.Text = "Module Specific"
        Me.TabMod.UseVisualStyleBackColor = True
        '
        'TabExt
        '
        Me.TabExt.Location = New System.Drawing.Point(4, 24)
        Me.TabExt.Name = "TabExt"
        Me.TabExt.Padding = New System.Windows.Forms.Padding(3)
        Me.TabExt.Size = New System.Drawing.Size(776, 533)
        Me.TabExt.TabIndex = 2
        Me.TabExt.Text = "Extended Function"
        Me.TabExt.UseVisualStyleBackColor = True
        '
        'TabInfo
        '
        Me.TabInfo.Location = New System.Drawing.Point(4, 24)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabInfo.Size = New System.Drawing.Size(776, 533)
        Me.TabInfo.TabIndex = 3
        Me.TabInfo.Text = "Manufacturing"
        Me.TabInfo.UseVisualStyleBackColor = True
        '
        'TabUser
        '
        Me.TabUser.Location = New System.Drawing.Point(4, 24)
        Me.TabUser.Name = "TabUser"
        Me.TabUser.Padding = New System.Windows.Forms.Padding(3)
        Me.TabUser.Size = New System.Drawing.Size(776, 533)
        Me.TabUser.TabIndex = 4
        Me.TabUser.Text = "XMP/etc."
        Me.TabUser.UseVisualStyleBackColor = True
        '
        'SubMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.PanelOuterBox)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(768, 576)
        Me.Name = "SubMain"
        Me.PanelOuterBox.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.TabMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelOuterBox As Panel
    Friend WithEvents PanelBody As Panel
    Friend WithEvents TabMenu As TabControl
    Friend WithEvents TabBasic As TabPage
    Friend WithEvents TabMod As TabPage
    Friend WithEvents TabExt As TabPage
    Friend WithEvents TabInfo As TabPage
    Friend WithEvents TabUser As TabPage
End Class
