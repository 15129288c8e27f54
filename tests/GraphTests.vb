Imports System.Drawing.Printing
Imports System.Windows.Forms.DataVisualization.Charting

Public Class GraphTests
    ''' <summary>
    ''' A fixed start with nonzero seconds, so the start label's format and every page boundary can
    ''' be checked against exact values computed from it.
    ''' </summary>
    Private Shared ReadOnly Start As Date = #2026/12/01 10:03:27#

    ''' <summary>Sets a log of the given length (hours) with one record a minute; records 2 and 3 are power fails.</summary>
    Private Shared Sub SetLog(hours As Double)
        ' For 2 hours n is 120, and ReDim with upper bound n gives n + 1 records, so the first and
        ' last record are exactly the given hours apart: 121 records here.
        Dim n As Integer = CInt(hours * 60)
        ReDim MeasureData(n)
        For i = 0 To n
            ' Velo cycles 0 to 9 so a point's value tells its index, and records 2 and 3 are the
            ' only power fails, which the graph shows as empty points.
            MeasureData(i) = New MeasureData_t With {.MeasureDateTime = Start.AddMinutes(i), .Velo = i Mod 10, .Temp = 20.5F, .Humi = 60, .PowerFail = If(i = 2 Or i = 3, 1, 0)}
        Next
        ' The header is replaced whole so nothing from an earlier test carries over; Comment is an
        ' empty array, not Nothing.
        LogFileInfo = New LogFileInfo_t With {.FileName = "a.csv", .MeasureLocation = "屋上", .Person = "山田", .Comment = {}}
        With LogFileInfo.LogFileData
            ' The header agrees with the records: the end is the last record's time, the interval
            ' 60 seconds and the count n + 1.
            .StartDateTime = Start : .EndDateTime = Start.AddMinutes(n) : .LogInterval = 60 : .LogDataCount = n + 1
        End With
        ' The graph and the info editor work on this copy; the info-edit test checks that an edit
        ' there leaves MeasureData as it was.
        EditMeasureData = MeasureData.Clone()
    End Sub

    ''' <summary>
    ''' Loads a log of the given hours and shows the graph form marked as opened from the file
    ''' management screen.
    ''' </summary>
    Private Shared Function Graph(hours As Double) As FrmDispGraph
        SetLog(hours)
        GraphParentForm = UserDefine.enumFORM.FORM_FILE_MANAGE
        Dim g = Global.VS_DSP.My.MyProject.Forms.FrmDispGraph
        g.Show()
        Return g
    End Function

    Private Shared Function AxisX(g As FrmDispGraph) As Axis
        Return g.Chart1.ChartAreas(0).AxisX
    End Function

    ''' <summary>Runs the print handlers as PrintDocument.Print would (Mono's preview needs a printer); returns the page label after each page.</summary>
    Private Shared Function PrintAll(g As FrmDispGraph) As List(Of String)
        ' BeginPrint is fired once before any page, as PrintDocument does, then the page handler
        ' is fired until it leaves HasMorePages false.
        Dim labels As New List(Of String)
        Fire(g, "PrtDocChart_BeginPrint", New PrintEventArgs)
        ' Pages are drawn onto an 1100 by 850 bitmap, with the margin rectangle inset by 100 on
        ' every side.
        Using bmp As New Bitmap(1100, 850), gr = Graphics.FromImage(bmp)
            Dim e As PrintPageEventArgs
            Do
                ' A new argument object each pass, so the HasMorePages tested by the loop is the
                ' one this page's handler set.
                e = New PrintPageEventArgs(gr, New Rectangle(100, 100, 900, 650), New Rectangle(0, 0, 1100, 850), New PageSettings(g.PrtDocChart.PrinterSettings))
                Fire(g, "PrtDocChart_PrintPage", e)
                ' Read after each page, the label shows the page the handler moved on to, not the
                ' one just drawn.
                labels.Add(g.LblPage.Text)
            Loop While e.HasMorePages
        End Using
        Return labels
    End Function

    <Fact>
    Public Sub FileManagementShowsTheLogAsThreeLinesWithPowerFailsEmpty()
        ' The log is saved to the data folder and then opened from the file manager's list, so the
        ' graph is reached through that screen's own button.
        Ui(Sub()
               SetLog(2)
               Directory.CreateDirectory("C:\VS_DSP\Data")
               Save_LogData(Path.Combine("C:\VS_DSP\Data", "a.csv"), LogFileInfo, MeasureData)
               Dim f As New FrmFilemanage
               f.Show()
               f.LstDataFile.SelectedIndex = 0
               Dim series As List(Of Series) = Nothing, labels As String() = Nothing, min As Double, max As Double
               ' The graph form's values are captured in this callback, registered before the
               ' click that opens the form, and the form is closed there.
               OnForm("FrmDispGraph", Sub(w)
                                          Dim g = CType(w, FrmDispGraph)
                                          series = g.Chart1.Series.ToList
                                          labels = {g.LblFileName.Text, g.LblStartDateTime.Text, g.LblLogInterval.Text, g.LblPage.Text, CStr(g.BtnDataInfo.Visible)}
                                          min = AxisX(g).Minimum : max = AxisX(g).Maximum
                                          g.Close()
                                      End Sub)
               Fire(f, "BtnDispGraph_Click")
               ' The default span is one hour; the last of the 121 records falls exactly on the
               ' two-hour mark, which needs a third page, hence 1 / 3.
               Assert.Equal({"a.csv", "2026年12月01日 10時03分27秒", "60秒", "1 / 3", "True"}, labels)
               Assert.Equal(Start.ToOADate, min, 9)
               ' A page's maximum is its start plus the span plus half a second.
               Assert.Equal(Start.AddHours(1).AddSeconds(0.5).ToOADate, max, 9)
               Assert.Equal({"風速", "温度", "湿度"}, series.Select(Function(s) s.Name))
               ' Wind speed sits on the primary axis; temperature and humidity share the secondary
               ' one.
               Assert.Equal(New AxisType() {AxisType.Primary, AxisType.Secondary, AxisType.Secondary}, series.Select(Function(s) s.YAxisType).ToArray)
               Assert.Equal({Color.Green, Color.Red, Color.Cyan}, series.Select(Function(s) s.Color))
               Dim velo = series(0).Points
               ' One point per record, the power-fail records included.
               Assert.Equal(121, velo.Count)
               Assert.Equal(Start.AddMinutes(4).ToOADate, velo(4).XValue, 9)
               Assert.Equal({1.0, 4.0}, {velo(1).YValues(0), velo(4).YValues(0)})
               ' Records 2 and 3 are empty points on wind speed, and humidity's point 3 is empty
               ' too, so a power fail blanks every series.
               Assert.Equal({False, False, True, True, False}, velo.Take(5).Select(Function(p) p.IsEmpty))
               Assert.True(series(2).Points(3).IsEmpty)
               Assert.Equal(20.5, series(1).Points(5).YValues(0))
           End Sub)
    End Sub

    <Fact>
    Public Sub TimeSpanSetsPagesAndPagingMovesTheAxis()
        Ui(Sub()
               Dim g = Graph(9.5)
               ' With the four-hour span, 570 minutes of data give pages starting at 0, 4 and 8
               ' hours.
               g.CboTimeAxis.SelectedIndex = 1                      '4時間: 9時間 → 3ページ
               Assert.Equal("1 / 3", g.LblPage.Text)
               ' Labels every 1/36 of a day, that is every 40 minutes, six across a four-hour
               ' page.
               Assert.Equal(1 / 36, AxisX(g).LabelStyle.Interval, 9)
               Fire(g, "BtnPage_Next_Click")
               Assert.Equal("2 / 3", g.LblPage.Text)
               Assert.Equal(Start.AddHours(4).ToOADate, AxisX(g).Minimum, 9)
               Assert.Equal(Start.AddHours(8).AddSeconds(0.5).ToOADate, AxisX(g).Maximum, 9)
               Fire(g, "BtnPage_Last_Click")
               ' Next on the last page stays on page 3, so paging stops at the end.
               Fire(g, "BtnPage_Next_Click")
               Assert.Equal("3 / 3", g.LblPage.Text)
               Assert.Equal(Start.AddHours(8).ToOADate, AxisX(g).Minimum, 9)
               Fire(g, "BtnPage_Prev_Click")
               Assert.Equal("2 / 3", g.LblPage.Text)
               Fire(g, "BtnPage_First_Click")
               Assert.Equal(Start.ToOADate, AxisX(g).Minimum, 9)
               ' The 24-hour span holds all 9.5 hours on one page, and the maximum still lies a
               ' day past the start.
               g.CboTimeAxis.SelectedIndex = 4                      '24時間: 1ページ
               Assert.Equal("1 / 1", g.LblPage.Text)
               Assert.Equal(Start.AddDays(1).AddSeconds(0.5).ToOADate, AxisX(g).Maximum, 9)
           End Sub)
    End Sub

    <Fact>
    Public Sub VelocityScaleSetsTheLeftAxis()
        Ui(Sub()
               Dim g = Graph(1)
               g.CboVeloAxis.SelectedIndex = 2                      '2m/sec
               ' Only the left axis follows the velocity choice: 0 to 2 in steps of 0.5.
               With g.Chart1.ChartAreas(0).AxisY
                   Assert.Equal({0, 2, 0.5}, {.Minimum, .Maximum, .Interval})
               End With
               ' The right axis keeps its maximum of 100.
               Assert.Equal(100.0, g.Chart1.ChartAreas(0).AxisY2.Maximum)
           End Sub)
    End Sub

    <Fact>
    Public Sub PrintingMakesOnePagePerGraphPageWithinTheRange()
        Ui(Sub()
               Dim g = Graph(3.5)                                   '1時間: 4ページ
               ' Page 2 is on screen when printing starts.
               Fire(g, "BtnPage_Next_Click")
               OnForm("prtPreview", Sub(p) p.Close())               'Mono のプレビューは印刷機が無いと空のまま
               Fire(g, "BtnPrint_Click")
               Dim ps = g.PrtDocChart.PrinterSettings
               ' By default all four pages are offered and all four selected.
               Assert.Equal({1, 4, 1, 4}, {ps.MinimumPage, ps.MaximumPage, ps.FromPage, ps.ToPage})
               ' Four entries mean four pages printed: after pages 1 to 3 the label moves to 2, 3
               ' and 4, and after page 4 it shows page 2 again.
               Assert.Equal({"2 / 4", "3 / 4", "4 / 4", "2 / 4"}, PrintAll(g))     '最後は印刷前のページへ戻る
               ps.PrintRange = PrintRange.SomePages
               ps.FromPage = 2 : ps.ToPage = 3
               ' Only pages 2 and 3 print, two entries, and the view again ends on page 2.
               Assert.Equal({"3 / 4", "2 / 4"}, PrintAll(g))
               ' Page 2's axis starts one hour in, so the axis was put back along with the label.
               Assert.Equal(Start.AddHours(1).ToOADate, AxisX(g).Minimum, 9)
               ' Printing all pages again from the preview, where page 2 is shown: page 1 is drawn on its own axis.
               ps.PrintRange = PrintRange.AllPages
               Fire(g, "PrtDocChart_BeginPrint", New PrintEventArgs)
               Assert.Equal(Start.ToOADate, AxisX(g).Minimum, 9)
           End Sub)
    End Sub

    <Fact>
    Public Sub InfoEditInRangeRedrawsAndOutOfRangeIsRefused()
        Ui(Sub()
               Dim g = Graph(1)
               Fire(g, "BtnDataInfo_Click")
               Dim info = Global.VS_DSP.My.MyProject.Forms.FrmDataInfo
               Dim grid = info.DgvMeasureData
               ' Column 2 of row 5 is wind speed; moving the current cell to the next column
               ' commits the typed text.
               grid.CurrentCell = grid(2, 5)
               grid.EditingControl.Text = "7.25"
               grid.CurrentCell = grid(3, 5)
               Assert.Equal(7.25F, EditMeasureData(5).Velo)
               ' The edit reaches the edit copy, column 1 of the graph's data table and the chart
               ' point, while MeasureData keeps record 5's original 5 (5 Mod 10).
               Assert.Equal(7.25F, CSng(Graph_DataSet.Tables(0).Rows(5)(1)))
               Assert.Equal(7.25, g.Chart1.Series("風速").Points(5).YValues(0))
               Assert.Equal(5.0F, MeasureData(5).Velo)
               ' 101 typed into the temperature column is out of range: one message, and both the
               ' edit copy and the chart keep 20.5.
               grid.EditingControl.Text = "101"
               grid.CurrentCell = grid(4, 5)
               Assert.Equal({"入力値が範囲外です。"}, Messages)
               Assert.Equal(20.5F, EditMeasureData(5).Temp)
               Assert.Equal(20.5, g.Chart1.Series("温度").Points(5).YValues(0))
           End Sub)
    End Sub

    <Fact>
    Public Sub FileInfoPrintsOnOnePageWrappingLongComments()
        Ui(Sub()
               SetLog(1)
               LogFileInfo.Comment = {"短い", New String("あ"c, 40)}
               Directory.CreateDirectory("C:\VS_DSP\Data")
               Dim f As New FrmFilemanage
               f.Show()
               ' The preview is closed as soon as it opens, and the page handler is then fired
               ' directly onto a bitmap.
               OnForm("prtPreView", Sub(p) p.Close())
               Fire(f, "BtnPrint_Click")
               Using bmp As New Bitmap(850, 1100), gr = Graphics.FromImage(bmp)
                   ' A new bitmap starts as transparent black, whose red value would count as ink
                   ' everywhere, so it is cleared to white first.
                   gr.Clear(Color.White)
                   Dim e As New PrintPageEventArgs(gr, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New PageSettings)
                   Fire(f, "PrtFileDoc_PrintPage", e)
                   ' Everything fits on a single page, the wrapped comment included.
                   Assert.False(e.HasMorePages)
                   ' 場所・記録者・備考 3 行（40 字は 2 行に折り返す）・開始・終了・間隔で 8 行: 最後の行は 7 行分下から始まる
                   Dim lineHeight = New Font("ＭＳ ゴシック", 16).GetHeight(gr)
                   ' Scans rows from the bottom up for the first one with any pixel whose red
                   ' value is below 128, giving the lowest row of dark ink.
                   Dim lastInk = Enumerable.Range(0, 1100).Reverse.First(Function(y) Enumerable.Range(0, 850).Any(Function(x) bmp.GetPixel(x, y).R < 128))
                   ' The last line spans 7 to 8 line heights below the top margin at 100; its
                   ' lowest ink must lie between the middle of that line and half a line past its
                   ' end.
                   Assert.InRange(lastInk, 100 + 7.5 * lineHeight, 100 + 8.5 * lineHeight)
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub PreviewPrintButtonOpensThePrinterDialogOncePerClick()
        Ui(Sub()
               SetLog(1)
               Directory.CreateDirectory("C:\VS_DSP\Data")
               Dim f As New FrmFilemanage
               f.Show()
               ' Counts the printer dialogs opened across both previews.
               Dim asked = 0
               For i = 1 To 2                                       '2 回目のプレビューでもボタン 1 回に 1 度だけ
                   OnForm("prtPreView", Sub(p)
                                            Dim bar = p.Controls.OfType(Of ToolBar).First   'Mono のプレビューのツールバー
                                            ' Registered inside the preview callback, so it
                                            ' catches only the dialog that this toolbar click
                                            ' opens.
                                            OnForm("", Sub(d)                           'Mono のプリンタ選択画面には名前が無い
                                                           asked += 1
                                                           d.Close()
                                                       End Sub)
                                            ' OnButtonClick is protected, so it is called through
                                            ' reflection to click the first toolbar button as a
                                            ' user would.
                                            GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                                            p.Close()
                                        End Sub)
                   Fire(f, "BtnPrint_Click")
               Next
               ' Two clicks over two previews must give exactly two dialogs, so the second preview
               ' does not add a dialog for the first one.
               Assert.Equal(2, asked)
           End Sub)
    End Sub
End Class
