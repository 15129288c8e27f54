Imports System.Globalization

''' <summary>The main window's device jobs against the logger stand-in, through FrmMain's own handlers.</summary>
Public Class DeviceTests
    ''' <summary>
    ''' Log1's records are ten minutes apart, so the logger reports 600 seconds as its interval.
    ''' Log2 has one record, so its interval falls back to the interval in state.txt (30 in the info
    ''' test).
    ''' </summary>
    Private Shared ReadOnly Log1 As String() = {"2025/06/10 09:00:00,1.25,23.5,60.2,0", "2025/06/10 09:10:00,0.80,-5.0,99.9,1", "2025/06/10 09:20:00,2.00,20.0,50.0,0"}
    Private Shared ReadOnly Log2 As String() = {"2025/06/11 12:00:00,1.00,20.0,50.0,0"}
    Private Const NO_USB As String = "USBデバイスが接続されていません。"

    ''' <summary>
    ''' Clearing Messages after Show keeps anything raised while the form loads out of the
    ''' assertions, which then count only messages from the handlers the tests fire.
    ''' </summary>
    Private Shared Function Main() As FrmMain
        Dim f As New FrmMain
        f.Show()
        Messages.Clear()
        Return f
    End Function

    Private Shared Function Txt(f As Form, name As String) As String
        Return Ctl(Of Control)(f, name).Text
    End Function

    ''' <summary>
    ''' LblClock must hold the time in exactly this invariant format, or ParseExact throws and the
    ''' test fails.
    ''' </summary>
    Private Shared Function Clock(f As Form) As Date
        Return Date.ParseExact(Txt(f, "LblClock"), "yyyy/MM/dd HH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    Private Shared Function Grid(f As Form) As DataGridView
        Return Ctl(Of DataGridView)(f, "DgvLogFile")
    End Function

    ''' <summary>
    ''' Both the current cell and the click event are set, as a real click on the row would do.
    ''' </summary>
    Private Shared Sub SelectLog(f As FrmMain, row As Integer)
        Grid(f).CurrentCell = Grid(f).Rows(row).Cells(0)
        Fire(f, "DgvLogFile_CellClick", New DataGridViewCellEventArgs(0, row))
    End Sub

    <Fact>
    Public Sub GetInfoShowsTheSettingsClockAndEveryLog()
        Ui(Sub()
               Dim dir = Device(Log1, Log2)
               ' clockoffset=3600 makes RCL return the PC time plus one hour, and timer=1 selects
               ' the timer logging mode. Keys left out keep the logger's defaults.
               File.WriteAllLines(Path.Combine(dir, "state.txt"), {"interval=30", "timer=1", "clockoffset=3600"})
               Dim f = Main()
               Fire(f, "BtnGetInfo_Click")
               Assert.Empty(Messages)
               Assert.Equal("V1.00", Txt(f, "LblVersion"))
               Assert.Equal("30", Txt(f, "LblLogInterval"))
               Assert.Equal("タイマー自動ロギング", Txt(f, "LblLogMode"))
               Assert.Equal("2", Txt(f, "LblLogFileCount"))
               ' Now is taken after the handler ran, so up to about five seconds may separate it
               ' from the clock that was read.
               Assert.InRange(Clock(f), Now.AddSeconds(3595), Now.AddSeconds(3601))
               Assert.Equal(2, Grid(f).Rows.Count)
               ' Row 0 holds the log number, the first and last record times reformatted from
               ' yyMMddHHmmss, and the record count 3.
               Assert.Equal({"1", "2025/06/10 09:00:00", "2025/06/10 09:20:00", "3"}, Grid(f).Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
               Assert.Equal("1", CStr(Grid(f).Rows(1).Cells(3).Value))
               Assert.Equal(600, DeviceInfo.LogFileInfo(1).LogFileData.LogInterval)
               Assert.Equal(30, DeviceInfo.LogFileInfo(2).LogFileData.LogInterval)
           End Sub)
    End Sub

    <Fact>
    Public Sub SetClockShowsThePcTimeReadBack()
        Ui(Sub()
               ' -86400 puts the logger one day behind. BtnSetClock then sends WCL, which stores
               ' an offset of about zero, so the clock read back lands within seconds of Now.
               File.WriteAllLines(Path.Combine(Device(), "state.txt"), {"clockoffset=-86400"})
               Dim f = Main()
               Fire(f, "BtnGetInfo_Click")
               Assert.InRange(Clock(f), Now.AddSeconds(-86405), Now.AddSeconds(-86399))
               Fire(f, "BtnSetClock_Click")
               Assert.Equal({"本体時刻をPCの時刻に合わせました。"}, Messages)
               Assert.InRange(Clock(f), Now.AddSeconds(-5), Now.AddSeconds(1))
           End Sub)
    End Sub

    <Fact>
    Public Sub EraseConfirmedLeavesNoLogs()
        Ui(Sub()
               Dim dir = Device(Log1, Log2)
               Dim f = Main()
               Fire(f, "BtnGetInfo_Click")
               ' The Yes answer is given before the erase is fired. Of the two messages recorded,
               ' the second is the result.
               Answer(DialogResult.Yes)
               Fire(f, "BtnLogErase_Click")
               Assert.Equal(2, Messages.Count)
               Assert.Equal("ログファイルを消去しました。", Messages(1))
               Assert.Empty(Directory.GetFiles(dir, "log*.txt"))
               Assert.Equal("0", Txt(f, "LblLogFileCount"))
               Assert.Equal(0, Grid(f).Rows.Count)
           End Sub)
    End Sub

    <Fact>
    Public Sub LedSetReachesTheLoggerAndIsSaved()
        Ui(Sub()
               Dim dir = Device()
               Dim f = Main()
               ' OptLedAutoOFF is sent as WLL argument 2. The logger stores it as led=2, and the
               ' form also saves it under VS_DSP/SYSTEM/LedMode.
               Ctl(Of RadioButton)(f, "OptLedAutoOFF").Checked = True
               Fire(f, "BtnLedSet_Click")
               Assert.Equal({"ロギング時LEDを「10秒自動消灯」に設定しました。"}, Messages)
               Assert.Contains("led=2", File.ReadAllLines(Path.Combine(dir, "state.txt")))
               Assert.Equal("2", GetSetting("VS_DSP", "SYSTEM", "LedMode"))
               ' Unplugged once the command has begun: the write fails, and the command ends with its message.
               f.BeginInvoke(New Action(Sub() Directory.Delete(dir, True)))
               Fire(f, "BtnLedSet_Click")
               Assert.Equal("通信エラーが発生しました。", Messages.Last())
               ' BtnGetInfo being enabled again shows the buttons were restored after the failure.
               Assert.True(Ctl(Of Button)(f, "BtnGetInfo").Enabled)
           End Sub)
    End Sub

    <Fact>
    Public Sub FetchedLogFillsMeasureDataAndOpensTheLogWindow()
        Ui(Sub()
               Device(Log1, Log2)
               Dim f = Main()
               Fire(f, "BtnGetInfo_Click")
               SelectLog(f, 0)
               Dim rows = -1
               ' The callback runs while the log window is shown. It takes the row count, then
               ' answers Yes to the unsaved-data question that closing raises.
               OnForm("FrmLogData", Sub(w)
                                        rows = Ctl(Of DataGridView)(w, "DgvMeasureData").Rows.Count
                                        Answer(DialogResult.Yes)
                                        w.Close()
                                    End Sub)
               Fire(f, "BtnGetLogData_Click")
               Assert.Equal(3, rows)
               Assert.Equal({"データが保存されていません。" & vbCrLf & "画面を閉じてよろしいですか？"}, Messages)
               Assert.Equal(3, MeasureData.Length)
               ' MeasureData(1) is Log1's second record: 09:10, -5.0 ℃, 99.9 %RH and power fail 1.
               Assert.Equal(#2025/06/10 09:10:00#, MeasureData(1).MeasureDateTime)
               Assert.Equal({1.25F, -5.0F, 99.9F}, {MeasureData(0).Velo, MeasureData(1).Temp, MeasureData(1).Humi})
               Assert.Equal({0, 1, 0}, MeasureData.Select(Function(m) m.PowerFail))

               ' 取得中止 while a long log's records are parsed: parsing stops there.
               File.WriteAllLines(Path.Combine(Environment.GetEnvironmentVariable("VSDSP_DEVICE"), "log2.txt"),
                                  Enumerable.Range(0, 5000).Select(Function(i) #2025/06/11 12:00:00#.AddMinutes(i).ToString("yyyy/MM/dd HH:mm:ss") & ",1.00,20.0,50.0,0"))
               Fire(f, "BtnGetInfo_Click")
               SelectLog(f, 1)
               Messages.Clear()
               ' The 1 ms timer polls the status label. Once the label shows the processing text,
               ' the timer stops itself and clicks the fetch button again, which is how the fetch
               ' is cancelled here.
               Dim stopper As New Windows.Forms.Timer With {.Interval = 1}
               AddHandler stopper.Tick, Sub()
                                            If Txt(f, "LblMessage") <> "データ処理中・・・" Then Exit Sub
                                            stopper.Stop()
                                            Fire(f, "BtnGetLogData_Click")
                                        End Sub
               stopper.Start()
               OnForm("FrmLogData", Sub(w)
                                        Answer(DialogResult.Yes)
                                        w.Close()
                                    End Sub)
               Fire(f, "BtnGetLogData_Click")
               stopper.Dispose()
               ' The fetch and the processing each report that they were stopped, in that order.
               Assert.Equal({"ログデータの取得を中止しました。", "ログデータの処理を中断しました。"}, Messages.Take(2))
               ' The last record was never parsed, so its MeasureDateTime keeps the default Date.
               Assert.Equal(Nothing, MeasureData(4999).MeasureDateTime)
           End Sub)
    End Sub

    <Fact>
    Public Sub LogGoneFromTheLoggerIsRefusedWithItsMessage()
        Ui(Sub()
               Dim dir = Device(Log1, Log2)
               Dim f = Main()
               Fire(f, "BtnGetInfo_Click")
               ' With log2.txt deleted after the list was read, LogCount drops to 1, so the
               ' logger's Num check rejects log 2 and answers code 4. The log window must
               ' therefore never open.
               File.Delete(Path.Combine(dir, "log2.txt"))
               SelectLog(f, 1)
               Dim opened = False
               OnForm("FrmLogData", Sub(w)
                                        opened = True
                                        Answer(DialogResult.Yes)
                                        w.Close()
                                    End Sub)
               Fire(f, "BtnGetLogData_Click")
               Assert.Equal({"ログデータを取得できませんでした。"}, Messages)
               Assert.False(opened)
           End Sub)
    End Sub

    <Fact>
    Public Sub UsbScreenShowsTheLoggerAndLeavesItClosed()
        Ui(Sub()
               Device()
               Dim f = Main()
               Dim seen As New List(Of String)
               ' look records the device count and connection labels as one string, then leaves
               ' through the return button.
               Dim look As Action(Of Form) = Sub(w)
                                                 seen.Add(Txt(w, "LblDeviceCount") & " " & Txt(w, "LblConnect"))
                                                 Fire(w, "BtnReturn_Click")
                                             End Sub
               OnForm("FrmUsbConnect", look)
               Fire(f, "BtnUSB_Click")
               ' Left closed: the next command opens the logger again.
               Fire(f, "BtnGetInfo_Click")
               Assert.Equal("V1.00", Txt(f, "LblVersion"))
               ' Clearing the variable makes Attached false, so the device list reports 0 on the
               ' second visit.
               Environment.SetEnvironmentVariable("VSDSP_DEVICE", Nothing)
               OnForm("FrmUsbConnect", look)
               Fire(f, "BtnUSB_Click")
               Assert.Equal({"1 接続されています", "0 接続されていません"}, seen)
               Assert.Empty(Messages)
           End Sub)
    End Sub

    <Fact>
    Public Sub WithoutLoggerEveryCommandSaysNoUsbDevice()
        ' Device is not called in this test. Each of the three commands stops with the same
        ' no-device message and fills no display.
        Ui(Sub()
               Dim f = Main()
               Fire(f, "BtnGetInfo_Click")
               Fire(f, "BtnSetClock_Click")
               Fire(f, "BtnLedSet_Click")
               Assert.Equal({NO_USB, NO_USB, NO_USB}, Messages)
               Assert.Equal("", Txt(f, "LblVersion"))
               Assert.Equal(0, Grid(f).Rows.Count)
           End Sub)
    End Sub
End Class
