''' <summary>
''' Shared Japanese tooltip texts, an enabled and a disabled message for each of two buttons,
''' stating whether SPD data has been read from the module or set for verifying.
''' </summary>
Public Class ToolTipString
    '-------------------------------------------------------------------------------
    '  変数宣言
    '-------------------------------------------------------------------------------
    Public Shared DisabledBtnReadBytBuffer As String = "メモリーモジュールからSPDデータが読み込まれていません。"
    Public Shared EnabledBtnReadBytBuffer As String = "メモリーモジュールからSPDデータが読み込まれています。クリックすると読み込まれた内容を表示します。"
    Public Shared DisabledBtnReadBytSPD As String = "Verify用のSPDデータがセットされていません。ファイルを読み込んだり、編集内容を適用すると、セットされます。"
    Public Shared EnabledBtnReadBytSPD As String = "Verify用のSPDデータがセットされています。新たにファイルを読み込んだり、編集内容を適用すると、更新されます。"

End Class
