' A Windows Forms form class, in its designer-managed partial part. It declares the form's labels,
' text boxes, buttons and advanced-section panels, plus helper objects, alert-level constants and
' layout heights. For each timing setting it keeps a string field per numbered suffix to hold the
' value from before an edit. The constructor calls InitializeComponent before anything else, and
' Dispose tears the components down again.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class SubOc
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is always disposed, even if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components must
            ' not be touched. The Nothing check covers forms that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls. The digit suffixes line up with
    ''' the bfVal fields below; for example, TbTrc0 through TbTrc2 pair with bfValTrc0 through
    ''' bfValTrc2.
    ''' </summary>
    Friend WithEvents TbVdd2 As TextBox
    Friend WithEvents LblVddV2 As Label
    Friend WithEvents LblCas As Label
    Friend WithEvents BtnCas2 As Button
    Friend WithEvents BtnCas1 As Button
    Friend WithEvents BtnCas0 As Button
    Friend WithEvents PanelAdvancedTitle As Panel
    Friend WithEvents LblAdvanced As Label
    Friend WithEvents PanelAdvanced As Panel
    Friend WithEvents GbAdvanced As GroupBox
    Friend WithEvents TlpAdvanced As TableLayoutPanel
    Friend WithEvents LblAdvanced2 As Label
    Friend WithEvents LblTwtrl0 As Label
    Friend WithEvents TbTwtrl0 As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents TbTwtrs0 As TextBox
    Friend WithEvents LblTwtrs0 As Label
    Friend WithEvents LblTwr As Label
    Friend WithEvents TbTwr0 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents TbTccdl0 As TextBox
    Friend WithEvents LblTccdl As Label
    Friend WithEvents TbTrrdl2 As TextBox
    Friend WithEvents TbTrrdl1 As TextBox
    Friend WithEvents TbTrrdl0 As TextBox
    Friend WithEvents LblTrrdl As Label
    Friend WithEvents TbTrrds1 As TextBox
    Friend WithEvents TbTrrds0 As TextBox
    Friend WithEvents TbTrrds2 As TextBox
    Friend WithEvents LblTrrds As Label
    Friend WithEvents TbTfaw1 As TextBox
    Friend WithEvents TbTfaw0 As TextBox
    Friend WithEvents TbTfaw2 As TextBox
    Friend WithEvents LblTfaw As Label
    Friend WithEvents TbTrfc4_1 As TextBox
    Friend WithEvents TbTrfc4_0 As TextBox
    Friend WithEvents TbTrfc4_2 As TextBox
    Friend WithEvents LblTrfc4 As Label
    Friend WithEvents TbTrfc2_1 As TextBox
    Friend WithEvents TbTrfc2_0 As TextBox
    Friend WithEvents TbTrfc2_2 As TextBox
    Friend WithEvents LblTrfc2 As Label
    Friend WithEvents TbTrfc1_1 As TextBox
    Friend WithEvents TbTrfc1_0 As TextBox
    Friend WithEvents TbTrfc1_2 As TextBox
    Friend WithEvents LblTrfc1 As Label
    Friend WithEvents TbTrc0 As TextBox
    Friend WithEvents TbTrc1 As TextBox
    Friend WithEvents TbTrc2 As TextBox
    Friend WithEvents LblTrc As Label
    Friend WithEvents BtnCopy2 As Button
    Friend WithEvents BtnCopy1 As Button
    Friend WithEvents LblCopy As Label
    Friend WithEvents LblCopyConfig As Label

    'コントロール用インスタンス
    Private OperateSpd As OperateSpd = New OperateSpd
    ''' <summary>
    ''' These helpers are created by field initializers, which run before the constructor body and
    ''' so before InitializeComponent. Each form instance gets its own copies.
    ''' </summary>
    Private Messages As Messages = New Messages
    Private LibConvert As LibConvert = New LibConvert
    Private LibCalc As LibCalc = New LibCalc

    'アラートレベル
    Private Const INFO As Integer = 0
    ''' <summary>
    ''' Alert levels are plain Integers, 0 for INFO and 1 for ERR, rather than an Enum, so any
    ''' Integer is accepted where a level is expected.
    ''' </summary>
    Private Const ERR As Integer = 1

    '------------------------------------------
    '　変数定義
    '------------------------------------------
    'Spdフレーム用
    Private Const INITIAL_HEIGHT As Integer = 440      'Spdの初期の高さ(設定用パネルの高さ 330 + 行間 10 + ダイアログボタン用パネルの高さ + 行間 10 + タイトルバー)
    ''' <summary>
    ''' Integer fields start at 0, so reading this height before it is assigned gives a zero-height
    ''' form rather than an error.
    ''' </summary>
    Private AdvancedHeight As Integer                  'Advancedパネル展開時のSpdの高さ
    Private AdvancedHeightTitle As Integer             'Advancedパネル展開時のTitleパネルのからの距離

    '変更前の値を保持する変数
    Private bfValVdd1 As String
    ''' <summary>
    ''' Only profiles 1 and 2 keep a previous voltage value, matching TbVdd1 and TbVdd2; there
    ''' is no profile-0 voltage box.
    ''' </summary>
    Private bfValVdd2 As String
    ''' <summary>
    ''' These strings start as Nothing. VB's = operator treats Nothing as equal to "", so comparing
    ''' an untouched field with an empty box's Text gives True.
    ''' </summary>
    Private bfValFreq0 As String
    Private bfValFreq1 As String
    Private bfValFreq2 As String
    Private bfValTaa0 As String
    Private bfValTaa1 As String
    Private bfValTaa2 As String
    Private bfValTrcd0 As String
    Private bfValTrcd1 As String
    Private bfValTrcd2 As String
    Private bfValTrp0 As String
    Private bfValTrp1 As String
    Private bfValTrp2 As String
    Private bfValTras0 As String
    Private bfValTras1 As String
    Private bfValTras2 As String
    Private bfValTrc0 As String
    Private bfValTrc1 As String
    Private bfValTrc2 As String
    Private bfValTrfc1_0 As String
    Private bfValTrfc1_1 As String
    Private bfValTrfc1_2 As String
    Private bfValTrfc2_0 As String
    Private bfValTrfc2_1 As String
    Private bfValTrfc2_2 As String
    Private bfValTrfc4_0 As String
    Private bfValTrfc4_1 As String
    Private bfValTrfc4_2 As String
    Private bfValTfaw0 As String
    Private bfValTfaw1 As String
    Private bfValTfaw2 As String
    Private bfValTrrds0 As String
    Private bfValTrrds1 As String
    Private bfValTrrds2 As String
    Private bfValTrrdl0 As String
    Private bfValTrrdl1 As String
    Private bfValTrrdl2 As String
    ''' <summary>
    ''' Tccdl, Twr, Twtrs and Twtrl keep only a 0 variant, matching their single boxes TbTccdl0,
    ''' TbTwr0, TbTwtrs0 and TbTwtrl0.
    ''' </summary>
    Private bfValTccdl0 As String
    Private bfValTwr0 As String
    Private bfValTwtrs0 As String
    Private bfValTwtrl0 As String

    ''' <summary>
    ''' InitializeComponent must run first here; any code added later that touches the controls has
    ''' to come after it, or the control fields are still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
