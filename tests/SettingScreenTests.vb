''' <summary>
''' Checks the logger screens: FrmDetail shows the fields of the shared DeviceInfo, and
''' FrmLogSetting sends its settings to the logger and stores them in the registry. Results are read
''' back in two ways, through FrmMain's info button and through a fresh ClsSetData filled by
''' Reg_Load_Setup, so each value has to have made the full trip. Shown reads the detail labels in
''' the same order as the expected arrays.
''' </summary>
Public Class SettingScreenTests
    Private Shared ReadOnly DetailLabels As String() = {"LblVersion", "LblLogFileCount", "LblLogInterval", "LblLogMode", "LblDateEnable", "LblStartDateTime",
                                                        "LblLogEndSelect", "LblEndDateTime", "LblLoggingTime", "LblLed", "LblClock"}

    Private Shared Function Shown(f As Form) As String()
        Return DetailLabels.Select(Function(n) Ctl(Of Label)(f, n).Text).ToArray()
    End Function

    <Fact>
    Public Sub DetailShowsWhatGetInfoReadAndNothingBefore()
        Ui(Sub()
               ' Version is empty, and even the nonzero interval of 60 is not shown: every detail
               ' label stays blank.
               DeviceInfo = New DeviceInfo_t With {.Version = "", .LogInterval = 60}
               Dim before As New FrmDetail
               before.Show()
               Assert.All(Shown(before), Sub(t) Assert.Equal("", t))

               DeviceInfo = New DeviceInfo_t With {.Version = "V1.02", .LogFileCount = 3, .LogInterval = 60, .LoggingTimerFlag = True,
                   .Logging_DateEnable = True, .LoggingStartTime = #2026/12/01 10:00:00#, .LoggingEndSelect = 1,
                   .LoggingEndTime = #2026/12/02 18:30:00#, .LoggingTime = 90, .LogLedMode = 2, .Clock = "2026/12/01 09:15:00"}
               Dim f As New FrmDetail
               f.Show()
               ' Flags and selections appear as words: timer flag as timer logging, date enable as
               ' enabled, end select 1 as end time, LED mode 2 as off after 10 seconds.
               Assert.Equal({"V1.02", "3", "60", "タイマー自動ロギング", "有効", "2026/12/01 10:00:00", "終了時間",
                             "2026/12/02 18:30:00", "90", "10秒自動消灯", "2026/12/01 09:15:00"}, Shown(f))
               Assert.Empty(Messages)
           End Sub)
    End Sub

    <Fact>
    Public Sub SetSendsTheSettingsToTheLoggerAndStoresThem()
        Ui(Sub()
               ' Device attaches the logger, and Reg_Load_Setup loads the stored settings the form
               ' starts from.
               Device()
               Reg_Load_Setup()
               Dim f As New FrmLogSetting
               f.Show()
               Ctl(Of NumericUpDown)(f, "NudLogInterval").Value = 30
               Ctl(Of RadioButton)(f, "OptTimer").Checked = True
               Ctl(Of CheckBox)(f, "ChkDateEnable").Checked = True
               Ctl(Of DateTimePicker)(f, "DtpStartDateTime").Value = #2026/12/01 10:00:00#
               ' The end-time option is sent and stored as end select 1.
               Ctl(Of RadioButton)(f, "OptEndTime").Checked = True
               Ctl(Of DateTimePicker)(f, "DtpEndDateTime").Value = #2026/12/02 18:30:00#
               Ctl(Of NumericUpDown)(f, "NudLoggingTime").Value = 90
               Fire(f, "BtnSet_Click")
               Assert.Equal({"ロギング設定を本体に設定しました。"}, Messages)

               ' The same seven values are expected from the logger and from the registry, in the
               ' order of the arrays built below.
               Dim expected As Object() = {30, True, True, #2026/12/01 10:00:00#, 1, #2026/12/02 18:30:00#, 90}
               Dim main As New FrmMain
               ' Reading info through FrmMain takes the values from the logger, not from the
               ' setting form.
               Fire(main, "BtnGetInfo_Click")
               With DeviceInfo
                   Assert.Equal(expected, New Object() {.LogInterval, .LoggingTimerFlag, .Logging_DateEnable, .LoggingStartTime, .LoggingEndSelect, .LoggingEndTime, .LoggingTime})
               End With
               Assert.Equal("30", Ctl(Of Label)(main, "LblLogInterval").Text)
               Assert.Equal("タイマー自動ロギング", Ctl(Of Label)(main, "LblLogMode").Text)

               SetData = New ClsSetData
               Reg_Load_Setup()
               With SetData
                   Assert.Equal(expected, New Object() {.LogInterval, .LoggingTimerFlag, .LoggingDateEnableFlag, .LoggingStartTime, .LoggingEndSelect, .LoggingEndTime, .LoggingTime})
               End With
           End Sub)
    End Sub

    <Fact>
    Public Sub SetWithoutALoggerSaysSoAndSendsNothing()
        Ui(Sub()
               ' No Device call, so no logger is attached for this Set.
               Reg_Load_Setup()
               Dim f As New FrmLogSetting
               f.Show()
               Ctl(Of NumericUpDown)(f, "NudLogInterval").Value = 45
               Fire(f, "BtnSet_Click")
               Assert.Equal({"USBデバイスが接続されていません。"}, Messages)
               ' The interval is still stored in the registry though nothing was sent.
               Assert.Equal("45", GetSetting("VS_DSP", "SYSTEM", "LogInterval"))

               ' A logger attached afterwards still holds its own interval.
               Device()
               Fire(New FrmMain, "BtnGetInfo_Click")
               Assert.NotEqual("", DeviceInfo.Version)
               ' The logger's interval is not the 45 entered while it was absent.
               Assert.NotEqual(45, DeviceInfo.LogInterval)
           End Sub)
    End Sub
End Class
