''' <summary>
''' Shows what BtnGetInfo last read from the logger into DeviceInfo. Nothing is sent to the logger.
''' </summary>
Public Class FrmDetail

    Private Sub FrmDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' As on the main window, the values stay blank until Get info has read a version.
        If DeviceInfo.Version = "" Then Exit Sub
        With DeviceInfo
            LblVersion.Text = .Version
            LblLogFileCount.Text = .LogFileCount.ToString
            LblLogInterval.Text = .LogInterval.ToString
            '記録モード表示
            If .LoggingTimerFlag Then
                LblLogMode.Text = "タイマー自動ロギング"
            Else
                LblLogMode.Text = "手動ロギング"
            End If
            '日付設定表示
            If .Logging_DateEnable Then
                LblDateEnable.Text = "有効"
            Else
                LblDateEnable.Text = "無効"
            End If
            LblStartDateTime.Text = .LoggingStartTime.ToString(LOGDATA_DATETIME_FORMAT)
            '記録終了方法表示（0:終了日時 1:終了時間）
            If .LoggingEndSelect = 0 Then
                LblLogEndSelect.Text = TITLE_SET_END_DATETIME
            Else
                LblLogEndSelect.Text = TITLE_SET_END_TIME
            End If
            LblEndDateTime.Text = .LoggingEndTime.ToString(LOGDATA_DATETIME_FORMAT)
            LblLoggingTime.Text = .LoggingTime.ToString
            ' Modes outside 0 to 2 leave the label blank, as Save_LogData writes no row for them.
            Select Case .LogLedMode
                Case 0
                    LblLed.Text = "消灯"
                Case 1
                    LblLed.Text = "点灯"
                Case 2
                    LblLed.Text = "10秒自動消灯"
            End Select
            LblClock.Text = .Clock
        End With
    End Sub

    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click
        Me.Close()
    End Sub

End Class
