' Shows one loaded log file as a time chart of wind speed on the left axis and temperature and
' humidity on the right axis, and prints it. The measurement array is copied into a DataSet that
' the chart binds to. The X axis is paged: the time-span combo sets the window width, the page
' index shifts the window's start from the log start time, and every change of page or span must
' go through AxisX_Min_Update so that the axis maximum follows the new minimum. Printing walks the
' same pages, advancing the axis once per printed page, and then restores the page that was shown
' before.
Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Public Class FrmDispGraph
    ''' <summary>
    ''' Set to True once the dataset and chart are built.
    ''' </summary>
    Private FormLoadFlag As Boolean
    ''' <summary>
    ''' Backing field for Page, a zero-based page index whose upper bound is Page_Max.
    ''' </summary>
    Private myPage As Integer
    ''' <summary>
    ''' Backing field for Page_Max, the last zero-based page index rather than a page count.
    ''' </summary>
    Private myPage_Max As Integer
    ''' <summary>
    ''' Page shown when printing started, restored after the last printed page.
    ''' </summary>
    Private PrintStartPage As Integer
    ''' <summary>
    ''' Raises ButtonClick only when PrtPreview_Load finds a legacy ToolBar instead of a ToolStrip.
    ''' </summary>
    Private WithEvents PrtToolBar As ToolBar                                'Mono のプレビューのツールバー

    Private Sub FrmDispGraph_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoadFlag = False

        ' The data-info button and its label appear only when the form is opened from file
        ' management.
        Select Case modData.GraphParentForm
            Case UserDefine.enumFORM.FORM_MAIN      '親がメイン画面の場合

                BtnDataInfo.Visible = False
                LblDataInfoTitle.Visible = False

            Case UserDefine.enumFORM.FORM_FILE_MANAGE   'ファイル管理の場合

                BtnDataInfo.Visible = True
                LblDataInfoTitle.Visible = True


        End Select

        ' Header labels come from the shared log file info, which must be loaded before this form
        ' opens.
        LblFileName.Text = modData.LogFileInfo.FileName                 'ファイル名
        LblStartDateTime.Text = modData.LogFileInfo.LogFileData.StartDateTime.ToString(LOGFILE_DATETIME_FORMAT)
        LblEndDateTime.Text = modData.LogFileInfo.LogFileData.EndDateTime.ToString(LOGFILE_DATETIME_FORMAT)
        LblLogInterval.Text = modData.LogFileInfo.LogFileData.LogInterval.ToString(LOG_INTERVAL_FORMAT) & "秒"

        '-----<　データセットを作成する　>-----
        modData.Graph_DataSet = GetData()

        '------<　グラフの初期化を行う　>-----
        Init_Graph()

        ' The dataset must exist before Init_Graph, because Init_Graph creates one series per data
        ' column.
        FormLoadFlag = True                                             'フラグON

        ' Setting SelectedIndex from its initial unselected state raises SelectedIndexChanged,
        ' which applies the axis scales. The time-axis handler also computes Page_Max and
        ' positions the X axis.
        CboVeloAxis.SelectedIndex = 0                                   '風速軸のコンボインデックスを０に設定
        CboTimeAxis.SelectedIndex = 0                                   '時間軸のコンボインデックスを０に設定
        Page = 0                                                        '表示ページを０にする
        ' Setting Page_Max resets the page to 0 and refreshes the page label.
        Page_Max = Get_GraphPageCount()                                '表示データ数からの最大ページ数

    End Sub



    Private Sub FrmDispGraph_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
    End Sub

    '印刷ボタンを押したときの処理
    Private Sub BtnPrint_Click(sender As Object, e As EventArgs) Handles BtnPrint.Click
        ' Pages are zero-based internally, so the print range shown to the user is 1 to Page_Max +
        ' 1.
        PrintStartPage = Page                                               '最後の印刷開始時のページを保存
        Page = 0                                                            '表示ページを０にする
        ' Rebuilds the X range for page 0. BeginPrint will do the same again for each print run.
        AxisX_Min_Update()

        PrtDocChart.DefaultPageSettings.Landscape = True
        If PrtDocChart.PrinterSettings.SupportsColor Then
            PrtDocChart.DefaultPageSettings.Color = True
        End If
        PrtDocChart.PrinterSettings.MinimumPage = 1
        ' Example: with Page_Max = 6 the dialog offers pages 1 to 7.
        PrtDocChart.PrinterSettings.MaximumPage = Page_Max + 1
        PrtDocChart.PrinterSettings.FromPage = 1
        PrtDocChart.PrinterSettings.ToPage = Page_Max + 1


        PrtPreview.Document = PrtDocChart
        ' The preview always opens on its first page.
        PrtPreview.PrintPreviewControl.StartPage = 0
        PrtPreview.ShowDialog()

    End Sub

    Private Sub BtnDataInfo_Click(sender As Object, e As EventArgs) Handles BtnDataInfo.Click
        '-----< 測定情報をフロントさせる >-----
        FrmDataInfo.Show()
        ' Uses the default instance of FrmDataInfo, so repeated clicks bring the same window
        ' forward.
        FrmDataInfo.BringToFront()

    End Sub

    Private Sub BtnReturn_Click(sender As Object, e As EventArgs) Handles BtnReturn.Click
        ' Closing the info window here keeps it from outliving the graph it belongs to.
        If FrmDataInfo.Created Then                         '測定情報が作成されていれば閉じる。
            FrmDataInfo.Close()
        End If
        Me.Close()

    End Sub

    '-----<グラフの初期化を行う>-----
    Private Sub Init_Graph()
        ' Rebuilds titles, legends, series and all three axes from scratch, then binds the chart
        ' to a view of table 0.
        Dim SeriesNo As Integer
        Dim SeriesName As String
        Dim iView As DataView
        Dim MyChart As Chart

        iView = New DataView(modData.Graph_DataSet.Tables(0))

        MyChart = Chart1
        MyChart.Titles.Clear()
        MyChart.Series.Clear()
        MyChart.Legends.Clear()

        '-----< データソースの確定 >-----
        MyChart.DataSource = iView

        '-----< 軸ラベルの表示 >-----
        MyChart.Titles.Add("Y_Axis")            '***軸ラベル
        ' The two titles serve as unit captions placed over the left and right axes.
        MyChart.Titles.Add("Y2_Axis")           '***右軸ラベル

        MyChart.Titles(0).Alignment = ContentAlignment.TopLeft
        MyChart.Titles(0).DockingOffset = 5
        MyChart.Titles(0).Text = "【m/sec】"

        MyChart.Titles(1).Alignment = ContentAlignment.TopRight
        MyChart.Titles(1).DockingOffset = 0
        MyChart.Titles(1).Text = "【℃／%rh】"

        With MyChart.ChartAreas("ChartArea1")
            .InnerPlotPosition.Auto = True
        End With

        '-----< 外枠の設定 >-----
        MyChart.BorderlineDashStyle = ChartDashStyle.Solid
        MyChart.BorderlineWidth = 1
        MyChart.BorderlineColor = Color.Black
        MyChart.ChartAreas(0).BorderDashStyle = ChartDashStyle.Solid
        MyChart.ChartAreas(0).BorderWidth = 2
        MyChart.ChartAreas(0).BorderColor = Color.DimGray

        '-----< 凡例の設定 >-----
        MyChart.Legends.Add("Legend1")
        MyChart.Legends.Add("Legend2")

        '-----< シリーズ(風速、温度、湿度）の設定 >-----
        For SeriesNo = 1 To modData.Graph_DataSet.Tables(0).Columns.Count - 1
            ' Column 0 holds the X values, so series start at column 1. Each series is named after
            ' its column, and the Select Case below depends on those exact names.
            SeriesName = modData.Graph_DataSet.Tables(0).Columns(SeriesNo).ColumnName
            Chart1.Series.Add(SeriesName)
            With Chart1.Series(SeriesName)
                .XValueMember = modData.Graph_DataSet.Tables(0).Columns(0).ColumnName        'X軸の名前を日付にする
                .XValueType = ChartValueType.DateTime                                        'X軸の種類を設定
                ' With IsXValueIndexed False, points are placed by their real time stamps, so
                ' samples that are far apart in time stay far apart on the chart.
                .IsXValueIndexed = False
                .XAxisType = AxisType.Primary                                                'X軸はプライマリ
                .YValueMembers = SeriesName                                                  'y軸の名前を設定する

                ' Wind speed uses the left axis. Temperature and humidity share the right axis,
                ' which runs from -20 to 100.
                Select Case SeriesName
                    Case "風速"                                                         '風速の場合

                        '-----< チャートタイプ > -----
                        .ChartType = SeriesChartType.FastLine
                        '-----< y軸チャートタイプ > -----
                        .YAxisType = AxisType.Primary
                        '-----< 色 > -----
                        .Color = Color.Green
                        '-----< 線の太さ > -----
                        .BorderWidth = 1
                    Case "温度"
                        '-----< チャートタイプ > -----
                        .ChartType = SeriesChartType.FastLine
                        '-----< y軸チャートタイプ > -----
                        .YAxisType = AxisType.Secondary
                        '-----< 色 > -----
                        .Color = Color.Red
                        '-----< 線の太さ > -----
                        .BorderWidth = 1
                    Case "湿度"
                        '-----< チャートタイプ > -----
                        .ChartType = SeriesChartType.FastLine
                        '-----< y軸チャートタイプ > -----
                        .YAxisType = AxisType.Secondary
                        '-----< 色 > -----
                        .Color = Color.Cyan
                        '-----< 線の太さ > -----
                        .BorderWidth = 1
                End Select

                ' All series go into Legend1. Legend2 is disabled later.
                .Legend = "Legend1"                             '凡例の設定
            End With

        Next
        '***Ｘ軸周り*****

        With MyChart.ChartAreas(0).AxisX
            .Title = ""
            .LineDashStyle = ChartDashStyle.Solid
            .LineColor = Color.DarkGray
            .LineWidth = 2

            ' OLE Automation dates count in days, so 1 / 24 is one hour. The first window covers
            ' the first hour of the log.
            .Minimum = modData.LogFileInfo.LogFileData.StartDateTime.ToOADate
            .Maximum = .Minimum + (1 / 24)
            .LabelStyle.IsEndLabelVisible = True

            .Interval = 0
            .IntervalType = DateTimeIntervalType.Auto
            .IntervalOffset = 0
            .IntervalOffsetType = DateTimeIntervalType.Auto
            .IsMarginVisible = False

            '-----< 主目盛>-----
            .MajorGrid.Enabled = True
            .MajorTickMark.Enabled = True
            .MajorTickMark.LineColor = Color.White
            .MajorTickMark.LineWidth = 5

            .MajorGrid.LineColor = Color.Gray
            .MajorGrid.LineWidth = 2
            ' A major grid line every hour (1 / 24), a minor one every 10 minutes (1 / 144), and
            ' labels every 20 minutes (1 / 72). AxisX_Max_Update replaces these values whenever
            ' the time combo changes.
            .MajorGrid.Interval = 1 / 24
            .MajorGrid.IntervalType = DateTimeIntervalType.Auto
            .MajorGrid.IntervalOffset = 0
            .MajorGrid.IntervalOffsetType = DateTimeIntervalType.Auto

            '-----< 副目盛 >
            .MinorGrid.Enabled = True
            .MinorTickMark.Enabled = False
            .MinorGrid.LineColor = Color.Gray
            .MinorGrid.LineWidth = 1
            .MinorGrid.Interval = 1 / 144
            .MinorGrid.IntervalType = DateTimeIntervalType.Auto
            .MinorGrid.IntervalOffset = 0
            .MinorGrid.IntervalOffsetType = DateTimeIntervalType.Auto

            '-----< 目盛りラベル >-----
            .LabelStyle.Interval = 1 / 72
            .LabelStyle.IntervalType = DateTimeIntervalType.Auto
            .LabelStyle.IntervalOffset = 0
            .LabelStyle.IntervalOffsetType = DateTimeIntervalType.Auto
            .LabelStyle.Format = GRAPH_DATETIME_FORMAT

        End With

        '***Ｙ軸の設定（左軸）*****
        With MyChart.ChartAreas(0).AxisY
            .Title = ""                 '軸のタイトルを消す

            '***<軸の設定>
            .LineDashStyle = ChartDashStyle.Solid
            .LineColor = Color.DimGray
            .LineWidth = 2
            .IsMarginVisible = False

            '-----< 主目盛 >-----
            .MajorGrid.Enabled = False
            .MajorGrid.LineColor = Color.Black
            .MajorGrid.Interval = 2
            .MajorGrid.LineWidth = 1

            '-----< 主目盛 >-----
            .MajorTickMark.Enabled = True
            .MajorTickMark.TickMarkStyle = TickMarkStyle.InsideArea       '目盛の形
            .MajorTickMark.LineColor = Color.Black
            .MajorTickMark.LineWidth = 1

            '-----< 副目盛>-----
            .MinorGrid.Enabled = True
            .MinorTickMark.Enabled = True
            .MinorTickMark.TickMarkStyle = TickMarkStyle.InsideArea       '目盛の形
            .MinorTickMark.LineColor = Color.Gray
            .MinorTickMark.Interval = 1
            .MinorTickMark.LineWidth = 1

            '-----< 軸の幅の設定 >
            .Maximum = 10
            ' The starting scale is 0 to 10, which matches combo index 0.
            ' CboVeloAxis_SelectedIndexChanged overwrites it.
            .Minimum = 0
            .Interval = .MajorGrid.Interval

            .ScrollBar.Enabled = False
        End With

        '***<Y2　軸の設定>-----
        With MyChart.ChartAreas(0).AxisY2
            .Title = ""     '軸タイトルを消す
            .TitleAlignment = StringAlignment.Center
            .TextOrientation = TextOrientation.Horizontal

            '***<軸の設定>
            .LineDashStyle = ChartDashStyle.Solid
            .LineColor = Color.DimGray
            .LineWidth = 2
            .IsMarginVisible = False

            '-----< 主目盛>-----
            .MajorGrid.Enabled = False
            '***<主目盛の設定>
            .MajorTickMark.Enabled = True
            .MajorTickMark.LineColor = Color.Black
            .MajorTickMark.LineWidth = 1
            ' Ticks every 20 units give the marks -20, 0, 20, up to 100.
            .MajorTickMark.Interval = 20

            '-----< 副目盛>-----
            .MinorGrid.Enabled = False
            .MinorTickMark.Enabled = False      '副目盛は使用しない

            .Maximum = 100
            .Minimum = -20
            .Interval = 20

            .ScrollBar.Enabled = False
        End With

        ' Manual position in chart percentages: a band 54 wide and 5 high, starting 20 from the
        ' left and 5 from the top.
        With MyChart.Legends("Legend1")
            .Alignment = StringAlignment.Center
            .Docking = Docking.Top
            .Position.Auto = False
            .Position.Height = 5.0
            .Position.Width = 54
            .Position.X = 20
            .Position.Y = 5.0
        End With
        MyChart.Legends("Legend2").Enabled = False


        ' Reads the bound DataView now, so later changes to Graph_DataSet appear only after
        ' another DataBind.
        MyChart.DataBind()

    End Sub

    '-----< チャート表示値の取得>-----

    Private Function GetData() As DataSet
        ' Builds a one-table DataSet with one row per element of MeasureData, where column 0 is
        ' the time stamp and columns 1 to 3 are wind speed, temperature and humidity as Single.
        Dim TmpDataSet As DataSet
        Dim TmpDataTable As DataTable
        Dim Tmp_DataRow As DataRow
        Dim SampleIdx As Integer
        TmpDataSet = New DataSet            '戻り値のデータセット
        TmpDataTable = New DataTable        'データセットに登録するデータテーブル

        With TmpDataTable

            '-----< コラムの追加 >-----
            .Columns.Add("MeasureDateTime", Type.GetType("System.DateTime"))    '測定日時
            ' These column names become series names and legend text, and Init_Graph matches on
            ' them.
            .Columns.Add("風速", Type.GetType("System.Single"))             '風速
            .Columns.Add("温度", Type.GetType("System.Single"))             '温度
            .Columns.Add("湿度", Type.GetType("System.Single"))             '湿度

        End With
        TmpDataSet.Tables.Add(TmpDataTable)

        ' UBound makes the loop run over every sample, from index 0 to the last one.
        For SampleIdx = 0 To UBound(modData.MeasureData)
            '-----< データの数だけセットする >-----
            Tmp_DataRow = TmpDataSet.Tables(0).NewRow
            Tmp_DataRow(0) = modData.MeasureData(SampleIdx).MeasureDateTime
            ' When PowerFail is nonzero, the row keeps only its time stamp. Its three value cells
            ' stay DBNull, so that sample has no plotted values.
            If modData.MeasureData(SampleIdx).PowerFail = 0 Then
                Tmp_DataRow(1) = modData.MeasureData(SampleIdx).Velo
                Tmp_DataRow(2) = modData.MeasureData(SampleIdx).Temp
                Tmp_DataRow(3) = modData.MeasureData(SampleIdx).Humi
            End If
            TmpDataSet.Tables(0).Rows.Add(Tmp_DataRow)
        Next
        Return TmpDataSet
    End Function


    ''' <summary>
    ''' Maps the wind-axis combo to a left-axis range from 0 to MajorMax, with labels, interval and
    ''' minor grid every MinorMax. Example: index 2 gives 0 to 2 m/sec with a step of 0.5.
    ''' </summary>
    Private Sub CboVeloAxis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboVeloAxis.SelectedIndexChanged
        Dim MajorMax As Double
        Dim MinorMax As Double

        Chart1.ChartAreas(0).AxisX.LineColor = Color.DimGray
        Select Case CboVeloAxis.SelectedIndex
            Case 0
                MajorMax = 10
                MinorMax = 2
            Case 1
                MajorMax = 5
                MinorMax = 1
            Case 2
                MajorMax = 2
                MinorMax = 0.5
            Case 3
                MajorMax = 1
                MinorMax = 0.2
        End Select

        With Chart1.ChartAreas(0).AxisY
            .MajorGrid.Interval = MajorMax
            .MinorGrid.Interval = MinorMax
            ' The interval follows the minor step, so on scale 1 there is a labelled value every
            ' 0.2.
            .Interval = MinorMax
            .Maximum = MajorMax
            .Minimum = 0

            .LabelStyle.Interval = MinorMax
        End With

    End Sub

    ''' <summary>
    ''' A new span changes how many pages the log needs. Setting Page_Max also resets the page to 0
    ''' before the axis is moved.
    ''' </summary>
    Private Sub CboTimeAxis_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboTimeAxis.SelectedIndexChanged
        Page_Max = Get_GraphPageCount()
        AxisX_Min_Update()
        AxisX_Max_Update()
    End Sub

    '-----<表示範囲「X軸最小」を一時間単位で更新する>-----
    '時間軸の「時間」を一時間とした場合に一時間単位で表範囲を更新する

    Private Sub AxisX_Min_Update()
        ' Sets the window start to the log start plus span × Page, in days. Example: span index 1
        ' (1 / 6 day, which is 4 hours) on page 2 starts 8 hours after the log start.
        Dim MajorMax As Double
        Select Case CboTimeAxis.SelectedIndex
            Case 0
                MajorMax = 1 / 24       '１時間
            Case 1
                MajorMax = 1 / 6        '４時間
            Case 2
                MajorMax = 1 / 3        '8時間
            Case 3
                MajorMax = 1 / 2        '12時間
            Case 4
                MajorMax = 24 / 24      '24時間
        End Select

        Chart1.ChartAreas(0).AxisX.Minimum = modData.LogFileInfo.LogFileData.StartDateTime.ToOADate + (MajorMax * Page)
        ' The maximum is derived from the new minimum, so it has to be recomputed after every
        ' change of the minimum.
        AxisX_Max_Update()

    End Sub

    '-----<表示範囲「X軸最大」を更新する>----
    Private Sub AxisX_Max_Update()
        ' Sets the window end and the grid spacing for the selected span. Combo indexes 0 to 4
        ' mean 1, 4, 8, 12 and 24 hours.
        Dim MajorMax As Double
        Dim MinorMax As Double

        Select Case CboTimeAxis.SelectedIndex
            Case 0
                MajorMax = 1 / 24       '１時間
            Case 1
                MajorMax = 1 / 6        '４時間
            Case 2
                MajorMax = 1 / 3        '8時間
            Case 3
                MajorMax = 1 / 2        '12時間
            Case 4
                MajorMax = 24 / 24      '24時間
        End Select

        ' 1 / 172800 of a day is half a second.
        MinorMax = 1 / 172800     '0.5秒

        With Chart1.ChartAreas(0).AxisX
            ' The extra half second keeps a sample or label that lies exactly on the window end
            ' inside the range. Example: a 1-hour window ends at 1 / 24 + 1 / 172800 day after its
            ' minimum.
            .Maximum = .Minimum + MajorMax + MinorMax
            .MajorGrid.Interval = MajorMax
            ' A sixth of the span separates grid lines and labels. Example: a 4-hour span gets a
            ' line every 40 minutes, and a 24-hour span gets one every 4 hours.
            .MinorGrid.Interval = MajorMax / 6
            .LabelStyle.Interval = MajorMax / 6
        End With

    End Sub

    Private Sub BtnPage_First_Click(sender As Object, e As EventArgs) Handles BtnPage_First.Click
        Page = 0
        AxisX_Min_Update()
    End Sub

    Private Sub BtnPage_Prev_Click(sender As Object, e As EventArgs) Handles BtnPage_Prev.Click
        ' Stops at page 0. Page itself only limits values from above.
        If Page > 0 Then
            Page = Page - 1
            AxisX_Min_Update()
        End If

    End Sub

    Private Sub BtnPage_Next_Click(sender As Object, e As EventArgs) Handles BtnPage_Next.Click
        ' Page_Max is the last valid index, so the last page is reachable.
        If Page < Page_Max Then
            Page = Page + 1
            AxisX_Min_Update()
        End If
    End Sub

    Private Sub BtnPage_Last_Click(sender As Object, e As EventArgs) Handles BtnPage_Last.Click
        Page = Page_Max
        AxisX_Min_Update()
    End Sub

    ''' <summary>
    ''' Returns the last zero-based page index: whole hours of the log divided by the span in hours,
    ''' rounded down, with minutes ignored. Example: a log of 1 day 3 h 30 min with a 4-hour span
    ''' gives Floor(27 / 4) = 6, so there are pages 0 to 6.
    ''' </summary>
    Private Function Get_GraphPageCount() As Integer
        Dim MajorMax As Integer
        Dim TimeHour As Integer
        Dim TimeDay As Integer

        Select Case CboTimeAxis.SelectedIndex
            Case 0      '１時間
                MajorMax = 1
            Case 1      '4時間
                MajorMax = 4
            Case 2      '8時間
                MajorMax = 8
            Case 3      '１2時間
                MajorMax = 12           '１2時間
            Case 4
                MajorMax = 1 * 24       'Pahgeは最大１日
        End Select

        With modData.LogFileInfo.LogFileData
            ' Hours holds only the hour part of the TimeSpan, so Days is added separately.
            TimeHour = .EndDateTime.Subtract(.StartDateTime).Hours
            TimeDay = .EndDateTime.Subtract(.StartDateTime).Days
            Return CInt(Math.Floor((TimeHour + (TimeDay * 24)) / MajorMax))
        End With


    End Function

    Private Property Page As Integer
        Get
            Return myPage
        End Get
        Set(value As Integer)
            ' Values above Page_Max are lowered to Page_Max. There is no lower limit here, so
            ' callers keep the value at 0 or above.
            If Page_Max < value Then
                value = Page_Max
            End If
            myPage = value
            ' The label is 1-based. Example: myPage 0 with Page_Max 6 shows "1 / 7".
            LblPage.Text = (myPage + 1).ToString & " / " & (Page_Max + 1).ToString
        End Set
    End Property

    Private Property Page_Max As Integer
        Get
            Return myPage_Max
        End Get
        Set(value As Integer)
            myPage_Max = value
            ' Changing the maximum always returns to the first page. Callers must then call
            ' AxisX_Min_Update to move the axis to match.
            myPage = 0
            LblPage.Text = (myPage + 1).ToString & " / " & (myPage_Max + 1).ToString
        End Set
    End Property

    Private Sub PrtPreview_Load(sender As Object, e As EventArgs) Handles PrtPreview.Load
        Dim MyToolStrip As ToolStrip
        Dim PrintButton_Image As Image
        Dim PrintButton As ToolStripButton
        ' On a ToolStrip-based preview, the stock print button (item 0) is swapped for one that
        ' opens the printer dialog. Otherwise, the legacy ToolBar at Controls(0) is hooked through
        ' PrtToolBar.
        MyToolStrip = TryCast(PrtPreview.Controls(1), ToolStrip)
        If MyToolStrip Is Nothing Then                                      'ツールバーが ToolStrip でない場合（Mono）はその印刷ボタンにつなぐ
            PrtToolBar = TryCast(PrtPreview.Controls(0), ToolBar)
            Exit Sub
        End If

        ' The new button reuses the stock button's image, so the toolbar still looks the same.
        PrintButton_Image = MyToolStrip.Items(0).Image

        PrintButton = New ToolStripButton
        With PrintButton
            .DisplayStyle = ToolStripItemDisplayStyle.Image
            .Image = PrintButton_Image
            .ImageTransparentColor = Color.Magenta
            .Name = "ToolStripButton1"
            .Size = New System.Drawing.Size(23, 22)
            .Text = "プリンタ選択"
        End With
        MyToolStrip.Items.RemoveAt(0)
        MyToolStrip.Items.Insert(0, PrintButton)

        ' AddHandler runs on every Load of the preview. Because a new button replaces item 0 each
        ' time, only one handler is wired to each button.
        AddHandler PrintButton.Click, AddressOf Print_Start

    End Sub

    Private Sub PrtToolBar_ButtonClick(sender As Object, e As ToolBarButtonClickEventArgs) Handles PrtToolBar.ButtonClick
        ' Only the first toolbar button, the print button, is redirected.
        If e.Button Is PrtToolBar.Buttons(0) Then Print_Start(sender, e)
    End Sub

    'プリンタ選択ボタンをクリックした時の処理
    Private Sub Print_Start(sender As Object, e As EventArgs)
        ' Shows the printer dialog with page selection enabled, using the same 1 to Page_Max + 1
        ' range as the preview.
        PrtDlg.Document = PrtDocChart
        PrtDlg.AllowSomePages = True
        PrtDlg.PrinterSettings.MinimumPage = 1
        PrtDlg.PrinterSettings.MaximumPage = Page_Max + 1
        PrtDlg.PrinterSettings.FromPage = 1
        PrtDlg.PrinterSettings.ToPage = Page_Max + 1

        If PrtDlg.ShowDialog() = DialogResult.OK Then
            ' The job name is the log file name without its extension.
            PrtDocChart.DocumentName = Path.GetFileNameWithoutExtension(modData.LogFileInfo.FileName)
            PrtDocChart.PrintController = New Printing.StandardPrintController          'Mono ではプレビュー用が残るのでプリンタ用に戻す（StatusDialog 付きにすると次のプレビューが印刷になる）
            PrtDocChart.Print()
        End If

    End Sub

    Private Sub PrtDocChart_BeginPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles PrtDocChart.BeginPrint
        ' Every print run, whether preview or printer, starts counting pages from zero, with the
        ' axis on that page.
        Page = 0                                                            '表示ページを０にする
        AxisX_Min_Update()

    End Sub

    ''' <summary>
    ''' Draws the chart for the current Page into the margin bounds, writes a centred "n / total"
    ''' line under it, then advances Page and the axis and sets HasMorePages so that PrintDocument
    ''' asks for another page.
    ''' </summary>
    Private Sub PrtDocChart_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrtDocChart.PrintPage
        Dim PageNumField As Font
        Dim PageText As String
        Dim PageFieldPosX As Integer
        Dim PageFieldPosY As Integer

        '印刷用フォント
        PageNumField = New Font("ＭＳ ゴシック", 10)

        ' BeginPrint has already set Page to 0, so on the first page of a partial range the window
        ' jumps to FromPage - 1. Example: printing pages 3 to 5 starts at Page = 2.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages Then
            '印刷ページ指定の場合

            If Page = 0 Then
                Page = e.PageSettings.PrinterSettings.FromPage - 1
                AxisX_Min_Update()
            End If
        End If

        'グラフを印刷
        Chart1.Printing.PrintPaint(e.Graphics, e.MarginBounds)


        'ページ数を印刷
        PageText = String.Format("{0} / {1}", Page + 1, Page_Max + 1)
        '印刷位置座標
        PageFieldPosX = e.MarginBounds.X + (e.MarginBounds.Width - e.Graphics.MeasureString(PageText, PageNumField).Width) / 2
        ' The page number sits one text height below the bottom margin, centred horizontally
        ' within the margins.
        PageFieldPosY = e.MarginBounds.Top + e.MarginBounds.Height + e.Graphics.MeasureString(PageText, PageNumField).Height

        e.Graphics.DrawString(PageText, PageNumField, Brushes.Black, PageFieldPosX, PageFieldPosY)
        PageNumField.Dispose()

        ' In a partial range, printing stops after page ToPage - 1. Otherwise it runs through
        ' Page_Max.
        If e.PageSettings.PrinterSettings.PrintRange = System.Drawing.Printing.PrintRange.SomePages Then
            '印刷ページ指定の場合

            If Page < (e.PageSettings.PrinterSettings.ToPage - 1) Then
                Page = Page + 1
                AxisX_Min_Update()
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                ' Both branches finish by bringing the on-screen chart back to the page shown when
                ' printing began.
                Page = PrintStartPage                                               '表示ページを元に戻す
                AxisX_Min_Update()

            End If
        Else
            '通常印刷の場合
            If Page < Page_Max Then
                Page = Page + 1
                AxisX_Min_Update()
                e.HasMorePages = True
            Else
                e.HasMorePages = False
                Page = PrintStartPage                                               '表示ページを元に戻す
                AxisX_Min_Update()
            End If

        End If

    End Sub

End Class
