Partial Class SubOc
    Inherits System.Windows.Forms.Form

    Friend WithEvents PanelSubBody As Panel
    Friend WithEvents PanelOcBody As Panel
    Friend WithEvents GbRead As GroupBox
    Friend WithEvents TlpOcConfig As TableLayoutPanel
    Friend WithEvents CbDpc2 As ComboBox
    Friend WithEvents CbDpc1 As ComboBox
    Friend WithEvents TbTras1 As TextBox
    Friend WithEvents TbTrp2 As TextBox
    Friend WithEvents TbTrp1 As TextBox
    Friend WithEvents TbTrcd2 As TextBox
    Friend WithEvents TbTrcd1 As TextBox
    Friend WithEvents TbTaa2 As TextBox
    Friend WithEvents TbFreq2 As TextBox
    Friend WithEvents LblMainProfile As Label
    Friend WithEvents LblFreq As Label
    Friend WithEvents TbTras0 As TextBox
    Friend WithEvents LblTras As Label
    Friend WithEvents TbFreq0 As TextBox
    Friend WithEvents TbTrcd0 As TextBox
    Friend WithEvents TbTrp0 As TextBox
    Friend WithEvents LblTrp As Label
    Friend WithEvents LblTrcd As Label
    Friend WithEvents LblTaa As Label
    Friend WithEvents TbTaa0 As TextBox
    Friend WithEvents LblFunctionDescribed As Label
    Friend WithEvents LblProfile1 As Label
    Friend WithEvents LblProfile2 As Label
    Friend WithEvents TbFreq1 As TextBox
    Friend WithEvents TbTaa1 As TextBox
    Friend WithEvents LblEnabled As Label
    Friend WithEvents CbEnabled As CheckBox
    Friend WithEvents CbEnabled2 As CheckBox
    Friend WithEvents CbEnabled1 As CheckBox
    Friend WithEvents LblDpc As Label
    Friend WithEvents LblDpcMain As Label
    Friend WithEvents TbTras2 As TextBox
    Friend WithEvents LblVdd As Label
    Friend WithEvents LblVddMain As Label
    Friend WithEvents PanelVdd1 As Panel
    Friend WithEvents TbVdd1 As TextBox
    Friend WithEvents LblVddV1 As Label
    Friend WithEvents LblVdd1_1 As Label
    Friend WithEvents PanelVdd2 As Panel
    Friend WithEvents LblVdd1_2 As Label
End Class
