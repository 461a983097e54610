Partial Class SubOc
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelSubBody As Panel
    Friend WithEvents PanelOcBody As Panel
    Friend WithEvents GbRead As GroupBox
    Friend WithEvents TlpOcConfig As TableLayoutPanel
    Friend WithEvents DpcComboBox2 As ComboBox
    Friend WithEvents DpcComboBox1 As ComboBox
    Friend WithEvents TbTras1 As TextBox
    Friend WithEvents TrpTextBox2 As TextBox
    Friend WithEvents TrpTextBox1 As TextBox
    Friend WithEvents TrcdTextBox2 As TextBox
    Friend WithEvents TrcdTextBox1 As TextBox
    Friend WithEvents TaaTextBox2 As TextBox
    Friend WithEvents TbFreq2 As TextBox
    Friend WithEvents LblMainProfile As Label
    Friend WithEvents LblFreq As Label
    Friend WithEvents TbTras0 As TextBox
    Friend WithEvents LblTras As Label
    Friend WithEvents TbFreq0 As TextBox
    Friend WithEvents TrcdTextBox0 As TextBox
    Friend WithEvents TrpTextBox0 As TextBox
    Friend WithEvents TrpLabel As Label
    Friend WithEvents TrcdLabel As Label
    Friend WithEvents TaaLabel As Label
    Friend WithEvents TaaTextBox0 As TextBox
    Friend WithEvents LblFunctionDescribed As Label
    Friend WithEvents LblProfile1 As Label
    Friend WithEvents LblProfile2 As Label
    Friend WithEvents TbFreq1 As TextBox
    Friend WithEvents TaaTextBox1 As TextBox
    Friend WithEvents LblEnabled As Label
    Friend WithEvents CbEnabled As CheckBox
    Friend WithEvents CbEnabled2 As CheckBox
    Friend WithEvents CbEnabled1 As CheckBox
    Friend WithEvents DpcLabel As Label
    Friend WithEvents LblDpcMain As Label
    Friend WithEvents TbTras2 As TextBox
    Friend WithEvents VddLabel As Label
    Friend WithEvents LblVddMain As Label
    Friend WithEvents PanelVdd1 As Panel
    Friend WithEvents VddTextBox1 As TextBox
    Friend WithEvents VddValueLabel1 As Label
    Friend WithEvents VddSubLabel1 As Label
    Friend WithEvents PanelVdd2 As Panel
    Friend WithEvents VddSubLabel2 As Label
End Class
