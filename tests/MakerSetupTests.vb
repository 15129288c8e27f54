''' <summary>
''' The calibration screen against the logger stand-in, through its own buttons. Temperature and
''' humidity share one code path, so temperature does the calibration and humidity the
''' initialise test (with its own write and read back first).
''' </summary>
Public Class MakerSetupTests
    ''' <summary>
    ''' Temperature standards for the six points; Readings are the values the sensor reports at each
    ''' point.
    ''' </summary>
    Private Shared ReadOnly TempStd As Decimal() = {-10, 0, 20, 40, 60, 80}
    Private Shared ReadOnly HumiStd As Decimal() = {10, 20, 40, 60, 80, 95}
    Private Shared ReadOnly Readings As String() = {"-9.5", "0.8", "20.4", "39.2", "61.0", "79.5"}

    Private Shared Function Find(Of T As Control)(f As Form, name As String) As T
        ' Searches child controls recursively and casts the first match; with no match the index
        ' throws.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Click(f As Form, name As String)
        Find(Of Button)(f, name).PerformClick()
    End Sub

    Private Shared Function Open() As FrmMakerSetup
        ' As the program starts: the stored settings loaded (the first run's message boxes answered).
        SetData = New ClsSetData
        Load_Registry()
        Messages.Clear()
        Dim f As New FrmMakerSetup
        f.Show()
        Return f
    End Function

    ''' <summary>Sample time 1 s, the standard values, then each point sampled at its reading (Nothing skips it).</summary>
    Private Shared Sub Sample(f As Form, dir As String, kind As String, readings As String(), Optional values As Decimal() = Nothing)
        ' Every standard field is set, even for a point whose sampling is skipped.
        Find(Of NumericUpDown)(f, "Nud" & kind & "SampleTime").Value = 1
        For i = 1 To 6
            Find(Of NumericUpDown)(f, "Nud" & kind & "Std" & i).Value = If(values, TempStd)(i - 1)
            If readings(i - 1) Is Nothing Then Continue For
            ' The same reading is written as both temperature and humidity into the device
            ' folder's sensor file before the start button, so either kind samples that value.
            File.WriteAllLines(Path.Combine(dir, "sensor.txt"), {"temp=" & readings(i - 1), "humi=" & readings(i - 1)})
            Click(f, "Btn" & kind & "Start" & i)
        Next
    End Sub

    Private Shared Function Row(f As Form, kind As String, j As Integer) As Single()
        ' Skips the row's first cell and returns the rest: the rounded reading, then A and B.
        Return Find(Of DataGridView)(f, "Dgv" & kind & "Coefs").Rows(j - 1).Cells.Cast(Of DataGridViewCell).Skip(1).Select(Function(c) CSng(c.Value)).ToArray()
    End Function

    <Fact>
    Public Sub TemperatureSixPointsGiveCoefficientsTheLoggerHolds()
        Ui(Sub()
               Dim dir = Device()
               Dim f = Open()
               Sample(f, dir, "Temp", Readings)
               Dim status = Ctl(Of Label(,))(f, "LblStatus")
               ' Row 0 of the status labels is temperature; all six points must show sampling
               ' finished.
               Assert.All(Enumerable.Range(1, 6), Sub(i) Assert.Equal("サンプリング終了", status(0, i).Text))
               Click(f, "BtnTempCalc")
               Assert.Equal("係数計算完了", Find(Of Label)(f, "LblTempMessage").Text)
               Click(f, "BtnTempWrite")
               Assert.Equal("温度補正係数設定完了", Find(Of Label)(f, "LblTempMessage").Text)
               Click(f, "BtnTempRead")
               Assert.Equal("線種 0", Find(Of Label)(f, "LblTempReadType").Text)
               ' The coefficient arrays hold temperature in row 0 and humidity in row 1, indexed
               ' by segment 1 to 5.
               Dim a = Ctl(Of Single(,))(f, "CoefA"), b = Ctl(Of Single(,))(f, "CoefB")
               For j = 1 To 5
                   ' Segment j runs from point j to j + 1: A is the rise in standards over the
                   ' rise in readings and B the intercept at the first point; for j = 1, A = 10 /
                   ' 10.3 ≈ 0.9709 and B = -10 + 9.5 × 0.9709 ≈ -0.7767.
                   Dim m1 = CDbl(Readings(j - 1)), m2 = CDbl(Readings(j)), ea = (TempStd(j) - TempStd(j - 1)) / (m2 - m1)
                   ' The first value is the reading converted to Short, which rounds halves to
                   ' even, so -9.5 shows as -10 and 0.8 as 1.
                   Assert.Equal({CShort(m1), a(0, j), b(0, j)}, Row(f, "Temp", j))
                   Assert.Equal(ea, a(0, j), 4)
                   Assert.Equal(TempStd(j - 1) - ea * m1, b(0, j), 4)
               Next
               ' Line type 0 was written, as the device's state file records.
               Assert.Contains("tempmode=0", File.ReadAllLines(Path.Combine(dir, "state.txt")))
               Assert.Empty(Messages)
               ' A fresh ClsSetData proves the standards and sample time were stored; the stored
               ' array starts at index 1.
               SetData = New ClsSetData
               Reg_Load_StdTemp() : Reg_Load_TempSampleTime()
               Assert.Equal(TempStd.Select(Function(v) CSng(v)), SetData.StdTemp.Skip(1))
               Assert.Equal(1, SetData.Temp_SampleTime)
           End Sub)
    End Sub

    <Fact>
    Public Sub InitialiseBringsBackTheInitialCoefficients()
        Ui(Sub()
               Dim dir = Device()
               Dim f = Open()
               ' Line type 1 is chosen before sampling, so the read-back after initialising can
               ' show it went back to 0.
               Find(Of ComboBox)(f, "CmbHumiLineType").SelectedIndex = 1
               Sample(f, dir, "Humi", {"9.0", "21.0", "40.5", "58.0", "83.0", "97.5"}, HumiStd)
               Click(f, "BtnHumiCalc")
               Click(f, "BtnHumiWrite")
               Click(f, "BtnHumiRead")
               Assert.Equal("線種 1", Find(Of Label)(f, "LblHumiReadType").Text)
               ' The A of segment 2 on screen matches the coefficient array.
               Assert.Equal(Ctl(Of Single(,))(f, "CoefA")(1, 2), Row(f, "Humi", 2)(1))
               Click(f, "BtnHumiInit")
               Assert.Equal("湿度補正係数設定完了", Find(Of Label)(f, "LblHumiMessage").Text)
               Click(f, "BtnHumiRead")
               Assert.Equal("線種 0", Find(Of Label)(f, "LblHumiReadType").Text)
               For j = 1 To 5
                   ' After initialising, segment j starts at (j - 1) × 20 with A = 1 and B = 0, so
                   ' segment 3 starts at 40.
                   Assert.Equal({(j - 1) * 20.0F, 1.0F, 0.0F}, Row(f, "Humi", j))
               Next
               Assert.Empty(Messages)
               ' Initialising the logger leaves the stored standards, line type 1 and sample time
               ' 1 as they were.
               SetData = New ClsSetData
               Load_Registry()
               Assert.Equal(HumiStd.Select(Function(v) CSng(v)), SetData.StdHumi.Skip(1))
               Assert.Equal({1, 1}, {SetData.Humi_LineType, SetData.Humi_SampleTime})
           End Sub)
    End Sub

    <Fact>
    Public Sub CalculationWithAPointNotSampledIsRefusedAndSendsNothing()
        Ui(Sub()
               Dim dir = Device()
               Dim f = Open()
               Sample(f, dir, "Temp", {"-9.5", "0.8", "20.4", Nothing, "61.0", "79.5"})
               ' The state file is kept before calculating, to show afterwards that nothing was
               ' written.
               Dim state = File.ReadAllText(Path.Combine(dir, "state.txt"))
               ' Point 4 was never sampled, so the calculation is refused with the
               ' unmeasured-point message.
               Click(f, "BtnTempCalc")
               Assert.Equal("未測定のポイントあり", Find(Of Label)(f, "LblTempMessage").Text)
               ' Writing after a refused calculation gives the same message, and the state file
               ' stays exactly as kept.
               Click(f, "BtnTempWrite")
               Assert.Equal("未測定のポイントあり", Find(Of Label)(f, "LblTempMessage").Text)
               Assert.Equal(state, File.ReadAllText(Path.Combine(dir, "state.txt")))
               Assert.Empty(Messages)
           End Sub)
    End Sub
End Class
