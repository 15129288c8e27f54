''' <summary>
''' Edits the logging settings held in SetData. BtnSet stores them and sends them to the logger
''' with WLG; the controls' own ranges are the only limits on what can be entered.
''' </summary>
Public Class FrmLogSetting

    Private Sub FrmLogSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'レジストリから読み込んだ設定値を表示
        With SetData
            NudLogInterval.Value = .LogInterval
            OptTimer.Checked = .LoggingTimerFlag
            OptManual.Checked = Not .LoggingTimerFlag
            ChkDateEnable.Checked = .LoggingDateEnableFlag
            DtpStartDateTime.Value = .LoggingStartTime
            OptEndDateTime.Checked = (.LoggingEndSelect = 0)
            OptEndTime.Checked = (.LoggingEndSelect <> 0)
            DtpEndDateTime.Value = .LoggingEndTime
            NudLoggingTime.Value = .LoggingTime
        End With
    End Sub

    ''' <summary>
    ''' The timer settings are editable only for timer logging, and of the two end conditions only
    ''' the selected one. Each pair's second option fires this too, as it changes with the first.
    ''' </summary>
    Private Sub Opt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptTimer.CheckedChanged, OptEndDateTime.CheckedChanged
        GrpTimer.Enabled = OptTimer.Checked
        DtpEndDateTime.Enabled = OptEndDateTime.Checked
        NudLoggingTime.Enabled = Not OptEndDateTime.Checked
    End Sub

    ''' <summary>
    ''' As in FrmMain, the settings are stored before the logger is contacted, so they are kept even
    ''' if it never answers.
    ''' </summary>
    Private Sub BtnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSet.Click
        Dim response As EnumCOMM_RESPONSE
        Dim rcd As String

        'ボタン無効化（通信中のDoEventsで再度押されないようにする）
        BtnSet.Enabled = False
        BtnReturn.Enabled = False

        'レジストリに設定を保存
        With SetData
            .LogInterval = CInt(NudLogInterval.Value)
            .LoggingTimerFlag = OptTimer.Checked
            .LoggingDateEnableFlag = ChkDateEnable.Checked
            .LoggingStartTime = DtpStartDateTime.Value
            .LoggingEndSelect = If(OptEndDateTime.Checked, 0, 1)
            .LoggingEndTime = DtpEndDateTime.Value
            .LoggingTime = CInt(NudLoggingTime.Value)
        End With
        Reg_Save_Setup()

        '本体機種確認
        If Comm_DeviceCheck() = EnumCOMM_RESPONSE.COMM_RES_OK Then
            ' Counted afresh, so this command gets its own three timeout attempts.
            RetryCount = 0S
            'ロギング設定コマンド送信
            Do
                Application.DoEvents()
                rcd = ""
                response = Comm_WLG(SetData, rcd)
                Select Case response
                    Case EnumCOMM_RESPONSE.COMM_RES_TIMEOUT
                        'タイムアウトの場合リトライ
                        RetryCount += 1S
                        If RetryCount >= RETRY_MAX Then
                            DispMessage_Error_NoResponse()
                            Exit Do
                        End If
                    Case EnumCOMM_RESPONSE.COMM_RES_OK
                        Dim tmp() As String = rcd.Split(","c)
                        Select Case CInt(tmp(0).Substring(1, 1))
                            Case 0
                                'レスポンス=0、正常処理
                                DispMessage_Finish_SetLogging()
                            Case 4
                                'レスポンス=4、エラー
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
        BtnSet.Enabled = True
        BtnReturn.Enabled = True
    End Sub

    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps each caption label greyed together with its button.
    ''' </summary>
    Private Sub BtnSet_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSet.EnabledChanged
        LblSetTitle.Enabled = BtnSet.Enabled
    End Sub

    Private Sub BtnReturn_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.EnabledChanged
        LblReturnTitle.Enabled = BtnReturn.Enabled
    End Sub

End Class
