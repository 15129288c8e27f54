' Drives a USB-attached logger from the main window: reads device and log-file information, lists
' stored log files, downloads and parses one selected file, erases logs, sets the clock and writes
' the LED mode. Each device action disables the buttons, confirms the device with
' Comm_DeviceCheck, and sends a command in a Do loop that retries timeouts up to RETRY_MAX and
' stops on other errors. It then closes USB and re-enables the buttons. The info read fills the
' shared DeviceInfo and its 1-based LogFileInfo array; a grid click selects an entry and enables
' download, which fills MeasureData while Application.DoEvents keeps progress and the stop control
' live.
Imports System.IO
Imports System.Reflection
''' <summary>
''' LogFileSelect holds the 1-based LogFileInfo index of the grid row last clicked, and
''' Get_LogData_Start sends it to the device as the file number.
''' </summary>
Public Class FrmMain
    '連続取得用変数
    Private LogFileSelect As Integer            '連続取得時のログファイル番号
    ''' <summary>
    ''' True only while Get_LogData_Start runs; BtnGetLogData_Click reads it to decide whether a
    ''' press means start or stop.
    ''' </summary>
    Private LogDataGetFlag As Boolean           '連続取得フラグ
    ''' <summary>
    ''' Filled by Comm_RLG with the whole reply for one log file, then split apart by SetLogData.
    ''' </summary>
    Private LogReceiveData As String            '連続取得受信データ格納用
    ''' <summary>
    ''' Mirrors the checked LED option's Tag; it is only written to SetData and the registry when
    ''' BtnLedSet is pressed.
    ''' </summary>
    Private LedMode As Integer                  'LED設定

    ''' <summary>
    ''' Load_Registry must run first because Shown reads SetData.LedMode, and the maker menu depends
    ''' on SystemPassword matching a fixed string.
    ''' </summary>
    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームのタイトルを設定
        Me.Text = My.Application.Info.ProductName
        'レジストリからのデータ取得
        Load_Registry()
        'デバイス情報変数（Version,メモリ内ログファイル数）初期化
        DeviceInfo.Version = ""
        ' Starting from an empty Version and zero files keeps Disp_DeviceInfo and Disp_LogFileList
        ' from showing anything before a successful read.
        DeviceInfo.LogFileCount = 0
        '「C:\VS_DSP\Data」フォルダーがない場合に作成
        If Directory.Exists(DATA_SAVE_FOLDER) = False Then
            MkDir(DATA_SAVE_FOLDER)
        End If
        'パスワードが間違っている場合にメーカーメニューを非表示にする
        If SystemPassword = "MAKER_PASSWORD" Then
            BtnMakerSetup.Visible = True
            LblMakerSetupTitle.Visible = True
        Else
            BtnMakerSetup.Visible = False
            LblMakerSetupTitle.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The option is checked in Shown, after Load has read the registry. Checking it raises
    ''' OptLed_CheckedChanged, so the LedMode field matches the stored value before any click.
    ''' Values other than 0, 1 or 2 leave every option unchecked.
    ''' </summary>
    Private Sub FrmMain_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'レジストリから読み込んだLED設定値からLEDオプションのチェック
        Select Case SetData.LedMode
            Case 0
                OptLedOFF.Checked = True
            Case 1
                OptLedON.Checked = True
            Case 2
                OptLedAutoOFF.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' Closing is cancelled only when the user answers No, so BtnExit and the window's close box
    ''' both pass through this query.
    ''' </summary>
    Private Sub FrmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '終了時の問い合わせ応答がNoの場合終了をキャンセル
        If DispMessage_Query_ApplicationExit() = MsgBoxResult.No Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Each child form is used through its default instance and disposed after ShowDialog, so the
    ''' next click gets a new instance with fresh state.
    ''' </summary>
    Private Sub BtnUSB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUSB.Click
        'USB接続状況表示画面をモーダルで開き、終了時に破棄
        FrmUsbConnect.ShowDialog()
        FrmUsbConnect.Dispose()
    End Sub

    Private Sub BtnVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVersion.Click
        'バージョン画面をモーダルで開き、終了時に破棄
        FrmAbout.ShowDialog()
        FrmAbout.Dispose()
    End Sub

    Private Sub BtnFilemanage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileManage.Click
        'ファイル管理画面をモーダルで開き、終了時に破棄
        FrmFilemanage.ShowDialog()
        FrmFilemanage.Dispose()
    End Sub

    Private Sub BtnLogSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogSetting.Click
        'ロギング設定画面をモーダルで開き、終了時に破棄
        FrmLogSetting.ShowDialog()
        FrmLogSetting.Dispose()
    End Sub

    Private Sub BtnMakerSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMakerSetup.Click
        'メーカーメニュー画面をモーダルで開き、終了時に破棄
        FrmMakerSetup.ShowDialog()
        FrmMakerSetup.Dispose()
    End Sub

    ''' <summary>
    ''' Saves the chosen mode before talking to the device, so the registry keeps the new value even
    ''' when the device check or the send fails.
    ''' </summary>
    Private Sub BtnLedSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLedSet.Click
        Dim response As EnumCOMM_RESPONSE
        Dim rcd As String

        'ボタン無効化
        Button_Disable()

        'レジストリに設定を保存
        SetData.LedMode = LedMode
        Reg_Save_Setup()

        '本体機種確認
        If Comm_DeviceCheck() = EnumCOMM_RESPONSE.COMM_RES_OK Then
            '本体LED設定コマンド送信
            Do
                ' Lets the window repaint between attempts; the loop ends on an OK reply, on
                ' RETRY_MAX timeouts or on any other response.
                Application.DoEvents()
                rcd = ""
                response = Comm_WLL(SetData.LedMode, rcd)
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        Dim tmp() As String
                        ' The status digit is the second character of the first field, for example
                        ' a first field whose second character is 0 gives case 0; other digits are
                        ' ignored and the loop still ends because the response was OK.
                        tmp = rcd.Split(","c)

                        Select Case CInt(tmp(0).Substring(1, 1))
                            Case 0
                                'レスポンス=0、正常処理
                                DispMessage_Finish_SetLed(SetData.LedMode)
                            Case 4
                                'レスポンス=4,エラー
                                DispMessage_Error_SetLogging()
                            Case Else
                        End Select
                    Case Else
                        '通信エラーの場合、中止
                        DispMessage_Error_CommIo()
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK
        End If

        'USB切断
        Usb_DeviceClose()

        'ボタン有効化
        Button_Enable()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        'フォームを閉じる（アプリの終了）
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fires once per start: it raises the shared CommTimeoutFlag and stops itself, so each timed
    ''' wait must restart the timer.
    ''' </summary>
    Private Sub TmrCommTimeout_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrCommTimeout.Tick
        CommTimeoutFlag = True
        TmrCommTimeout.Stop()
    End Sub

    ''' <summary>
    ''' Reads the device in three steps: RID for settings and file count, RCL for the clock, then
    ''' one RLF per log file. It then fills the grid, leaving download disabled until a row is
    ''' clicked.
    ''' </summary>
    Private Sub BtnGetInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetInfo.Click
        Dim response As EnumCOMM_RESPONSE
        Dim rcd As String
        Dim tmp() As String
        Dim tc As Integer

        'ボタン無効化
        Button_Disable()

        '詳細情報クリア
        Disp_DeviceInfo_Clear()

        ' Download stays off after Button_Enable too; only DgvLogFile_CellClick turns it back on
        ' once a file is chosen.
        BtnGetLogData.Enabled = False
        BtnLogErase.Enabled = False

        '本体接続確認
        If Comm_DeviceCheck() = EnumCOMM_RESPONSE.COMM_RES_OK Then
            'バージョン、ログファイル情報コマンド送信
            Do
                Application.DoEvents()
                rcd = ""
                response = Comm_RID(rcd)
                '返信チェック
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        '返信データチェック
                        tmp = rcd.Split(","c)

                        ' A valid RID reply has exactly 12 fields, indexes 0 to 11: the status
                        ' field, ten settings and a model code checked next.
                        If UBound(tmp) <> 11 Then
                            '返信データ数がレスポンスコード+11データでない場合
                            DispMessage_Error_Info()
                            Exit Do
                        End If
                        'バージョンチェック
                        If Trim(tmp(11).Substring(0, DEVICE_CHECK_CODE.Length)) <> DEVICE_CHECK_CODE Then
                            DispMessage_Error_Info()
                            Exit Do
                        End If
                        tc = CInt(tmp(0).Substring(1, 1))
                        With DeviceInfo
                            ' Fields 1 to 10 map in order to version, file count, interval, timer
                            ' flag, date flag, start time, end method, end time, blink time and
                            ' LED mode. Times use the two-digit year form, e.g. 240315093000 is
                            ' 2024-03-15 09:30:00.
                            .Version = "V" & tmp(1)                         'バージョン設定
                            .LogFileCount = CInt(tmp(2))                    'ログファイル数設定
                            .LogInterval = CInt(tmp(3))                     'ログ間隔設定
                            .LoggingTimerFlag = CInt(tmp(4)) <> 0           'ログタイマー設定
                            .Logging_DateEnable = CBool(tmp(5))             '日付設定再生フラグ設定
                            .LoggingStartTime = DateTime.ParseExact(tmp(6), "yyMMddHHmmss", Nothing)  '記録開始時間設定
                            .LoggingEndSelect = CInt(tmp(7))                '記録終了方法設定
                            .LoggingEndTime = DateTime.ParseExact(tmp(8), "yyMMddHHmmss", Nothing) '記録終了設定時間設定
                            .LoggingTime = CInt(tmp(9))                     'ログ点滅時間設定
                            .LogLedMode = CInt(tmp(10))                     'ログ時LED設定
                        End With
                    Case Else
                        '通信エラーの場合、中止
                        DispMessage_Error_CommIo()
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK

            ' Reads the device clock; field 1 starts with a four-digit-year stamp such as
            ' 20240315093000, which is reformatted with CLOCK_DATETIME_FORMAT for display.
            Do
                Application.DoEvents()
                rcd = ""
                response = Comm_RCL(rcd)
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        tmp = rcd.Split(","c)
                        tc = CInt(tmp(0).Substring(1, 1))    '時刻取得
                        DeviceInfo.Clock = DateTime.ParseExact(tmp(1).Substring(0, 14), "yyyyMMddHHmmss", Nothing).ToString(CLOCK_DATETIME_FORMAT)
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case Else
                        '通信エラーの場合、中止
                        DispMessage_Error_CommIo()
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK

            '詳細情報表示
            Disp_DeviceInfo()

            'ログファイルが1以上ある場合
            If DeviceInfo.LogFileCount > 0 Then
                'ログファイルデータ格納用配列
                ReDim DeviceInfo.LogFileInfo(DeviceInfo.LogFileCount)
                'プログレスバーと進捗カウント初期化
                LogDataGetCount = 0
                LblMessage.Text = "ログファイルを取得中・・・"
                PrgDataGetCount.Maximum = DeviceInfo.LogFileCount
                PrgDataGetCount.Value = 0
                PnlProgress.Visible = True
                ' TmrTick calls Disp_Progress, which copies LogDataGetCount onto the bar and label
                ' while the loop below works.
                TmrTick.Start()
                PnlProgress.BringToFront()
                'ログファイル詳細情報取得コマンドを繰り返し実行
                Dim Index As Integer
                For Index = 1 To DeviceInfo.LogFileCount
                    ' The retry counter is reset per file, so each file gets its own RETRY_MAX
                    ' timeouts before it is left unfilled and the loop moves on.
                    RetryCount = 0S
                    Do
                        rcd = ""
                        ' Index doubles as the device's file number and the LogFileInfo slot, so
                        ' entry N always holds file N.
                        response = Comm_RLF(Index, rcd)
                        Select Case response
                            Case EnumCOMM_RESPONSE.COMM_RES_OK
                                'データ取得＋データ処理
                                Try
                                    tmp = rcd.Split(","c)
                                    With DeviceInfo.LogFileInfo(Index)
                                        .LogFileData.StartDateTime = DateTime.ParseExact(tmp(2), "yyMMddHHmmss", Nothing) 'ログファイル記録開始時間記録
                                        ' Drops minutes and seconds from the start time, e.g.
                                        ' 13:47:20 becomes 13:00:00, giving an hour-aligned start
                                        ' for the graph.
                                        .LogFileData.GraphStartDateTime = New DateTime(.LogFileData.StartDateTime.Year, _
                                                                                       .LogFileData.StartDateTime.Month, _
                                                                                       .LogFileData.StartDateTime.Day, .LogFileData.StartDateTime.Hour, 0, 0)       'グラフ出力開始時刻記録
                                        .LogFileData.EndDateTime = DateTime.ParseExact(tmp(3), "yyMMddHHmmss", Nothing)
                                        .LogFileData.LogInterval = CInt(tmp(4))                         'ログ間隔記録
                                        .LogFileData.LogDataCount = CLng(tmp(5))                        'デフォルトログファイル数記録
                                        .LogFileData.LoggingTimerFlag = CInt(tmp(6)) <> 0               'ロギングタイマーフラグ取得
                                        .LogFileData.Logging_DateEnable = CBool(tmp(7))                 '日付再生設定フラグ取得
                                        .LogFileData.LoggingStartDateTime = DateTime.ParseExact(tmp(8), "yyMMddHHmmss", Nothing) '記録開始設定時間取得
                                        .LogFileData.LoggingEndSelect = CInt(tmp(9))                    '記録終了設定方法取得
                                        .LogFileData.LoggingEndDateTime = DateTime.ParseExact(tmp(10), "yyMMddHHmmss", Nothing) '記録終了設定時間取得
                                        .LogFileData.LoggingTime = CInt(tmp(11))                        'ログ点滅時間取得
                                        .LogFileData.LogLedMode = CInt(tmp(12))                         'ログ時LED取得
                                        ' Counts files read so far for the progress display; a
                                        ' file that times out does not advance it.
                                        LogDataGetCount = Index                                         'ログファイルデータ取得数を進める
                                    End With
                                Catch ex As Exception
                                    'データ処理でエラーが出た場合応答を無視する
                                    TmrTick.Stop()
                                    PnlProgress.Visible = False
                                    'エラーログファイル出力
                                    ErrorLogFile_Save(rcd)
                                    DispMessage_Error_LogFile()
                                    GoTo EndErrorHandle
                                End Try
                            Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                                'タイムアウトの場合リトライ
                                RetryCount += 1S
                                If RetryCount >= RETRY_MAX Then
                                    Exit Do
                                End If
                            Case Else
                                ' Any other failure leaves this entry unfilled at once, as
                                ' three timeouts do.
                                Exit Do
                        End Select
                    Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK
                Next Index
                TmrTick.Stop()
                PnlProgress.Visible = False
            End If
            BtnDetail.Enabled = True
            BtnLogErase.Enabled = True
            Disp_LogFileList()
        End If

' Every path, including the early exit after a parse error, ends here so USB is closed and the
' buttons return.
EndErrorHandle:
        'USB切断
        Usb_DeviceClose()

        'ボタン有効化
        Button_Enable()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, sends ELF to erase all log files, then re-reads the device through
    ''' BtnGetInfo_Click so the grid shows the new state.
    ''' </summary>
    Private Sub BtnLogErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogErase.Click
        Dim response As EnumCOMM_RESPONSE
        Dim rcd As String

        'ログファイル消去問い合わせ
        If DispMessage_Query_LogFileErase() = MsgBoxResult.No Then Exit Sub

        'ログ消去中パネル表示
        PnlMessage.Visible = True
        ' The panel stays on screen through the erase and the nested info read, and is hidden only
        ' at the end.
        PnlMessage.BringToFront()

        'ボタン無効化
        Button_Disable()

        '詳細情報クリア
        Disp_DeviceInfo_Clear()

        BtnLogErase.Enabled = False

        '本体接続確認
        If Comm_DeviceCheck() = EnumCOMM_RESPONSE.COMM_RES_OK Then
            'ログファイル一括消去コマンド送信
            Do
                Application.DoEvents()
                rcd = ""
                response = Comm_ELF(rcd)
                '返信チェック
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        '返信データチェック
                        Dim tmp() As String
                        tmp = rcd.Split(","c)

                        Select Case CInt(tmp(0).Substring(1, 1))
                            Case 0
                                'レスポンス=0 正常処理
                                DispMessage_Finish_LogFileErase()
                            Case 4
                                'レスポンス=4 エラー
                                DispMessage_Error_LogFileErase()
                            Case Else
                        End Select
                    Case Else
                        '通信エラーの場合、中止
                        DispMessage_Error_CommIo()
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK

            'USB切断
            Usb_DeviceClose()

            '詳細状況再取得
            BtnGetInfo_Click(sender, e)
        End If

        'ログメッセージパネル非表示
        PnlMessage.Visible = False

        'USB切断
        Usb_DeviceClose()

        'ボタン有効化
        Button_Enable()
    End Sub

    ''' <summary>
    ''' Writes the PC clock with WCL, reads it back with RCL, and shows the device info with the
    ''' read-back time.
    ''' </summary>
    Private Sub BtnSetClock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSetClock.Click
        Dim response As EnumCOMM_RESPONSE
        Dim rcd As String
        Dim tmp() As String

        'ボタン無効化
        Button_Disable()
        '本体機種確認
        If Comm_DeviceCheck() = EnumCOMM_RESPONSE.COMM_RES_OK Then
            'PC時刻書き込みコマンド送信
            Do
                Application.DoEvents()
                rcd = ""
                response = Comm_WCL(rcd)

                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        '返信データチェック
                        tmp = rcd.Split(","c)
                        Select Case CInt(tmp(0).Substring(1, 1))
                            Case 0
                                'レスポンス=0 正常処理
                                DispMessage_Finish_SetClock()
                            Case 4
                                'レスポンス=4 エラー
                                DispMessage_Error_SetClock()
                            Case Else
                        End Select
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case Else
                        '通信エラーの場合、中止
                        DispMessage_Error_CommIo()
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK

            Do
                Application.DoEvents()
                rcd = ""
                response = Comm_RCL(rcd)
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        tmp = rcd.Split(","c)
                        Dim tc As Integer = CInt(tmp(0).Substring(1, 1))    '時刻取得
                        ' Only a status of 0 updates the clock; other status digits leave the
                        ' previous value in DeviceInfo.Clock.
                        If tc = 0 Then
                            DeviceInfo.Clock = DateTime.ParseExact(tmp(1).Substring(0, 14), "yyyyMMddHHmmss", Nothing).ToString(CLOCK_DATETIME_FORMAT)
                        End If
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case Else
                        '通信エラーの場合、中止
                        DispMessage_Error_CommIo()
                        Exit Do
                End Select
            Loop While response <> EnumCOMM_RESPONSE.COMM_RES_OK
            '詳細情報表示
            Disp_DeviceInfo()
            '取得データ数が1以上の場合ログ消去可能にする
            If DeviceInfo.LogFileCount > 0 Then
                BtnLogErase.Enabled = True
            End If
        End If

        'メッセージパネル非表示
        PnlMessage.Visible = False
        'USB切断
        Usb_DeviceClose()

        'ボタン有効化
        Button_Enable()
    End Sub

    ''' <summary>
    ''' One button both starts and stops a download. During Get_LogData_Start the DoEvents calls let
    ''' a second press run this handler again with LogDataGetFlag set, which takes the stop branch.
    ''' </summary>
    Private Sub BtnGetLogData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetLogData.Click
        'ボタン無効化
        Button_Disable()
        ' Re-enabled at once so the user can press it again to stop the running transfer.
        BtnGetLogData.Enabled = True
        If LogDataGetFlag = True Then
            'フラグが立っている=データ取得中場合
            Get_LogData_UserStop()
            BtnGetLogData.Text = LABEL_GET_LOGDATA_START
        Else

            'ログ取得開始処理
            BtnGetLogData.Text = LABEL_GET_LOGDATA_STOP
            Dim response As EnumCOMM_RESPONSE = Get_LogData_Start()    'ログデータ取得
            ' Restores the start label after the transfer; BtnGetLogData_TextChanged swaps the
            ' image to match.
            BtnGetLogData.Text = LABEL_GET_LOGDATA_START
            Select Case response
                Case EnumCOMM_RESPONSE.COMM_RES_OK
                    '正常に取得終了した場合フォーム表示
                    FrmLogData.ShowDialog()
                    FrmLogData.Dispose()
                Case EnumCOMM_RESPONSE.COMM_RES_ERROR_DATA
                    'データ処理中に中断した場合
                    LogDataGetCount -= 1
                    If LogDataGetCount > 0 Then
                        FrmLogData.ShowDialog()
                        FrmLogData.Dispose()
                    End If
            End Select

        End If
        'ボタン有効化
        Button_Enable()
    End Sub

    ''' <summary>
    ''' Disables every control that can start device traffic or open another window, so no second
    ''' command can start while DoEvents runs.
    ''' </summary>
    Private Sub Button_Disable()
        '各コマンドボタン無効化
        BtnGetInfo.Enabled = False
        BtnDetail.Enabled = False
        BtnLogErase.Enabled = False
        BtnSetClock.Enabled = False
        BtnGetLogData.Enabled = False

        '非コマンドボタン無効化
        BtnExit.Enabled = False
        BtnMakerSetup.Enabled = False
        BtnUSB.Enabled = False
        BtnVersion.Enabled = False
        BtnFileManage.Enabled = False
        BtnLogSetting.Enabled = False
        GrpLed.Enabled = False
    End Sub

    ''' <summary>
    ''' BtnGetLogData is left out on purpose: it needs a selected file, which only
    ''' DgvLogFile_CellClick supplies.
    ''' </summary>
    Private Sub Button_Enable()
        '各コマンドボタン有効化
        BtnGetInfo.Enabled = True
        BtnDetail.Enabled = True
        BtnLogErase.Enabled = True
        BtnSetClock.Enabled = True

        '非コマンドボタン有効化
        BtnExit.Enabled = True
        BtnMakerSetup.Enabled = True
        BtnUSB.Enabled = True
        BtnVersion.Enabled = True
        BtnFileManage.Enabled = True
        BtnLogSetting.Enabled = True
        GrpLed.Enabled = True
    End Sub

    ''' <summary>
    ''' Appends one line per failure, a timestamp in CLOCK_DATETIME_FORMAT then the raw reply, in
    ''' Shift-JIS. The file is created on first use and closed after each write.
    ''' </summary>
    Private Sub ErrorLogFile_Save(ByVal rdt As String)
        'エラーログ保存
        Dim swErrorLogFile As StreamWriter
        swErrorLogFile = My.Computer.FileSystem.OpenTextFileWriter(ERROR_LOG_FILE, True, System.Text.Encoding.GetEncoding("Shift-JIS"))
        swErrorLogFile.WriteLine(Now.ToString(CLOCK_DATETIME_FORMAT) & "," & rdt)
        swErrorLogFile.Flush()
        swErrorLogFile.Close()
    End Sub

    Private Sub DgvLogFile_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DgvLogFile.CellClick
        'ログファイルリストの行が選択された場合、選択されたログファイルのデータを操作用データに格納
        If DgvLogFile.CurrentCell Is Nothing Then Exit Sub
        ' Grid rows are 0-based while LogFileInfo is filled from 1, so row 0 selects entry 1.
        LogFileSelect = DgvLogFile.CurrentCell.RowIndex + 1
        With DeviceInfo.LogFileInfo(LogFileSelect)
            LogFileInfo = DeviceInfo.LogFileInfo(LogFileSelect)
            '計測データ.再生数分の配列取得
            ReDim MeasureData(CInt(LogFileInfo.LogFileData.LogDataCount - 1))
            'データ取得ボタンを有効
            BtnGetLogData.Enabled = True
        End With
    End Sub

    ''' <summary>
    ''' Resets both the stored device values and their labels, so a failed later read cannot leave
    ''' old values on screen.
    ''' </summary>
    Private Sub Disp_DeviceInfo_Clear()
        With DeviceInfo
            .Version = ""                       'デバイスバージョンクリア
            .LogFileCount = 0                   'ログファイル数クリア
            .LogInterval = 0                    'データ時間間隔クリア
            .LoggingStartTime = Nothing         '記録開始日時クリア
            .LoggingEndTime = Nothing           '記録終了日時クリア
            .Clock = ""
            LblVersion.Text = ""                'デバイスバージョン表示クリア
            LblLogFileCount.Text = ""           'ログファイル数表示クリア
            LblLogInterval.Text = ""            'データ時間間隔表示クリア
            LblClock.Text = ""
            LblLogMode.Text = ""
            DgvLogFile.Rows.Clear()             'ログファイルリスト表示クリア
        End With
    End Sub

    Private Sub Disp_DeviceInfo()
        '情報表示
        With DeviceInfo
            'バージョン表示
            LblVersion.Text = .Version
            '情報取得時の処理（各コントロールの表示・非表示・使用不能化）
            If .Version <> "" Then
                'データ時間間隔表示
                LblLogInterval.Text = .LogInterval.ToString
                '記録モード表示
                If Not .LoggingTimerFlag Then
                    'マニュアルの時
                    LblLogMode.Text = "手動ロギング"
                Else
                    'タイマー自動の時
                    LblLogMode.Text = "タイマー自動ロギング"
                End If
                'ログファイル数表示
                LblLogFileCount.Text = .LogFileCount.ToString
                '時刻表示
                LblClock.Text = .Clock
            End If
        End With
    End Sub

    ''' <summary>
    ''' Adds one grid row per entry from 1 to the array's upper bound, numbered as the device
    ''' numbers the files.
    ''' </summary>
    Private Sub Disp_LogFileList()
        If DeviceInfo.LogFileCount <= 0 Then Exit Sub
        Dim Index As Integer
        With DeviceInfo
            For Index = 1 To UBound(.LogFileInfo)
                With .LogFileInfo(Index)
                    DgvLogFile.Rows.Add( _
                        Index, _
                        .LogFileData.StartDateTime.ToString(LOGDATA_DATETIME_FORMAT), _
                        .LogFileData.EndDateTime.ToString(LOGDATA_DATETIME_FORMAT), _
                        .LogFileData.LogDataCount)
                End With
            Next Index
            ' Leaving no current cell makes the user click a row, which runs DgvLogFile_CellClick
            ' and sets up the selection, before download can start.
            DgvLogFile.CurrentCell = Nothing
        End With
    End Sub

    ''' <summary>
    ''' Sends RLG for the selected file, shows progress, then parses the reply into MeasureData. It
    ''' returns the comm result or the status digit 4 after a device error, or COMM_RES_ERROR_DATA
    ''' when the user stops parsing.
    ''' </summary>
    Private Function Get_LogData_Start() As EnumCOMM_RESPONSE
        Dim response As EnumCOMM_RESPONSE
        Dim tc As Integer

        '連続取得用フラグを立て、通信タイムアウト時のエラーハンドルを可能にする

        LogDataGetFlag = True
        'USB接続確認
        If Comm_DeviceCheck() <> EnumCOMM_RESPONSE.COMM_RES_OK Then
            response = EnumCOMM_RESPONSE.COMM_RES_ERROR_NOTACCEPT
        Else
            With PnlProgress
                'プログレスバーと進捗カウント初期化
                LogDataGetCount = 0
                LblMessage.Text = "ログデータを取得中・・・"
                ' The bar's range is the file's record count, e.g. 300 records gives a range of 0
                ' to 300.
                PrgDataGetCount.Maximum = CInt(DeviceInfo.LogFileInfo(LogFileSelect).LogFileData.LogDataCount)
                PrgDataGetCount.Value = 0
                '進捗表示開始
                .Visible = True
                TmrTick.Start()
                .BringToFront()
                response = Comm_RLG(LogFileSelect, LogReceiveData)
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_OK 'res=0、正常なデータ取得
                        ' Status 0 fills the bar, 4 aborts with an error message, and any other
                        ' digit goes straight on to parsing.
                        tc = CInt(LogReceiveData.Split(","c)(0).Substring(1, 1))
                        Select Case tc
                            Case 0
                                'データ取得成功の場合、進捗バーを最大にする
                                PrgDataGetCount.Value = CInt(DeviceInfo.LogFileInfo(LogFileSelect).LogFileData.LogDataCount)
                            Case 4
                                TmrTick.Stop()
                                .Visible = False
                                '取得エラーメッセージ表示
                                DispMessage_Error_GetLog()
                                'ボタンの表示を戻す
                                BtnGetLogData.Text = LABEL_GET_LOGDATA_START
                                ' The device status digit itself becomes the returned value,
                                ' converted to EnumCOMM_RESPONSE.
                                response = CType(tc, EnumCOMM_RESPONSE)
                                GoTo EndProcess
                            Case Else
                                'レスポンス=0,4以外の場合、直接データ処理に進む
                        End Select
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT '通信タイムアウトの場合、エラーメッセージ表示→ボタン表示をもとに戻す
                        DispMessage_Error_CommTimeout()
                        Get_LogData_ErrorStop()
                        'ボタンの表示を戻す
                        BtnGetLogData.Text = LABEL_GET_LOGDATA_START
                        GoTo EndProcess
                    Case EnumCOMM_RESPONSE.COMM_RES_ERROR_NOTACCEPT 'エラーメッセージ表示→取得停止
                        DispMessage_Error_CommIo()
                        Get_LogData_ErrorStop()
                        'ボタンの表示を戻す
                        BtnGetLogData.Text = LABEL_GET_LOGDATA_START
                        GoTo EndProcess
                    Case Else
                        Get_LogData_ErrorStop()
                        'ボタンの表示を戻す
                        BtnGetLogData.Text = LABEL_GET_LOGDATA_START
                        GoTo EndProcess
                End Select
                'データ処理中メッセージに変更
                LblMessage.Text = "データ処理中・・・"
                ' Repaints the label and pumps messages so the new text appears before the long
                ' parse loop starts.
                LblMessage.Update()
                Application.DoEvents()
                '進捗バーの値を再設定
                PrgDataGetCount.Maximum = CInt(LogFileInfo.LogFileData.LogDataCount)
                ' SetLogData returns 0 or -1, which is converted to EnumCOMM_RESPONSE and compared
                ' with COMM_RES_CANCEL below.
                response = CType(SetLogData(LogReceiveData), EnumCOMM_RESPONSE)
                '進捗表示停止
                TmrTick.Stop()
                .Visible = False
                If response = EnumCOMM_RESPONSE.COMM_RES_CANCEL Then
                    'データ処理中にユーザーにより中断された場合
                    DispMessage_Error_LogData()
                    response = EnumCOMM_RESPONSE.COMM_RES_ERROR_DATA
                End If
            End With
        End If
' All early exits jump here so USB is closed and LogDataGetFlag is always cleared before
' returning.
EndProcess:
        Usb_DeviceClose()
        '連続取得用フラグを解除してコマンド通信タイムアウト時のエラーハンドルを回避
        LogDataGetFlag = False
        '処理終了
        Return response
    End Function

    ''' <summary>
    ''' Runs from the stop press. It updates the label at once with Refresh, stops the transfer, and
    ''' then tells the user.
    ''' </summary>
    Private Sub Get_LogData_UserStop()
        LblMessage.Text = "取り込みを中止しています・・・"
        LblMessage.Refresh()
        Get_LogData_ErrorStop()
        DispMessage_Info_LogGetStop()
    End Sub

    Private Sub Get_LogData_ErrorStop()
        '強制停止コマンド送信
        Usb.Send(Chr(NAK))
        CommCancelFlag = True
        LogDataGetFlag = False
        Dim rcd As String
        Dim tcNage As Integer
        ' Drains replies until Receive returns zero or less, so leftover data does not mix into
        ' the next command.
        Do
            rcd = ""
            tcNage = Usb.Receive(rcd)
        Loop While tcNage > 0
        PnlProgress.Visible = False
        Usb.DeviceClose()
    End Sub

    ''' <summary>
    ''' Parses the RLG reply. Field 0 is the status and records follow in groups of five: time,
    ''' speed, temperature, humidity and power flag. The last field loses its final four characters.
    ''' </summary>
    Private Function SetLogData(ByVal dt As String) As Integer
        '取得データを要素ごとに分割するためにStrings形に変換　crc,拡張子を取り除く
        Dim tmp() As String = dt.Split(","c)
        Dim MaxCnt As Integer = UBound(tmp)
        tmp(MaxCnt) = tmp(MaxCnt).Substring(0, Len(tmp(MaxCnt)) - 4)
        '１レコードのデータ数
        Dim DataCntPerRecord As Integer = 5
        Dim i As Integer

        Try
            LogDataGetCount = 0
            ' MaxCnt / 5 is floating division and the limit becomes an Integer by rounding. With 3
            ' records the array holds 16 fields, MaxCnt is 15 and i runs from 0 to 2, reading
            ' fields i*5+1 to i*5+5.
            For i = 0 To MaxCnt / DataCntPerRecord - 1
                Application.DoEvents()
                LogDataGetCount += 1                         '取得数を１つ加算
                ' 取得中止ボタンで中断された場合、この記録は処理しない
                If CommCancelFlag = True Then Return -1
                With MeasureData(i)
                    .MeasureDateTime = DateTime.ParseExact(tmp(i * DataCntPerRecord + 1), "yyMMddHHmmss", Nothing)
                    ' Raw values are scaled integers: speed in hundredths and temperature and
                    ' humidity in tenths, e.g. 2534 becomes 25.34 km/h and 215 becomes 21.5 ℃.
                    .Velo = CSng(tmp(i * DataCntPerRecord + 2)) / 100                     '速度[km/h]
                    .Temp = CSng(tmp(i * DataCntPerRecord + 3)) / 10                      '温度[℃]
                    .Humi = CSng(tmp(i * DataCntPerRecord + 4)) / 10                      '湿度[%]
                    .PowerFail = CInt(tmp(i * DataCntPerRecord + 5).Substring(0, 1))      '電源異常
                    PrgDataGetCount.Value = LogDataGetCount
                End With
            Next

            Application.DoEvents()
            Return 0
        Catch ex As Exception
            ' Any parse or index failure returns the same -1 as a user stop, so the caller cannot
            ' tell them apart.
            Return -1   'データ処理でエラーの場合取得停止
        End Try
    End Function

    ''' <summary>
    ''' LblLogFileNo, LblStartDateTime, LblEndDateTime and LblLogDataCount each build a name with
    ''' the index appended and look it up by reflection; a missing name gives Nothing.
    ''' </summary>
    Private Function LblLogFileNo(ByVal Index As Short) As Label
        Dim Name As String
        Name = "LblLogFileNo_" & Index.ToString
        Return CType(FindControlByFieldNames(Name), Label)
    End Function

    Private Function LblStartDateTime(ByVal Index As Short) As Label
        Dim Name As String
        Name = "LblStartDateTime_" & Index.ToString
        Return CType(FindControlByFieldNames(Name), Label)
    End Function

    Private Function LblEndDateTime(ByVal Index As Short) As Label
        Dim Name As String
        Name = "LblEndDateTime_" & Index.ToString
        Return CType(FindControlByFieldNames(Name), Label)
    End Function

    Private Function LblLogDataCount(ByVal Index As Short) As Label
        Dim Name As String
        Name = "LblLogDataCount_" & Index.ToString
        Return CType(FindControlByFieldNames(Name), Label)
    End Function

    ''' <summary>
    ''' Searches only members declared on this form's own type, public or not. Properties are tried
    ''' before fields because VB exposes WithEvents controls as properties. It returns Nothing when
    ''' neither matches.
    ''' </summary>
    Public Function FindControlByFieldNames(ByVal name As String) As Object
        Const Flags As BindingFlags = BindingFlags.DeclaredOnly Or _
     BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim ty As Type = Me.GetType()

        Dim pi As PropertyInfo = ty.GetProperty(name, Flags)
        If pi IsNot Nothing Then
            Return pi.GetValue(Me, Nothing)
        End If
        Dim fi As FieldInfo = ty.GetField(name, Flags)
        If fi IsNot Nothing Then
            Return fi.GetValue(Me)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' These handlers keep each caption label's enabled state in step with its button, so
    ''' Button_Disable and Button_Enable also grey and restore the labels.
    ''' </summary>
    Private Sub BtnExit_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.EnabledChanged
        LblExitTitle.Enabled = BtnExit.Enabled
    End Sub

    Private Sub BtnUSB_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUSB.EnabledChanged
        LblUsbTitle.Enabled = BtnUSB.Enabled
    End Sub

    Private Sub BtnVersion_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVersion.EnabledChanged
        LblVersionTitle.Enabled = BtnVersion.Enabled
    End Sub

    Private Sub BtnFileManage_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFileManage.EnabledChanged
        LblFileManageTitle.Enabled = BtnFileManage.Enabled
    End Sub

    Private Sub BtnLogSetting_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnLogSetting.EnabledChanged
        LblLogSettingTitle.Enabled = BtnLogSetting.Enabled
    End Sub

    Private Sub BtnMakerSetup_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMakerSetup.EnabledChanged
        LblMakerSetupTitle.Enabled = BtnMakerSetup.Enabled
    End Sub

    Private Sub BtnGetLogData_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetLogData.TextChanged
        ' Only the two known captions change the image; any other text leaves the current image.
        Select Case BtnGetLogData.Text
            Case LABEL_GET_LOGDATA_START
                BtnGetLogData.Image = My.Resources.imgStart
            Case LABEL_GET_LOGDATA_STOP
                BtnGetLogData.Image = My.Resources.imgStop
            Case Else
        End Select
    End Sub

    Private Sub Disp_Progress()
        ' Clamps the count to the bar's maximum, since assigning Value above Maximum would throw.
        ' The label pads both numbers to five characters, e.g. 12 of 300 reads "   12/  300".
        If PrgDataGetCount.Maximum < LogDataGetCount Then
            LogDataGetCount = PrgDataGetCount.Maximum
        End If
        PrgDataGetCount.Value = LogDataGetCount
        LblDataGetCount.Text = _
            String.Format("{0}/{1}" _
                          , LogDataGetCount.ToString.PadLeft(5) _
                          , PrgDataGetCount.Maximum.ToString.PadLeft(5))
    End Sub

    Private Sub TmrTick_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrTick.Tick
        'データ取得数表示
        Disp_Progress()
    End Sub

    Private Sub BtnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDetail.Click
        FrmDetail.ShowDialog()
        FrmDetail.Dispose()
    End Sub

    ''' <summary>
    ''' All three LED options share this handler and take their mode from Tag. The Tags must use the
    ''' 0, 1 and 2 values that FrmMain_Shown maps, or the saved setting will not match the option on
    ''' the next start.
    ''' </summary>
    Private Sub OptLed_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptLedOFF.CheckedChanged, OptLedON.CheckedChanged, OptLedAutoOFF.CheckedChanged
        Dim ra As RadioButton
        ra = CType(sender, RadioButton)
        LedMode = CInt(ra.Tag)
    End Sub

End Class
