''' <summary>
''' Checks the CSV log format by saving records with Save_LogData and loading them back with
''' Get_LogData, which fills the shared LogFileInfo and MeasureData. Get_LogData returns 0 for a log
''' it accepts and -1 for a file it refuses or cannot open. Each round trip sets LogFileInfo to
''' Nothing before loading, so the asserted header values can only come from the file. Info builds
''' one header whose schedule fields are fixed while the timer flag varies, and Lines decodes the
''' written file as Shift-JIS so the Japanese header names compare as written.
''' </summary>
Public Class LogFileTests
    Private Shared Function Record(t As String, v As Single, te As Single, h As Single, pf As Integer) As MeasureData_t
        Return New MeasureData_t With {.MeasureDateTime = Date.Parse(t), .Velo = v, .Temp = te, .Humi = h, .PowerFail = pf}
    End Function

    Private Shared Function Lines(name As String) As String()
        Return File.ReadAllLines(name, Text.Encoding.GetEncoding("Shift-JIS"))
    End Function

    Private Shared Function Info(timer As Boolean) As LogFileInfo_t
        Dim i As New LogFileInfo_t With {.MeasureLocation = "屋上", .Person = "山田", .Comment = {"一行目", "二行目"}}
        With i.LogFileData
            .StartDateTime = #2026/12/01 10:37:12#
            .EndDateTime = #2026/12/01 10:47:12#
            .LogInterval = 600
            .LogDataCount = 2
            .LoggingTimerFlag = timer
            .Logging_DateEnable = True
            .LoggingStartDateTime = #2026/12/01 10:00:00#
            .LoggingEndSelect = 1
            .LoggingEndDateTime = #2026/12/02 10:00:00#
            .LoggingTime = 30
            .LogLedMode = 2
        End With
        Return i
    End Function

    <Fact>
    Public Sub TimerLogSavedAsCsvLoadsBack()
        Ui(Sub()
               Dim data = {Record("2026/12/01 10:37:12", 0.456F, 23.47F, 60.2F, 0), Record("2026/12/01 10:47:12", 1.5F, -5.0F, 99.9F, 1)}
               Save_LogData("a.csv", Info(True), data)
               Assert.Equal("VS_DSP", Lines("a.csv")(0))
               ' The second record's line: number 2, the time, wind speed with two decimals,
               ' temperature and humidity with one, then the power-fail flag.
               Assert.Contains("2,2026/12/01 10:47:12,1.50,-5.0,99.9,1", Lines("a.csv"))

               LogFileInfo = Nothing
               Assert.Equal(0, Get_LogData("a.csv"))
               Assert.Equal("屋上", LogFileInfo.MeasureLocation)
               Assert.Equal({"一行目", "二行目"}, LogFileInfo.Comment)
               With LogFileInfo.LogFileData
                   Assert.Equal(#2026/12/01 10:37:12#, .StartDateTime)
                   ' With timer logging and a date enabled, the graph starts at the scheduled
                   ' 10:00 logging start, not at the first record's 10:37:12.
                   Assert.Equal(#2026/12/01 10:00:00#, .GraphStartDateTime)
                   Assert.Equal(600, .LogInterval)
                   Assert.True(.LoggingTimerFlag And .Logging_DateEnable)
                   Assert.Equal(#2026/12/02 10:00:00#, .LoggingEndDateTime)
                   Assert.Equal(1, .LoggingEndSelect)
                   Assert.Equal(30, .LoggingTime)
                   Assert.Equal(2, .LogLedMode)
               End With
               Assert.Equal(2, MeasureData.Length)
               ' Values come back at the precision they were written with: 0.456 as 0.46 and 23.47
               ' as 23.5.
               Assert.Equal(0.46F, MeasureData(0).Velo)
               Assert.Equal(23.5F, MeasureData(0).Temp)
               Assert.Equal(1, MeasureData(1).PowerFail)
               ' Get_MeasureData builds a table of the loaded records whose No column counts from
               ' 1, so row 1 holds 2.
               Dim grid = Get_MeasureData().Tables(0)
               Assert.Equal({"No", "MeasureDateTime", "Velo", "Temp", "Humi", "PowerFail"}, grid.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
               Assert.Equal(2, grid.Rows(1)("No"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ManualLogLeavesTheScheduleEmpty()
        Ui(Sub()
               Save_LogData("m.csv", Info(False), {Record("2026/12/01 10:37:12", 1, 2, 3, 0), Record("2026/12/01 10:47:12", 1, 2, 3, 0)})
               ' A manual log writes the start field with an empty value.
               Assert.Contains("開始日時,", Lines("m.csv"))
               LogFileInfo = Nothing
               Assert.Equal(0, Get_LogData("m.csv"))
               Assert.False(LogFileInfo.LogFileData.LoggingTimerFlag)
               Assert.False(LogFileInfo.LogFileData.Logging_DateEnable)
               ' The empty schedule loads back as cleared flags and Date.MinValue.
               Assert.Equal(Date.MinValue, LogFileInfo.LogFileData.LoggingStartDateTime)
           End Sub)
    End Sub

    <Fact>
    Public Sub FilesThatAreNotVsDspLogsAreRefused()
        Ui(Sub()
               ' A first line other than VS_DSP is refused, and the location then reads as empty.
               File.WriteAllLines("other.csv", {"OTHER", "測定場所,x"})
               Assert.Equal(-1, Get_LogData("other.csv"))
               Assert.Equal("", LogFileInfo.MeasureLocation)
               ' A count of 1 with two records is also refused, as is a file that does not exist.
               File.WriteAllLines("short.csv", {"VS_DSP", "データ数,1", "1,2026/12/01 10:00:00,1,2,3,0", "2,2026/12/01 10:10:00,1,2,3,0"})
               Assert.Equal(-1, Get_LogData("short.csv"))
               Assert.Equal(-1, Get_LogData("missing.csv"))
           End Sub)
    End Sub
End Class
