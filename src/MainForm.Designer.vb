<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.PanelOuterBox = New System.Windows.Forms.Panel()
        Me.PanelBody = New System.Windows.Forms.Panel()
        Me.PanelFactoryBody = New System.Windows.Forms.Panel()
        Me.GbSpdEdit = New System.Windows.Forms.GroupBox()
        Me.BtnOverall = New System.Windows.Forms.Button()
        Me.BtnEasy = New System.Windows.Forms.Button()
        Me.GbFile = New System.Windows.Forms.GroupBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnLoad = New System.Windows.Forms.Button()
        Me.GbCmdSet = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TbManufacturersId = New System.Windows.Forms.TextBox()
        Me.LblManufacturersId = New System.Windows.Forms.Label()
        Me.LblPartNo = New System.Windows.Forms.Label()
        Me.TbPartNo = New System.Windows.Forms.TextBox()
        Me.CbVerifyMask = New System.Windows.Forms.CheckBox()
        Me.BtnReset = New System.Windows.Forms.Button()
        Me.CbWriteMask = New System.Windows.Forms.CheckBox()
        Me.LblIncrement = New System.Windows.Forms.Label()
        Me.TbWeekCode = New System.Windows.Forms.TextBox()
        Me.LblWeekCode = New System.Windows.Forms.Label()
        Me.TbYearCode = New System.Windows.Forms.TextBox()
        Me.LblYearCode = New System.Windows.Forms.Label()
        Me.TbIncrement = New System.Windows.Forms.TextBox()
        Me.BtnMinus = New System.Windows.Forms.Button()
        Me.BtnPlus = New System.Windows.Forms.Button()
        Me.TbSerialNo = New System.Windows.Forms.TextBox()
        Me.LblSerialNo = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TabControlFactory = New System.Windows.Forms.TabControl()
        Me.TabCmd1 = New System.Windows.Forms.TabPage()
        Me.PanelExtCmdSet = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RtbExtCmdSet = New System.Windows.Forms.RichTextBox()
        Me.LinkBackToNormal = New System.Windows.Forms.LinkLabel()
        Me.LblSwpRange = New System.Windows.Forms.LinkLabel()
        Me.TbRunState = New System.Windows.Forms.TextBox()
        Me.TbCounter1 = New System.Windows.Forms.TextBox()
        Me.BtnReset1 = New System.Windows.Forms.Button()
        Me.BtnMinus1 = New System.Windows.Forms.Button()
        Me.BtnPlus1 = New System.Windows.Forms.Button()
        Me.LblCounter = New System.Windows.Forms.Label()
        Me.CbRps1 = New System.Windows.Forms.CheckBox()
        Me.BtnRun1 = New System.Windows.Forms.Button()
        Me.CbRead1 = New System.Windows.Forms.CheckBox()
        Me.CbWrite1 = New System.Windows.Forms.CheckBox()
        Me.CbSwp1 = New System.Windows.Forms.CheckBox()
        Me.CbCwp1 = New System.Windows.Forms.CheckBox()
        Me.CbVerify1 = New System.Windows.Forms.CheckBox()
        Me.PanelFooter = New System.Windows.Forms.Panel()
        Me.BtnViewCfg = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RtbDeviceStatus = New System.Windows.Forms.RichTextBox()
        Me.PanelViewBtnArea = New System.Windows.Forms.Panel()
        Me.TtMainForm = New System.Windows.Forms.ToolTip(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PanelOuterBox.SuspendLayout()
        Me.PanelBody.SuspendLayout()
        Me.PanelFactoryBody.SuspendLayout()
        Me.GbSpdEdit.SuspendLayout()
        Me.GbFile.SuspendLayout()
        Me.GbCmdSet.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControlFactory.SuspendLayout()
        Me.TabCmd1.SuspendLayout()
        Me.PanelExtCmdSet.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelFooter.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelOuterBox
        '
        Me.PanelOuterBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelOuterBox.Controls.Add(Me.PanelBody)
        Me.PanelOuterBox.Controls.Add(Me.PanelFooter)
        Me.PanelOuterBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelOuterBox.Location = New System.Drawing.Point(0, 0)
        Me.PanelOuterBox.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelOuterBox.MaximumSize = New System.Drawing.Size(1280, 3000)
        Me.PanelOuterBox.Name = "PanelOuterBox"
        Me.PanelOuterBox.Size = New System.Drawing.Size(515, 543)
        Me.PanelOuterBox.TabIndex = 0
        '
        'PanelBody
        '
        Me.PanelBody.Controls.Add(Me.PanelFactoryBody)
        Me.PanelBody.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBody.Location = New System.Drawing.Point(0, 0)
        Me.PanelBody.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBody.Name = "PanelBody"
        Me.PanelBody.Size = New System.Drawing.Size(515, 423)
        Me.PanelBody.TabIndex = 0
        '
        'PanelFactoryBody
        '
        Me.PanelFactoryBody.Controls.Add(Me.GbSpdEdit)
        Me.PanelFactoryBody.Controls.Add(Me.GbFile)
        Me.PanelFactoryBody.Controls.Add(Me.GbCmdSet)
        Me.PanelFactoryBody.Location = New System.Drawing.Point(0, -5)
        Me.PanelFactoryBody.Name = "PanelFactoryBody"
        Me.PanelFactoryBody.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelFactoryBody.Size = New System.Drawing.Size(515, 435)
        Me.PanelFactoryBody.TabIndex = 2
        '
        'GbSpdEdit
        '
        Me.GbSpdEdit.Controls.Add(Me.BtnOverall)
        Me.GbSpdEdit.Controls.Add(Me.BtnEasy)
        Me.GbSpdEdit.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GbSpdEdit.Location = New System.Drawing.Point(262, 357)
        Me.GbSpdEdit.Name = "GbSpdEdit"
        Me.GbSpdEdit.Size = New System.Drawing.Size(245, 72)
        Me.GbSpdEdit.TabIndex = 2
        Me.GbSpdEdit.TabStop = False
        Me.GbSpdEdit.Text = "SPD EDIT"
        '
        'BtnOverall
        '
        Me.BtnOverall.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnOverall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BtnOverall.Location = New System.Drawing.Point(130, 23)
        Me.BtnOverall.Name = "BtnOverall"
        Me.BtnOverall.Size = New System.Drawing.Size(100, 35)
        Me.BtnOverall.TabIndex = 3
        Me.BtnOverall.Text = "DETAIL"
        Me.BtnOverall.UseVisualStyleBackColor = True
        '
        'BtnEasy
        '
        Me.BtnEasy.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnEasy.Location = New System.Drawing.Point(15, 23)
        Me.BtnEasy.Name = "BtnEasy"
        Me.BtnEasy.Size = New System.Drawing.Size(100, 35)
        Me.BtnEasy.TabIndex = 2
        Me.BtnEasy.Text = "EASY"
        Me.BtnEasy.UseVisualStyleBackColor = True
        '
        'GbFile
        '
        Me.GbFile.Controls.Add(Me.BtnSave)
        Me.GbFile.Controls.Add(Me.BtnLoad)
        Me.GbFile.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GbFile.Location = New System.Drawing.Point(8, 357)
        Me.GbFile.Name = "GbFile"
        Me.GbFile.Size = New System.Drawing.Size(245, 72)
        Me.GbFile.TabIndex = 1
        Me.GbFile.TabStop = False
        Me.GbFile.Text = "FILE"
        '
        'BtnSave
        '
        Me.BtnSave.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnSave.Location = New System.Drawing.Point(130, 23)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(100, 35)
        Me.BtnSave.TabIndex = 1
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnLoad
        '
        Me.BtnLoad.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnLoad.Location = New System.Drawing.Point(15, 23)
        Me.BtnLoad.Name = "BtnLoad"
        Me.BtnLoad.Size = New System.Drawing.Size(100, 35)
        Me.BtnLoad.TabIndex = 0
        Me.BtnLoad.Text = "LOAD"
        Me.BtnLoad.UseVisualStyleBackColor = True
        '
        'GbCmdSet
        '
        Me.GbCmdSet.Controls.Add(Me.Panel3)
        Me.GbCmdSet.Controls.Add(Me.Panel1)
        Me.GbCmdSet.Dock = System.Windows.Forms.DockStyle.Top
        Me.GbCmdSet.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GbCmdSet.Location = New System.Drawing.Point(8, 8)
        Me.GbCmdSet.Name = "GbCmdSet"
        Me.GbCmdSet.Size = New System.Drawing.Size(499, 343)
        Me.GbCmdSet.TabIndex = 0
        Me.GbCmdSet.TabStop = False
        Me.GbCmdSet.Text = "NO FILE LOADED"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TbManufacturersId)
        Me.Panel3.Controls.Add(Me.LblManufacturersId)
        Me.Panel3.Controls.Add(Me.LblPartNo)
        Me.Panel3.Controls.Add(Me.TbPartNo)
        Me.Panel3.Controls.Add(Me.CbVerifyMask)
        Me.Panel3.Controls.Add(Me.BtnReset)
        Me.Panel3.Controls.Add(Me.CbWriteMask)
        Me.Panel3.Controls.Add(Me.LblIncrement)
        Me.Panel3.Controls.Add(Me.TbWeekCode)
        Me.Panel3.Controls.Add(Me.LblWeekCode)
        Me.Panel3.Controls.Add(Me.TbYearCode)
        Me.Panel3.Controls.Add(Me.LblYearCode)
        Me.Panel3.Controls.Add(Me.TbIncrement)
        Me.Panel3.Controls.Add(Me.BtnMinus)
        Me.Panel3.Controls.Add(Me.BtnPlus)
        Me.Panel3.Controls.Add(Me.TbSerialNo)
        Me.Panel3.Controls.Add(Me.LblSerialNo)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Panel3.Location = New System.Drawing.Point(3, 209)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(493, 131)
        Me.Panel3.TabIndex = 2
        '
        'TbManufacturersId
        '
        Me.TbManufacturersId.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TbManufacturersId.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TbManufacturersId.Location = New System.Drawing.Point(447, 96)
        Me.TbManufacturersId.Name = "TbManufacturersId"
        Me.TbManufacturersId.ReadOnly = True
        Me.TbManufacturersId.Size = New System.Drawing.Size(39, 16)
        Me.TbManufacturersId.TabIndex = 17
        Me.TbManufacturersId.Text = "0000"
        '
        'LblManufacturersId
        '
        Me.LblManufacturersId.AutoSize = True
        Me.LblManufacturersId.Location = New System.Drawing.Point(281, 96)
        Me.LblManufacturersId.Name = "LblManufacturersId"
        Me.LblManufacturersId.Size = New System.Drawing.Size(169, 15)
        Me.LblManufacturersId.TabIndex = 16
        Me.LblManufacturersId.Text = "Module Manufacturer's ID : "
        '
        'LblPartNo
        '
        Me.LblPartNo.AutoSize = True
        Me.LblPartNo.Location = New System.Drawing.Point(12, 96)
        Me.LblPartNo.Name = "LblPartNo"
        Me.LblPartNo.Size = New System.Drawing.Size(62, 15)
        Me.LblPartNo.TabIndex = 15
        Me.LblPartNo.Text = "PART No."
        '
        'TbPartNo
        '
        Me.TbPartNo.Location = New System.Drawing.Point(94, 93)
        Me.TbPartNo.MaxLength = 20
        Me.TbPartNo.Name = "TbPartNo"
        Me.TbPartNo.Size = New System.Drawing.Size(173, 23)
        Me.TbPartNo.TabIndex = 14
        '
        'CbVerifyMask
        '
        Me.CbVerifyMask.AutoSize = True
        Me.CbVerifyMask.Checked = True
        Me.CbVerifyMask.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbVerifyMask.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CbVerifyMask.Location = New System.Drawing.Point(267, 56)
        Me.CbVerifyMask.Name = "CbVerifyMask"
        Me.CbVerifyMask.Size = New System.Drawing.Size(107, 19)
        Me.CbVerifyMask.TabIndex = 6
        Me.CbVerifyMask.Text = "VERIFY MASK"
        Me.CbVerifyMask.UseVisualStyleBackColor = True
        '
        'BtnReset
        '
        Me.BtnReset.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnReset.Location = New System.Drawing.Point(254, 13)
        Me.BtnReset.Name = "BtnReset"
        Me.BtnReset.Size = New System.Drawing.Size(63, 25)
        Me.BtnReset.TabIndex = 4
        Me.BtnReset.Text = "RESET"
        Me.BtnReset.UseVisualStyleBackColor = True
        '
        'CbWriteMask
        '
        Me.CbWriteMask.AutoSize = True
        Me.CbWriteMask.Checked = True
        Me.CbWriteMask.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CbWriteMask.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CbWriteMask.Location = New System.Drawing.Point(381, 56)
        Me.CbWriteMask.Name = "CbWriteMask"
        Me.CbWriteMask.Size = New System.Drawing.Size(104, 19)
        Me.CbWriteMask.TabIndex = 13
        Me.CbWriteMask.Text = "WRITE MASK"
        Me.CbWriteMask.UseVisualStyleBackColor = True
        '
        'LblIncrement
        '
        Me.LblIncrement.AutoSize = True
        Me.LblIncrement.Location = New System.Drawing.Point(325, 17)
        Me.LblIncrement.Name = "LblIncrement"
        Me.LblIncrement.Size = New System.Drawing.Size(78, 15)
        Me.LblIncrement.TabIndex = 12
        Me.LblIncrement.Text = "INCREMENT"
        '
        'TbWeekCode
        '
        Me.TbWeekCode.Location = New System.Drawing.Point(210, 54)
        Me.TbWeekCode.MaxLength = 2
        Me.TbWeekCode.Name = "TbWeekCode"
        Me.TbWeekCode.Size = New System.Drawing.Size(25, 23)
        Me.TbWeekCode.TabIndex = 8
        Me.TbWeekCode.Text = "00"
        Me.TbWeekCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblWeekCode
        '
        Me.LblWeekCode.AutoSize = True
        Me.LblWeekCode.Location = New System.Drawing.Point(126, 57)
        Me.LblWeekCode.Name = "LblWeekCode"
        Me.LblWeekCode.Size = New System.Drawing.Size(78, 15)
        Me.LblWeekCode.TabIndex = 8
        Me.LblWeekCode.Text = "WEEK CODE"
        '
        'TbYearCode
        '
        Me.TbYearCode.Location = New System.Drawing.Point(94, 54)
        Me.TbYearCode.MaxLength = 2
        Me.TbYearCode.Name = "TbYearCode"
        Me.TbYearCode.Size = New System.Drawing.Size(25, 23)
        Me.TbYearCode.TabIndex = 7
        Me.TbYearCode.Text = "00"
        Me.TbYearCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblYearCode
        '
        Me.LblYearCode.AutoSize = True
        Me.LblYearCode.Location = New System.Drawing.Point(12, 57)
        Me.LblYearCode.Name = "LblYearCode"
        Me.LblYearCode.Size = New System.Drawing.Size(75, 15)
        Me.LblYearCode.TabIndex = 6
        Me.LblYearCode.Text = "YEAR CODE"
        '
        'TbIncrement
        '
        Me.TbIncrement.Location = New System.Drawing.Point(412, 14)
        Me.TbIncrement.MaxLength = 3
        Me.TbIncrement.Name = "TbIncrement"
        Me.TbIncrement.Size = New System.Drawing.Size(31, 23)
        Me.TbIncrement.TabIndex = 5
        Me.TbIncrement.Text = "0"
        Me.TbIncrement.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnMinus
        '
        Me.BtnMinus.Location = New System.Drawing.Point(216, 13)
        Me.BtnMinus.Name = "BtnMinus"
        Me.BtnMinus.Size = New System.Drawing.Size(35, 25)
        Me.BtnMinus.TabIndex = 3
        Me.BtnMinus.Text = "ー"
        Me.BtnMinus.UseVisualStyleBackColor = True
        '
        'BtnPlus
        '
        Me.BtnPlus.Location = New System.Drawing.Point(178, 13)
        Me.BtnPlus.Name = "BtnPlus"
        Me.BtnPlus.Size = New System.Drawing.Size(35, 25)
        Me.BtnPlus.TabIndex = 2
        Me.BtnPlus.Text = "＋"
        Me.BtnPlus.UseVisualStyleBackColor = True
        '
        'TbSerialNo
        '
        Me.TbSerialNo.Location = New System.Drawing.Point(94, 14)
        Me.TbSerialNo.MaxLength = 8
        Me.TbSerialNo.Name = "TbSerialNo"
        Me.TbSerialNo.Size = New System.Drawing.Size(80, 23)
        Me.TbSerialNo.TabIndex = 1
        Me.TbSerialNo.Text = "00000000"
        Me.TbSerialNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LblSerialNo
        '
        Me.LblSerialNo.AutoSize = True
        Me.LblSerialNo.Location = New System.Drawing.Point(12, 17)
        Me.LblSerialNo.Name = "LblSerialNo"
        Me.LblSerialNo.Size = New System.Drawing.Size(74, 15)
        Me.LblSerialNo.TabIndex = 0
        Me.LblSerialNo.Text = "SERIAL No."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabControlFactory)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(493, 190)
        Me.Panel1.TabIndex = 0
        '
        'TabControlFactory
        '
        Me.TabControlFactory.Controls.Add(Me.TabCmd1)
        Me.TabControlFactory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlFactory.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TabControlFactory.Location = New System.Drawing.Point(0, 0)
        Me.TabControlFactory.Name = "TabControlFactory"
        Me.TabControlFactory.SelectedIndex = 0
        Me.TabControlFactory.Size = New System.Drawing.Size(493, 190)
        Me.TabControlFactory.TabIndex = 0
        '
        'TabCmd1
        '
        Me.TabCmd1.Controls.Add(Me.PanelExtCmdSet)
        Me.TabCmd1.Controls.Add(Me.LblSwpRange)
        Me.TabCmd1.Controls.Add(Me.TbRunState)
        Me.TabCmd1.Controls.Add(Me.TbCounter1)
        Me.TabCmd1.Controls.Add(Me.BtnReset1)
        Me.TabCmd1.Controls.Add(Me.BtnMinus1)
        Me.TabCmd1.Controls.Add(Me.BtnPlus1)
        Me.TabCmd1.Controls.Add(Me.LblCounter)
        Me.TabCmd1.Controls.Add(Me.CbRps1)
        Me.TabCmd1.Controls.Add(Me.BtnRun1)
        Me.TabCmd1.Controls.Add(Me.CbRead1)
        Me.TabCmd1.Controls.Add(Me.CbWrite1)
        Me.TabCmd1.Controls.Add(Me.CbSwp1)
        Me.TabCmd1.Controls.Add(Me.CbCwp1)
        Me.TabCmd1.Controls.Add(Me.CbVerify1)
        Me.TabCmd1.Location = New System.Drawing.Point(4, 24)
        Me.TabCmd1.Name = "TabCmd1"
        Me.TabCmd1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCmd1.Size = New System.Drawing.Size(485, 162)
        Me.TabCmd1.TabIndex = 0
        Me.TabCmd1.Text = "NO MERORY INFOMATON"
        Me.TabCmd1.UseVisualStyleBackColor = True
        '
        'PanelExtCmdSet
        '
        Me.PanelExtCmdSet.Controls.Add(Me.Panel2)
        Me.PanelExtCmdSet.Controls.Add(Me.LinkBackToNormal)
        Me.PanelExtCmdSet.Location = New System.Drawing.Point(27, 6)
        Me.PanelExtCmdSet.Name = "PanelExtCmdSet"
        Me.PanelExtCmdSet.Size = New System.Drawing.Size(300, 97)
        Me.PanelExtCmdSet.TabIndex = 20
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RtbExtCmdSet)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(300, 80)
        Me.Panel2.TabIndex = 1
        '
        'RtbExtCmdSet
        '
        Me.RtbExtCmdSet.BackColor = System.Drawing.Color.White
        Me.RtbExtCmdSet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RtbExtCmdSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbExtCmdSet.Location = New System.Drawing.Point(0, 0)
        Me.RtbExtCmdSet.Name = "RtbExtCmdSet"
        Me.RtbExtCmdSet.ReadOnly = True
        Me.RtbExtCmdSet.Size = New System.Drawing.Size(298, 78)
        Me.RtbExtCmdSet.TabIndex = 1
        Me.RtbExtCmdSet.Text = ""
        '
        'LinkBackToNormal
        '
        Me.LinkBackToNormal.AutoSize = True
        Me.LinkBackToNormal.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LinkBackToNormal.ForeColor = System.Drawing.Color.Black
        Me.LinkBackToNormal.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.LinkBackToNormal.LinkColor = System.Drawing.Color.Black
        Me.LinkBackToNormal.Location = New System.Drawing.Point(0, 0)
        Me.LinkBackToNormal.Name = "LinkBackToNormal"
        Me.LinkBackToNormal.Size = New System.Drawing.Size(263, 15)
        Me.LinkBackToNormal.TabIndex = 0
        Me.LinkBackToNormal.TabStop = True
        Me.LinkBackToNormal.Text = "Under testing mode (Back to normal mode)"
        '
        'LblSwpRange
        '
        Me.LblSwpRange.AutoSize = True
        Me.LblSwpRange.LinkColor = System.Drawing.Color.Black
        Me.LblSwpRange.Location = New System.Drawing.Point(232, 54)
        Me.LblSwpRange.Name = "LblSwpRange"
        Me.LblSwpRange.Size = New System.Drawing.Size(34, 15)
        Me.LblSwpRange.TabIndex = 21
        Me.LblSwpRange.TabStop = True
        Me.LblSwpRange.Text = "SWP"
        '
        'TbRunState
        '
        Me.TbRunState.BackColor = System.Drawing.Color.White
        Me.TbRunState.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TbRunState.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TbRunState.ForeColor = System.Drawing.SystemColors.GrayText
        Me.TbRunState.Location = New System.Drawing.Point(339, 116)
        Me.TbRunState.Margin = New System.Windows.Forms.Padding(0)
        Me.TbRunState.Name = "TbRunState"
        Me.TbRunState.ReadOnly = True
        Me.TbRunState.Size = New System.Drawing.Size(110, 25)
        Me.TbRunState.TabIndex = 19
        Me.TbRunState.TabStop = False
        Me.TbRunState.Text = "NOT READY"
        Me.TbRunState.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TbCounter1
        '
        Me.TbCounter1.Location = New System.Drawing.Point(125, 119)
        Me.TbCounter1.MaxLength = 9
        Me.TbCounter1.Name = "TbCounter1"
        Me.TbCounter1.Size = New System.Drawing.Size(60, 23)
        Me.TbCounter1.TabIndex = 9
        Me.TbCounter1.Text = "0"
        Me.TbCounter1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnReset1
        '
        Me.BtnReset1.Location = New System.Drawing.Point(243, 118)
        Me.BtnReset1.Name = "BtnReset1"
        Me.BtnReset1.Size = New System.Drawing.Size(57, 25)
        Me.BtnReset1.TabIndex = 12
        Me.BtnReset1.Text = "RESET"
        Me.BtnReset1.UseVisualStyleBackColor = True
        '
        'BtnMinus1
        '
        Me.BtnMinus1.Location = New System.Drawing.Point(216, 118)
        Me.BtnMinus1.Name = "BtnMinus1"
        Me.BtnMinus1.Size = New System.Drawing.Size(25, 25)
        Me.BtnMinus1.TabIndex = 11
        Me.BtnMinus1.Text = "ー"
        Me.BtnMinus1.UseVisualStyleBackColor = True
        '
        'BtnPlus1
        '
        Me.BtnPlus1.Location = New System.Drawing.Point(189, 118)
        Me.BtnPlus1.Name = "BtnPlus1"
        Me.BtnPlus1.Size = New System.Drawing.Size(25, 25)
        Me.BtnPlus1.TabIndex = 10
        Me.BtnPlus1.Text = "＋"
        Me.BtnPlus1.UseVisualStyleBackColor = True
        '
        'LblCounter
        '
        Me.LblCounter.AutoSize = True
        Me.LblCounter.Location = New System.Drawing.Point(46, 123)
        Me.LblCounter.Name = "LblCounter"
        Me.LblCounter.Size = New System.Drawing.Size(65, 15)
        Me.LblCounter.TabIndex = 17
        Me.LblCounter.Text = "COUNTER"
        '
        'CbRps1
        '
        Me.CbRps1.AutoSize = True
        Me.CbRps1.Location = New System.Drawing.Point(201, 83)
        Me.CbRps1.Name = "CbRps1"
        Me.CbRps1.Size = New System.Drawing.Size(64, 19)
        Me.CbRps1.TabIndex = 8
        Me.CbRps1.Text = "6. RPS"
        Me.CbRps1.UseVisualStyleBackColor = True
        '
        'BtnRun1
        '
        Me.BtnRun1.BackColor = System.Drawing.Color.Transparent
        Me.BtnRun1.Enabled = False
        Me.BtnRun1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRun1.ForeColor = System.Drawing.Color.Black
        Me.BtnRun1.Location = New System.Drawing.Point(355, 23)
        Me.BtnRun1.Name = "BtnRun1"
        Me.BtnRun1.Size = New System.Drawing.Size(80, 80)
        Me.BtnRun1.TabIndex = 1
        Me.BtnRun1.Text = "RUN"
        Me.BtnRun1.UseVisualStyleBackColor = False
        '
        'CbRead1
        '
        Me.CbRead1.AutoSize = True
        Me.CbRead1.Location = New System.Drawing.Point(50, 23)
        Me.CbRead1.Name = "CbRead1"
        Me.CbRead1.Size = New System.Drawing.Size(73, 19)
        Me.CbRead1.TabIndex = 2
        Me.CbRead1.Text = "1. READ"
        Me.CbRead1.UseVisualStyleBackColor = True
        '
        'CbWrite1
        '
        Me.CbWrite1.AutoSize = True
        Me.CbWrite1.Location = New System.Drawing.Point(50, 83)
        Me.CbWrite1.Name = "CbWrite1"
        Me.CbWrite1.Size = New System.Drawing.Size(81, 19)
        Me.CbWrite1.TabIndex = 4
        Me.CbWrite1.Text = "3. WRITE"
        Me.CbWrite1.UseVisualStyleBackColor = True
        '
        'CbSwp1
        '
        Me.CbSwp1.AutoSize = True
        Me.CbSwp1.Location = New System.Drawing.Point(201, 53)
        Me.CbSwp1.Name = "CbSwp1"
        Me.CbSwp1.Size = New System.Drawing.Size(68, 19)
        Me.CbSwp1.TabIndex = 7
        Me.CbSwp1.Text = "5. SWP"
        Me.CbSwp1.UseVisualStyleBackColor = True
        '
        'CbCwp1
        '
        Me.CbCwp1.AutoSize = True
        Me.CbCwp1.Location = New System.Drawing.Point(50, 53)
        Me.CbCwp1.Name = "CbCwp1"
        Me.CbCwp1.Size = New System.Drawing.Size(68, 19)
        Me.CbCwp1.TabIndex = 3
        Me.CbCwp1.Text = "2. CWP"
        Me.CbCwp1.UseVisualStyleBackColor = True
        '
        'CbVerify1
        '
        Me.CbVerify1.AutoSize = True
        Me.CbVerify1.Location = New System.Drawing.Point(201, 23)
        Me.CbVerify1.Name = "CbVerify1"
        Me.CbVerify1.Size = New System.Drawing.Size(84, 19)
        Me.CbVerify1.TabIndex = 5
        Me.CbVerify1.Text = "4. VERIFY"
        Me.CbVerify1.UseVisualStyleBackColor = True
        '
        'PanelFooter
        '
        Me.PanelFooter.Controls.Add(Me.BtnViewCfg)
        Me.PanelFooter.Controls.Add(Me.GroupBox2)
        Me.PanelFooter.Controls.Add(Me.PanelViewBtnArea)
        Me.PanelFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelFooter.Location = New System.Drawing.Point(0, 423)
        Me.PanelFooter.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelFooter.Name = "PanelFooter"
        Me.PanelFooter.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelFooter.Size = New System.Drawing.Size(515, 120)
        Me.PanelFooter.TabIndex = 0
        '
        'BtnViewCfg
        '
        Me.BtnViewCfg.Enabled = False
        Me.BtnViewCfg.Location = New System.Drawing.Point(770, 67)
        Me.BtnViewCfg.Name = "BtnViewCfg"
        Me.BtnViewCfg.Size = New System.Drawing.Size(10, 10)
        Me.BtnViewCfg.TabIndex = 0
        Me.BtnViewCfg.TabStop = False
        Me.BtnViewCfg.Text = "SPDを設定"
        Me.BtnViewCfg.UseVisualStyleBackColor = False
        Me.BtnViewCfg.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RtbDeviceStatus)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(8)
        Me.GroupBox2.Size = New System.Drawing.Size(499, 104)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "EVENT LOG"
        '
        'RtbDeviceStatus
        '
        Me.RtbDeviceStatus.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RtbDeviceStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RtbDeviceStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RtbDeviceStatus.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RtbDeviceStatus.Location = New System.Drawing.Point(8, 24)
        Me.RtbDeviceStatus.Name = "RtbDeviceStatus"
        Me.RtbDeviceStatus.ReadOnly = True
        Me.RtbDeviceStatus.Size = New System.Drawing.Size(483, 72)
        Me.RtbDeviceStatus.TabIndex = 0
        Me.RtbDeviceStatus.TabStop = False
        Me.RtbDeviceStatus.Text = ""
        '
        'PanelViewBtnArea
        '
        Me.PanelViewBtnArea.Location = New System.Drawing.Point(762, 57)
        Me.PanelViewBtnArea.Name = "PanelViewBtnArea"
        Me.PanelViewBtnArea.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelViewBtnArea.Size = New System.Drawing.Size(0, 0)
        Me.PanelViewBtnArea.TabIndex = 0
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(515, 543)
        Me.Controls.Add(Me.PanelOuterBox)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(531, 582)
        Me.Name = "MainForm"
        Me.PanelOuterBox.ResumeLayout(False)
        Me.PanelBody.ResumeLayout(False)
        Me.PanelFactoryBody.ResumeLayout(False)
        Me.GbSpdEdit.ResumeLayout(False)
        Me.GbFile.ResumeLayout(False)
        Me.GbCmdSet.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TabControlFactory.ResumeLayout(False)
        Me.TabCmd1.ResumeLayout(False)
        Me.TabCmd1.PerformLayout()
        Me.PanelExtCmdSet.ResumeLayout(False)
        Me.PanelExtCmdSet.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.PanelFooter.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelOuterBox As Panel
    Friend WithEvents PanelBody As Panel
    Friend WithEvents PanelFooter As Panel
    Friend WithEvents PanelViewBtnArea As Panel
    Friend WithEvents BtnViewCfg As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RtbDeviceStatus As RichTextBox
    Friend WithEvents TtMainForm As ToolTip
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents PanelFactoryBody As Panel
    Friend WithEvents GbSpdEdit As GroupBox
    Friend WithEvents BtnOverall As Button
    Friend WithEvents BtnEasy As Button
    Friend WithEvents GbFile As GroupBox
    Friend WithEvents BtnSave As Button
    Friend WithEvents BtnLoad As Button
    Friend WithEvents GbCmdSet As GroupBox
    Friend WithEvents Panel3 As Panel
    Friend WithEvents CbVerifyMask As CheckBox
    Friend WithEvents BtnReset As Button
    Friend WithEvents CbWriteMask As CheckBox
    Friend WithEvents LblIncrement As Label
    Friend WithEvents TbWeekCode As TextBox
    Friend WithEvents LblWeekCode As Label
    Friend WithEvents TbYearCode As TextBox
    Friend WithEvents LblYearCode As Label
    Friend WithEvents TbIncrement As TextBox
    Friend WithEvents BtnMinus As Button
    Friend WithEvents BtnPlus As Button
    Friend WithEvents TbSerialNo As TextBox
    Friend WithEvents LblSerialNo As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TabControlFactory As TabControl
    Friend WithEvents TabCmd1 As TabPage
    Friend WithEvents TbRunState As TextBox
    Friend WithEvents TbCounter1 As TextBox
    Friend WithEvents BtnReset1 As Button
    Friend WithEvents BtnMinus1 As Button
    Friend WithEvents BtnPlus1 As Button
    Friend WithEvents LblCounter As Label
    Friend WithEvents CbRps1 As CheckBox
    Friend WithEvents BtnRun1 As Button
    Friend WithEvents CbRead1 As CheckBox
    Friend WithEvents CbWrite1 As CheckBox
    Friend WithEvents CbSwp1 As CheckBox
    Friend WithEvents CbCwp1 As CheckBox
    Friend WithEvents CbVerify1 As CheckBox
    Friend WithEvents LblManufacturersId As Label
    Friend WithEvents LblPartNo As Label
    Friend WithEvents TbPartNo As TextBox
    Friend WithEvents TbManufacturersId As TextBox
    Friend WithEvents PanelExtCmdSet As Panel
    Friend WithEvents LinkBackToNormal As LinkLabel
    Friend WithEvents RtbExtCmdSet As RichTextBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents LblSwpRange As LinkLabel
End Class
