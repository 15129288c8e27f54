Option Explicit On

''' <summary>
''' メッセージ表示
''' </summary>
Module modDispMessage

    '----------レジストリ
    Public Sub DispMessage_Registry_NewMake()
        ' Every box here uses APP_TITLE as its caption; the Sub variants only inform, while the
        ' query functions further down return the pressed button.
        MsgBox("設定情報が見つかりません。" & vbCrLf & "設定情報を新規作成します。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    Public Sub DispMessage_Registry_NewMake_Finish()
        MsgBox("設定情報を作成しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    Public Sub DispMessage_Registry_Update()
        MsgBox("設定情報が古いバージョンです。" & vbCrLf & "設定情報を更新します。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    Public Sub DispMessage_Registry_Update_Finish()
        MsgBox("設定情報を更新しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    '----------問い合わせ
    Public Function DispMessage_Query_ApplicationExit() As MsgBoxResult
        ' Returns MsgBoxResult.Yes or MsgBoxResult.No; callers compare the result themselves.
        Return MsgBox("アプリケーションを終了しますか？", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, APP_TITLE)
    End Function

    Public Function DispMessage_Query_LogFileErase() As MsgBoxResult
        ' Destructive confirmations use the exclamation icon, unlike the question icon used when
        ' exiting.
        Return MsgBox("本体のログファイルを全て消去します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, APP_TITLE)
    End Function

    Public Function DispMessage_Query_DataFileDelete() As MsgBoxResult
        Return MsgBox("選択されているファイルを削除します。" & vbCrLf & "よろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, APP_TITLE)
    End Function

    Public Function DispMessage_Query_DataNotSave() As MsgBoxResult
        ' Asked before closing a screen with unsaved data; acting on a No answer is left to the
        ' caller.
        Return MsgBox("データが保存されていません。" & vbCrLf & "画面を閉じてよろしいですか？", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo, APP_TITLE)
    End Function

    '----------完了
    Public Sub DispMessage_Finish_LogFileErase()
        MsgBox("ログファイルを消去しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    Public Sub DispMessage_Finish_SetClock()
        MsgBox("本体時刻をPCの時刻に合わせました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    ''' <summary>
    ''' Mode 0 is off and 1 is on; any other value, including ones outside 0 to 2, is reported as
    ''' the 10-second auto-off mode, whereas FrmDetail leaves its label blank for such values.
    ''' </summary>
    Public Sub DispMessage_Finish_SetLed(ByVal LedMode As Integer)
        Dim Mode As String
        Select Case LedMode
            Case 0
                Mode = "消灯"
            Case 1
                Mode = "点灯"
            Case Else
                Mode = "10秒自動消灯"
        End Select
        MsgBox("ロギング時LEDを「" & Mode & "」に設定しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    ''' <summary>
    ''' FrmLogSetting shows this when the logger answers WLG with response code 0.
    ''' </summary>
    Public Sub DispMessage_Finish_SetLogging()
        MsgBox("ロギング設定を本体に設定しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    Public Sub DispMessage_Finish_LogData_FileSave()
        MsgBox("ログデータをファイルに保存しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    ''' <summary>
    ''' Uses the information icon: stopping a log fetch is reported as a notice, not an error.
    ''' </summary>
    Public Sub DispMessage_Info_LogGetStop()
        MsgBox("ログデータの取得を中止しました。", MsgBoxStyle.Information, APP_TITLE)
    End Sub

    '----------エラー
    Public Sub DispMessage_Error_UsbDeviceNone()
        MsgBox("USBデバイスが接続されていません。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    ''' <summary>
    ''' Shown by FrmLogSetting and by FrmMakerSetup's Exchange once timeouts bring RetryCount to
    ''' RETRY_MAX; the command is then abandoned.
    ''' </summary>
    Public Sub DispMessage_Error_NoResponse()
        MsgBox("本体から応答がありません。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_Info()
        MsgBox("本体情報が正しくありません。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_LogFile()
        MsgBox("ログファイル情報が正しくありません。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_LogFileErase()
        MsgBox("ログファイルを消去できませんでした。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_SetClock()
        MsgBox("本体時刻を設定できませんでした。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    ''' <summary>
    ''' FrmLogSetting shows this when the WLG reply carries response code 4.
    ''' </summary>
    Public Sub DispMessage_Error_SetLogging()
        MsgBox("本体に設定できませんでした。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_GetLog()
        MsgBox("ログデータを取得できませんでした。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_LogData()
        MsgBox("ログデータの処理を中断しました。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_CommTimeout()
        MsgBox("通信がタイムアウトしました。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    ''' <summary>
    ''' FrmLogSetting shows this for any response other than OK or timeout, ending its retry loop at
    ''' once.
    ''' </summary>
    Public Sub DispMessage_Error_CommIo()
        MsgBox("通信エラーが発生しました。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

    Public Sub DispMessage_Error_DataValue()
        MsgBox("入力値が範囲外です。", MsgBoxStyle.Critical, APP_TITLE)
    End Sub

End Module
