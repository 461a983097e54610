' Builds localized status texts keyed by numeric code and appends them, time-stamped, to the main
' form's device status box. The constructor first reads the current culture through GetLanguage
' and then fills two Hashtables, one for errors and one for information, with either Japanese or
' English strings under the same keys, so the language is fixed for the life of each instance.
' SetMessage picks the table by message type, looks up the code, fills the %RANGE% placeholder for
' information code 39 and rewrites the box text with the new line at the end. The same number can
' mean different things in the two tables, so the type argument matters as much as the code.
Imports System.Text.RegularExpressions

Public Class Messages
    ''' <summary>
    ''' 0 selects English and 1 Japanese; set only by GetLanguage, and read by the constructor when
    ''' choosing which strings to load.
    ''' </summary>
    Private language As Integer = 0
    ''' <summary>
    ''' Error texts by code; keys are boxed Integers, and a lookup of an absent code yields Nothing
    ''' rather than an exception.
    ''' </summary>
    Private errors As New Hashtable()
    Private informations As New Hashtable()

    ''' <summary>
    ''' Values passed as msgType to SetMessage to choose the error table (ERR) or the information
    ''' table (INFO).
    ''' </summary>
    Public Const ERR = 1
    Public Const INFO = 0

    ''' <summary>
    ''' Each table gets its entries exactly once here; Hashtable.Add throws on a repeated key, so
    ''' any new code must be unique within its table and should be added to both language branches,
    ''' which currently hold identical key sets.
    ''' </summary>
    Public Sub New()
        GetLanguage()
        If language = 1 Then
            errors.Add(99, "ftd2xx.dll Not Found.")
            errors.Add(1, "[FT] Invalid Handle (1)")
            errors.Add(2, "[FT] Error (2) : SPD PROGRAMMER 本体を認識できません。")

            errors.Add(3, "[FT] Error (3)： Device Not Opened")
            errors.Add(4, "[FT] I/O Error (4)")
            errors.Add(5, "[FT] Other Error (5-18)")

            errors.Add(6, "[READ] 読み込み処理が完了しましたが、一部読み込みに失敗している可能性があります。")
            errors.Add(7, "[WRITE] 書き込み処理が完了しましたが、一部書き込みに失敗している可能性があります。")
            errors.Add(19, "Device Not Ready")
            errors.Add(20, "メモリーモジュールまたはEEPROMを認識できません。")
            errors.Add(30, "[SWP] ライトプロテクトできません。")
            errors.Add(31, "[CWP] ライトプロテクトを解除できません。")
            errors.Add(36, "[WRITE] 一部の範囲にライトプロテクトされています。")
            errors.Add(37, "[WRITE] 全範囲にライトプロテクトされているため、書き込みできません。")
            errors.Add(39, "[RPS] ライトプロテクト状態不明です。")
            errors.Add(40, "[VERIFY] 比較完了しました。SPDデータに差異があります。")
            errors.Add(41, "[VERIFY] Invalid SPD length.")
            errors.Add(42, "[VERIFY] Invalid buffer length.")
            errors.Add(999, "This is Debug message.")

        Else
            errors.Add(99, "ftd2xx.dll Not Found.")
            errors.Add(1, "[FT] Invalid Handle (1)")
            errors.Add(2, "[FT] Error (2) : Not detected SPD PROGRAMMER device.")

            errors.Add(3, "[FT] Error (3)： Device Not Opened")
            errors.Add(4, "[FT] I/O Error (4)")
            errors.Add(5, "[FT] Other Error (5-18)")
            errors.Add(6, "[READ] Reading process finished. But the reading may have failed partially.")
            errors.Add(7, "[WRITE] Writing process finished. But the writing may have failed partially.")
            errors.Add(19, "Device Not Ready")
            errors.Add(20, "Not detected memory module or EEPROM.")
            errors.Add(30, "[SWP] Failed to set write protect.")
            errors.Add(31, "[CWP] Failed to clear write protect.")
            errors.Add(36, "[WRITE] Write protection is available in some range.")
            errors.Add(37, "[WRITE] Writting failuer because writing is protected.")
            errors.Add(39, "[RPS] Unknown write protect status.")
            errors.Add(40, "[VERIFY] Verification finished. SPD DATA difference exist.")
            errors.Add(41, "[VERIFY] Invalid SPD length.")
            errors.Add(42, "[VERIFY] Invalid buffer length.")
            errors.Add(999, "This is Debug message.")
        End If

        ' The information table repeats the language test instead of sharing the branch above; its
        ' Japanese and English halves must likewise keep the same keys.
        If language = 1 Then
            informations.Add(0, "SPD PROGRAMMER 本体を認識しました。")
            informations.Add(1, "SPDデータの読み書きができます。")
            informations.Add(2, "[WRITE] 書き込み中...")
            informations.Add(3, "[WRITE] 書き込み完了しました。")
            informations.Add(4, "[READ] 読み込み中...")
            informations.Add(5, "[READ] 読み込み完了しました。")
            informations.Add(19, "Device Ready!")
            informations.Add(30, "[SWP] ライトプロテクトされました。")
            informations.Add(31, "[CWP] ライトプロテクトを解除しました。")
            informations.Add(36, "[RPS] 一部の範囲にライトプロテクトされています。")
            informations.Add(37, "[RPS] 全範囲にライトプロテクトされています。")
            informations.Add(38, "[RPS] ライトプロテクトされていません。")
            ' %RANGE% is a placeholder that SetMessage replaces with its optional string, and only
            ' for this code.
            informations.Add(39, "[SWP] ライトプロテクト範囲を%RANGE%に設定しました。")
            informations.Add(40, "[VERIFY] 比較完了しました。SPDデータに差異はありません。")
            informations.Add(41, "[VERIFY] 比較中...")
            informations.Add(50, "ファイルを読み込みました。")
            informations.Add(60, "ファイルを保存しました。")
            informations.Add(100, "command_set.txtを読み込みました。テストモードで動作します。")
            informations.Add(101, "通常コマンドモードに切り替えました。")
            informations.Add(999, "This is Debug message.")

            ' Codes 1001 and 1003 carry the same texts as 4 and 5 under separate keys.
            informations.Add(1001, "[READ] 読み込み中...")
            informations.Add(1003, "[READ] 読み込み完了しました。")

            informations.Add(2000, "実行するコマンドにチェックを入れてください。")
            informations.Add(2001, "FFFFFFFFを超える値を入力することはできません。")
            informations.Add(2002, "Serial No.がFFFFFFFFを超えるため、これ以上インクリメントできません。")
            informations.Add(2003, "こちらの機能はProfessional Editionでご利用いただけます。")
            informations.Add(2004, "999999999を超える値を入力することはできません。")
            informations.Add(2005, "通常コマンドモードに移行します。再度カスタムコマンドセットを利用する場合は、アプリケーションを一旦終了して、再度起動してください。")
            informations.Add(2006, "Profile2のみ有効にすることはできません。Profile1にチェックを入れてから、Profile2にチェックを入れてください。")
            informations.Add(2007, "Frequency入力可能範囲：100～9999")
            informations.Add(2008, "ドライバがインストールされていない可能性があります。メモリーモジュールとの通信が発生する機能はご利用いただけません。")
            informations.Add(2009, "続行しますか？")
            informations.Add(2010, "SPDデータに差異があります。")
            informations.Add(2011, "比較結果を表示しますか？")
            informations.Add(2012, "ファイルが存在しません。")
            informations.Add(2013, "ファイルが他のプロセスで使用されているため、開くことができません。")
            informations.Add(2014, "ファイル使用中")
            informations.Add(2015, "ファイルが存在しません")
            informations.Add(2016, "書式が不正です")
            informations.Add(2017, "16列 * 32行のデータを使用してください。")
            informations.Add(2018, "16進数文字列以外の文字が含まれます。")
            informations.Add(2019, "データが不正です")
            informations.Add(2020, "データサイズ(Byte):")
            informations.Add(2021, "データサイズが不正です。DDR4用のSPDデータサイズは512byteです。")
            informations.Add(2022, "ファイルが不正です")
            informations.Add(2023, "「.csv」「.bin」以外の拡張子のファイルは開けません。")
            informations.Add(2024, "ｶﾝﾏ区切り")
            informations.Add(2025, "バイナリ")
        Else
            informations.Add(0, "Detected SPD PROGRAMMER device.")
            informations.Add(1, "Ready to read and write SPD data")
            informations.Add(2, "[WRITE] Writing...")
            informations.Add(3, "[WRITE] Writing finished.")
            informations.Add(4, "[READ] Reading...")
            informations.Add(5, "[READ] Reading finished.")
            informations.Add(19, "Device Ready!")
            informations.Add(30, "[SWP] Succeeded to set write protect.")
            informations.Add(31, "[CWP] Succedded to clear write protect.")
            informations.Add(36, "[RPS] Write protection is available in some range.")
            informations.Add(37, "[RPS] Write protection is available in full range.")
            informations.Add(38, "[RPS] Write protection is not available.")
            informations.Add(39, "[SWP] Set write protect range to '%RANGE%'")
            informations.Add(40, "[VERIFY] Verification finished。No difference of SPD DATA found.")
            informations.Add(41, "[VERIFY] Verifing...")
            informations.Add(50, "Loaded from the file.")
            informations.Add(60, "Saved to the file.")
            informations.Add(100, "Loaded command_set.txt. Running on testing mode.")
            informations.Add(101, "Switched to normal mode.")
            informations.Add(999, "This is Debug message.")

            informations.Add(1001, "[READ] Reading...")
            informations.Add(1003, "[READ] Reading finished.")

            informations.Add(2000, "Please select the commands you need.")
            informations.Add(2001, "Value ​​exceed FFFFFFFF is not aveilable.")
            informations.Add(2002, "No more incrementation, because Serial No. exceeds FFFFFFFF.")
            informations.Add(2003, "This functionality is for only Professinal Edition.")
            informations.Add(2004, "Value exceed 999999999 is not aveilable.")
            informations.Add(2005, "Switched to normal command mode. When you need the customized command set, please restart the application.")
            informations.Add(2006, "Cannot enable Profile2 only. Please enable Profile1 first.")
            informations.Add(2007, "Frequency editable range：100～9999")
            informations.Add(2008, "Device driver is not installed. The functionality which connect to memory module is not enabled.")
            informations.Add(2009, "Continue?")
            informations.Add(2010, "Verify result has any difference.")
            informations.Add(2011, "Click 'yes' to open the verify result.")
            informations.Add(2012, "The file does not exist.")
            informations.Add(2013, "The file is unavailable because it is being used by another process.")
            informations.Add(2014, "File in use")
            informations.Add(2015, "File missing")
            informations.Add(2016, "Invalid format")
            informations.Add(2017, "Please use 16 columns * 32 rows format of data.")
            informations.Add(2018, "It contains characters that are not hexadecimal numbers.")
            informations.Add(2019, "Invalid data")
            informations.Add(2020, "Data size(Byte):")
            informations.Add(2021, "Data size is invalid. SPD data size for DDR4 is 512 byte.")
            informations.Add(2022, "Invalid file")
            informations.Add(2023, "Support '.csv' '.bin' extention only.")
            informations.Add(2024, "comma delimit")
            informations.Add(2025, "binary")
        End If
    End Sub

    ''' <summary>
    ''' Returns the text stored for the code, or Nothing when the code has no entry; the Object
    ''' result is converted to String implicitly.
    ''' </summary>
    Public Function GetError(ByVal code_num As Integer) As String
        Return errors.Item(code_num)
    End Function

    ''' <summary>
    ''' Same lookup as GetError against the information table.
    ''' </summary>
    Public Function GetInfo(ByVal code_num As Integer) As String
        Return informations.Item(code_num)
    End Function

    ''' <summary>
    ''' Must run on the thread that owns MainForm, since it reads and writes the form's RichTextBox
    ''' directly. optStr is used only for information code 39.
    ''' </summary>
    Public Sub SetMessage(ByVal codeNum As Integer, ByVal msgType As Integer, Optional ByVal optStr As String = "")
        Dim dt As DateTime = DateTime.Now
        Dim ts As TimeSpan = dt.TimeOfDay
        ' Strips everything from the first dot on, removing the fractional seconds of the time of
        ' day: "09:05:07.1234567" becomes "09:05:07".
        Dim regexp As New Regex("\..*$")
        ' The whole current text is read once so the new line can be appended to it.
        Dim rtb As System.Windows.Forms.RichTextBox = MainForm.RtbDeviceStatus
        Dim existStr As String = rtb.Text
        Dim message As String = ""
        Dim delimit As String
        ' A msgType other than ERR or INFO leaves message empty, so only the time stamp is
        ' written.
        Select Case msgType
            Case INFO
                message = GetInfo(codeNum)
            Case ERR
                message = GetError(codeNum)
        End Select

        ' A line break goes before the new entry only when the box already has text, so the first
        ' entry does not start with an empty line.
        delimit = vbCrLf
        If existStr = "" Then
            delimit = ""
        End If

        ' Only information code 39 carries the placeholder; error code 39 is left as stored.
        If codeNum = 39 And msgType = INFO Then
            message = message.Replace("%RANGE%", optStr)
        End If

        ' Setting Text replaces the box content as a whole, so each call rebuilds it as old text,
        ' delimiter, time stamp, a space and the message.
        rtb.Text = existStr + delimit + regexp.Replace(ts.ToString(), "") + " " + message
        ' Forces an immediate repaint so the line shows even while the calling code keeps the UI
        ' thread busy.
        rtb.Refresh()
        ' Placing the caret after the last character and scrolling to it keeps the newest entry
        ' visible; the box also takes the input focus.
        rtb.SelectionStart = rtb.Text.Length
        rtb.Focus()
        rtb.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' Only the exact culture name "ja-JP" selects Japanese; a neutral "ja" or any other culture
    ''' falls back to English.
    ''' </summary>
    Private Sub GetLanguage()
        Dim cultureInfo As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentCulture
        Dim langName As String = cultureInfo.Name
        If langName = "ja-JP" Then
            language = 1
        Else
            language = 0
        End If
    End Sub


End Class
