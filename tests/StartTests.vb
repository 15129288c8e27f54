''' <summary>
''' Drives the main form and the about form on the UI thread that Ui supplies, and checks what the
''' program writes to the settings store and shows in message boxes. Each test starts from an empty
''' store and a fresh working folder, so the first FrmMain shown takes the first-run path. Answers
''' must be queued before the step that raises a message box, because the support timer answers the
''' box while that step waits on it. Values saved with SaveSetting between forms act as settings
''' left by an earlier run.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartCreatesSettingsAndNextStartReadsThem()
        Ui(Sub()
               Dim f As New FrmMain
               f.Show()
               ' A first start reports the missing settings and then their creation, in that
               ' order, while the form is being shown.
               Assert.Equal({"設定情報が見つかりません。" & vbCrLf & "設定情報を新規作成します。", "設定情報を作成しました。"}, Messages)
               Assert.Equal("0.02", GetSetting("VS_DSP", "SYSTEM", "Version"))
               Assert.Equal("1", GetSetting("VS_DSP", "SYSTEM", "LedMode"))
               Assert.True(Directory.Exists("C:\VS_DSP\Data"))
               Assert.False(Ctl(Of Button)(f, "BtnMakerSetup").Visible)
               ' Closing the main form asks for confirmation, and Yes lets it close.
               Answer(DialogResult.Yes)
               f.Close()

               Messages.Clear()
               ' LedMode 2 should select the auto-off LED option, and StdTemp3 should be read into
               ' index 3 of SetData.StdTemp.
               SaveSetting("VS_DSP", "SYSTEM", "LedMode", "2")
               SaveSetting("VS_DSP", "SYSTEM", "StdTemp3", "40.5")
               Dim again As New FrmMain
               again.Show()
               ' The settings now exist, so the second start shows no messages.
               Assert.Empty(Messages)
               Assert.Equal(40.5F, SetData.StdTemp(3))
               Assert.True(Ctl(Of RadioButton)(again, "OptLedAutoOFF").Checked)
               Answer(DialogResult.Yes)
               again.Close()
           End Sub)
    End Sub

    <Fact>
    Public Sub OldSettingsAreUpdatedKeepingTheirValues()
        Ui(Sub()
               SaveSetting("VS_DSP", "SYSTEM", "Version", "0.01")
               SaveSetting("VS_DSP", "SYSTEM", "LogInterval", "30")
               ' Loading a version 0.01 store upgrades it to 0.02, keeps LogInterval at 30 and
               ' adds HumiSampleTime with the value 10.
               Load_Registry()
               Assert.Equal(2, Messages.Count)
               Assert.Contains("更新", Messages(1))
               Assert.Equal("0.02", GetSetting("VS_DSP", "SYSTEM", "Version"))
               Assert.Equal(30, SetData.LogInterval)
               Assert.Equal("10", GetSetting("VS_DSP", "SYSTEM", "HumiSampleTime"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksAndNoKeepsTheWindowOpen()
        Ui(Sub()
               Dim f As New FrmMain
               f.Show()
               ' No is queued before the click so that the exit question is declined and the
               ' window stays open.
               Answer(DialogResult.No)
               Fire(f, "BtnExit_Click")
               Assert.Contains("終了しますか", Messages.Last())
               Assert.True(f.Visible)
               Answer(DialogResult.Yes)
               f.Close()
               ' After Yes, Close goes through and disposes the form.
               Assert.True(f.IsDisposed)
           End Sub)
    End Sub

    <Fact>
    Public Sub VersionScreenShowsTheAssemblyInformation()
        ' Under the test runner My.Application.Info describes the runner (2.9.3), so the screen's
        ' formatting is checked against it and the program's own attributes are read directly.
        Ui(Sub()
               Dim f As New FrmAbout
               f.Show()
               Assert.Equal("xUnit.net Testing Framework", Ctl(Of Label)(f, "LblProductName").Text)
               Assert.Equal("Version 2.09.3", Ctl(Of Label)(f, "LblVersion").Text)
               Dim program = GetType(FrmMain).Assembly
               Assert.Equal("VS-DSP", program.GetCustomAttributes(GetType(Reflection.AssemblyProductAttribute), False).Cast(Of Reflection.AssemblyProductAttribute).Single().Product)
               Assert.Equal(New Version(1, 0, 0, 0), program.GetName().Version)
               Assert.NotEmpty(program.GetCustomAttributes(GetType(Reflection.AssemblyCopyrightAttribute), False))
               Assert.NotEmpty(program.GetCustomAttributes(GetType(Reflection.AssemblyCompanyAttribute), False))
           End Sub)
    End Sub
End Class
