<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDispGraph
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint1 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 20.0R)
        Dim DataPoint2 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 19.0R)
        Dim DataPoint3 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(2.0R, 18.0R)
        Dim DataPoint4 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(3.0R, 19.0R)
        Dim DataPoint5 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(4.0R, 21.0R)
        Dim DataPoint6 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(5.0R, 25.0R)
        Dim DataPoint7 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(6.0R, 23.0R)
        Dim DataPoint8 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(7.0R, 22.0R)
        Dim DataPoint9 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(8.0R, 20.0R)
        Dim DataPoint10 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(9.0R, 21.0R)
        Dim DataPoint11 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(10.0R, 30.0R)
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint12 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 25.0R)
        Dim DataPoint13 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 26.0R)
        Dim DataPoint14 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(2.0R, 28.0R)
        Dim DataPoint15 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(3.0R, 29.0R)
        Dim DataPoint16 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(4.0R, 33.0R)
        Dim DataPoint17 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(5.0R, 32.0R)
        Dim DataPoint18 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(6.0R, 30.0R)
        Dim DataPoint19 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(7.0R, 29.0R)
        Dim DataPoint20 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(8.0R, 28.0R)
        Dim DataPoint21 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(9.0R, 29.0R)
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim DataPoint22 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(0.0R, 30.0R)
        Dim DataPoint23 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(1.0R, 31.0R)
        Dim DataPoint24 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(2.0R, 33.0R)
        Dim DataPoint25 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(3.0R, 33.0R)
        Dim DataPoint26 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(4.0R, 32.0R)
        Dim DataPoint27 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(5.0R, 31.0R)
        Dim DataPoint28 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(6.0R, 30.0R)
        Dim DataPoint29 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(7.0R, 30.0R)
        Dim DataPoint30 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(8.0R, 33.0R)
        Dim DataPoint31 As System.Windows.Forms.DataVisualization.Charting.DataPoint = New System.Windows.Forms.DataVisualization.Charting.DataPoint(9.0R, 32.0R)
        Dim Title1 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim Title2 As System.Windows.Forms.DataVisualization.Charting.Title = New System.Windows.Forms.DataVisualization.Charting.Title()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDispGraph))
        Me.LblTimeAxisTitle = New System.Windows.Forms.Label()
        Me.CboTimeAxis = New System.Windows.Forms.ComboBox()
        Me.LblFileNameTitle = New System.Windows.Forms.Label()
        Me.LblFileName = New System.Windows.Forms.Label()
        Me.LblStartDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblStartDateTime = New System.Windows.Forms.Label()
        Me.LblEndDateTimeTitle = New System.Windows.Forms.Label()
        Me.LblEndDateTime = New System.Windows.Forms.Label()
        Me.LblLogIntervalTitle = New System.Windows.Forms.Label()
        Me.LblLogInterval = New System.Windows.Forms.Label()
        Me.LblReturnTitle = New System.Windows.Forms.Label()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.LblDataInfoTitle = New System.Windows.Forms.Label()
        Me.LblPrintTitle = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.BtnDataInfo = New System.Windows.Forms.Button()
        Me.BtnReturn = New System.Windows.Forms.Button()
        Me.GrpPage = New System.Windows.Forms.GroupBox()
        Me.LblPageTitle = New System.Windows.Forms.Label()
        Me.LblPage = New System.Windows.Forms.Label()
        Me.BtnPage_Next = New System.Windows.Forms.Button()
        Me.BtnPage_Prev = New System.Windows.Forms.Button()
        Me.BtnPage_Last = New System.Windows.Forms.Button()
        Me.BtnPage_First = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrtPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrtDlg = New System.Windows.Forms.PrintDialog()
        Me.PrtDocChart = New System.Drawing.Printing.PrintDocument()
        Me.CboVeloAxis = New System.Windows.Forms.ComboBox()
        Me.LblVeloAxisTitle = New System.Windows.Forms.Label()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpPage.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblTimeAxisTitle
        '
        Me.LblTimeAxisTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblTimeAxisTitle.Location = New System.Drawing.Point(653, 48)
        Me.LblTimeAxisTitle.Name = "LblTimeAxisTitle"
        Me.LblTimeAxisTitle.Size = New System.Drawing.Size(79, 23)
        Me.LblTimeAxisTitle.TabIndex = 4
        Me.LblTimeAxisTitle.Text = "時間軸"
        Me.LblTimeAxisTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboTimeAxis
        '
        Me.CboTimeAxis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTimeAxis.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CboTimeAxis.FormattingEnabled = True
        Me.CboTimeAxis.Items.AddRange(New Object() {"1時間", "4時間", "8時間", "12時間", "24時間"})
        Me.CboTimeAxis.Location = New System.Drawing.Point(653, 75)
        Me.CboTimeAxis.Name = "CboTimeAxis"
        Me.CboTimeAxis.Size = New System.Drawing.Size(79, 23)
        Me.CboTimeAxis.TabIndex = 5
        '
        'LblFileNameTitle
        '
        Me.LblFileNameTitle.AutoSize = True
        Me.LblFileNameTitle.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblFileNameTitle.Location = New System.Drawing.Point(19, 12)
        Me.LblFileNameTitle.Name = "LblFileNameTitle"
        Me.LblFileNameTitle.Size = New System.Drawing.Size(82, 19)
        Me.LblFileNameTitle.TabIndex = 8
        Me.LblFileNameTitle.Text = "ファイル名"
        Me.LblFileNameTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFileName
        '
        Me.LblFileName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblFileName.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblFileName.Location = New System.Drawing.Point(132, 9)
        Me.LblFileName.Name = "LblFileName"
        Me.LblFileName.Size = New System.Drawing.Size(255, 23)
        Me.LblFileName.TabIndex = 9
        Me.LblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStartDateTimeTitle
        '
        Me.LblStartDateTimeTitle.AutoSize = True
        Me.LblStartDateTimeTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblStartDateTimeTitle.Location = New System.Drawing.Point(18, 51)
        Me.LblStartDateTimeTitle.Name = "LblStartDateTimeTitle"
        Me.LblStartDateTimeTitle.Size = New System.Drawing.Size(103, 16)
        Me.LblStartDateTimeTitle.TabIndex = 10
        Me.LblStartDateTimeTitle.Text = "記録開始日時"
        Me.LblStartDateTimeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStartDateTime
        '
        Me.LblStartDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblStartDateTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblStartDateTime.Location = New System.Drawing.Point(132, 48)
        Me.LblStartDateTime.Name = "LblStartDateTime"
        Me.LblStartDateTime.Size = New System.Drawing.Size(255, 23)
        Me.LblStartDateTime.TabIndex = 11
        Me.LblStartDateTime.Text = "2021年12月31日 22時22分22秒"
        Me.LblStartDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblEndDateTimeTitle
        '
        Me.LblEndDateTimeTitle.AutoSize = True
        Me.LblEndDateTimeTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblEndDateTimeTitle.Location = New System.Drawing.Point(18, 78)
        Me.LblEndDateTimeTitle.Name = "LblEndDateTimeTitle"
        Me.LblEndDateTimeTitle.Size = New System.Drawing.Size(103, 16)
        Me.LblEndDateTimeTitle.TabIndex = 12
        Me.LblEndDateTimeTitle.Text = "記録終了日時"
        Me.LblEndDateTimeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEndDateTime
        '
        Me.LblEndDateTime.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblEndDateTime.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblEndDateTime.Location = New System.Drawing.Point(132, 75)
        Me.LblEndDateTime.Name = "LblEndDateTime"
        Me.LblEndDateTime.Size = New System.Drawing.Size(255, 23)
        Me.LblEndDateTime.TabIndex = 13
        Me.LblEndDateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblLogIntervalTitle
        '
        Me.LblLogIntervalTitle.AutoSize = True
        Me.LblLogIntervalTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLogIntervalTitle.Location = New System.Drawing.Point(412, 51)
        Me.LblLogIntervalTitle.Name = "LblLogIntervalTitle"
        Me.LblLogIntervalTitle.Size = New System.Drawing.Size(71, 16)
        Me.LblLogIntervalTitle.TabIndex = 14
        Me.LblLogIntervalTitle.Text = "記録間隔"
        Me.LblLogIntervalTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblLogInterval
        '
        Me.LblLogInterval.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblLogInterval.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblLogInterval.Location = New System.Drawing.Point(415, 75)
        Me.LblLogInterval.Name = "LblLogInterval"
        Me.LblLogInterval.Size = New System.Drawing.Size(69, 23)
        Me.LblLogInterval.TabIndex = 15
        Me.LblLogInterval.Text = "5秒"
        Me.LblLogInterval.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblReturnTitle
        '
        Me.LblReturnTitle.Location = New System.Drawing.Point(938, 70)
        Me.LblReturnTitle.Name = "LblReturnTitle"
        Me.LblReturnTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblReturnTitle.TabIndex = 20
        Me.LblReturnTitle.Text = "戻る"
        Me.LblReturnTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Chart1
        '
        Me.Chart1.BorderlineColor = System.Drawing.Color.Black
        Me.Chart1.BorderlineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
        ChartArea1.AxisX.Interval = 120.0R
        ChartArea1.AxisX.IsMarksNextToAxis = False
        ChartArea1.AxisX.LabelStyle.Format = "dd日 HH:mm:ss"
        ChartArea1.AxisX.LabelStyle.Interval = 0.0R
        ChartArea1.AxisX.LabelStyle.IntervalOffset = 0.0R
        ChartArea1.AxisX.LabelStyle.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.LabelStyle.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Seconds
        ChartArea1.AxisX.LineColor = System.Drawing.Color.DimGray
        ChartArea1.AxisX.LineWidth = 2
        ChartArea1.AxisX.MajorGrid.Interval = 720.0R
        ChartArea1.AxisX.MajorGrid.IntervalOffset = 0.0R
        ChartArea1.AxisX.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisX.MajorGrid.LineWidth = 2
        ChartArea1.AxisX.MajorTickMark.LineColor = System.Drawing.Color.White
        ChartArea1.AxisX.MajorTickMark.Size = 5.0!
        ChartArea1.AxisX.MaximumAutoSize = 50.0!
        ChartArea1.AxisX.MinorGrid.Enabled = True
        ChartArea1.AxisX.MinorGrid.Interval = 120.0R
        ChartArea1.AxisX.ScaleBreakStyle.BreakLineStyle = System.Windows.Forms.DataVisualization.Charting.BreakLineStyle.Straight
        ChartArea1.AxisX.ScaleBreakStyle.Enabled = True
        ChartArea1.AxisX.ScaleBreakStyle.StartFromZero = System.Windows.Forms.DataVisualization.Charting.StartFromZero.Yes
        ChartArea1.AxisX.ScaleView.Zoomable = False
        ChartArea1.AxisX.ScrollBar.ButtonColor = System.Drawing.Color.Silver
        ChartArea1.AxisX.ScrollBar.ButtonStyle = System.Windows.Forms.DataVisualization.Charting.ScrollBarButtonStyles.SmallScroll
        ChartArea1.AxisX.ScrollBar.Enabled = False
        ChartArea1.AxisX.ScrollBar.Size = 20.0R
        ChartArea1.AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.[False]
        ChartArea1.AxisY.InterlacedColor = System.Drawing.Color.Red
        ChartArea1.AxisY.Interval = 2.0R
        ChartArea1.AxisY.LabelStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ChartArea1.AxisY.LineDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.DashDot
        ChartArea1.AxisY.MajorGrid.Enabled = False
        ChartArea1.AxisY.MajorGrid.Interval = 0.0R
        ChartArea1.AxisY.MajorGrid.IntervalOffset = 0.0R
        ChartArea1.AxisY.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisY.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisY.MajorGrid.LineColor = System.Drawing.Color.Red
        ChartArea1.AxisY.MajorGrid.LineWidth = 2
        ChartArea1.AxisY.MajorTickMark.Interval = 20.0R
        ChartArea1.AxisY.Maximum = 10.0R
        ChartArea1.AxisY.Minimum = 0.0R
        ChartArea1.AxisY.ScrollBar.Enabled = False
        ChartArea1.AxisY2.Interval = 20.0R
        ChartArea1.AxisY2.MajorGrid.Enabled = False
        ChartArea1.AxisY2.MajorGrid.Interval = 0.0R
        ChartArea1.AxisY2.MajorGrid.IntervalOffset = 0.0R
        ChartArea1.AxisY2.MajorGrid.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisY2.MajorGrid.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Auto
        ChartArea1.AxisY2.MajorGrid.LineWidth = 2
        ChartArea1.AxisY2.MajorTickMark.Interval = 20.0R
        ChartArea1.AxisY2.Maximum = 100.0R
        ChartArea1.AxisY2.Minimum = -20.0R
        ChartArea1.AxisY2.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Horizontal
        ChartArea1.BorderColor = System.Drawing.Color.DimGray
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Solid
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Alignment = System.Drawing.StringAlignment.Center
        Legend1.Docking = System.Windows.Forms.DataVisualization.Charting.Docking.Top
        Legend1.MaximumAutoSize = 100.0!
        Legend1.Name = "Legend1"
        Legend1.Position.Auto = False
        Legend1.Position.Height = 4.8!
        Legend1.Position.Width = 54.0!
        Legend1.Position.X = 20.0!
        Legend1.Position.Y = 5.0!
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(12, 119)
        Me.Chart1.Name = "Chart1"
        Series1.BackHatchStyle = System.Windows.Forms.DataVisualization.Charting.ChartHatchStyle.DarkDownwardDiagonal
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series1.Color = System.Drawing.Color.Green
        Series1.Legend = "Legend1"
        Series1.Name = "風速"
        Series1.Points.Add(DataPoint1)
        Series1.Points.Add(DataPoint2)
        Series1.Points.Add(DataPoint3)
        Series1.Points.Add(DataPoint4)
        Series1.Points.Add(DataPoint5)
        Series1.Points.Add(DataPoint6)
        Series1.Points.Add(DataPoint7)
        Series1.Points.Add(DataPoint8)
        Series1.Points.Add(DataPoint9)
        Series1.Points.Add(DataPoint10)
        Series1.Points.Add(DataPoint11)
        Series1.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series1.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series2.Color = System.Drawing.Color.Red
        Series2.Legend = "Legend1"
        Series2.Name = "温度"
        Series2.Points.Add(DataPoint12)
        Series2.Points.Add(DataPoint13)
        Series2.Points.Add(DataPoint14)
        Series2.Points.Add(DataPoint15)
        Series2.Points.Add(DataPoint16)
        Series2.Points.Add(DataPoint17)
        Series2.Points.Add(DataPoint18)
        Series2.Points.Add(DataPoint19)
        Series2.Points.Add(DataPoint20)
        Series2.Points.Add(DataPoint21)
        Series2.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series2.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series2.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
        Series3.Color = System.Drawing.Color.Cyan
        Series3.Legend = "Legend1"
        Series3.Name = "湿度"
        Series3.Points.Add(DataPoint22)
        Series3.Points.Add(DataPoint23)
        Series3.Points.Add(DataPoint24)
        Series3.Points.Add(DataPoint25)
        Series3.Points.Add(DataPoint26)
        Series3.Points.Add(DataPoint27)
        Series3.Points.Add(DataPoint28)
        Series3.Points.Add(DataPoint29)
        Series3.Points.Add(DataPoint30)
        Series3.Points.Add(DataPoint31)
        Series3.XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.DateTime
        Series3.YAxisType = System.Windows.Forms.DataVisualization.Charting.AxisType.Secondary
        Series3.YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.[Single]
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Series.Add(Series3)
        Me.Chart1.Size = New System.Drawing.Size(984, 501)
        Me.Chart1.TabIndex = 21
        Me.Chart1.Text = "Chart1"
        Title1.Alignment = System.Drawing.ContentAlignment.TopLeft
        Title1.DockingOffset = 5
        Title1.IsDockedInsideChartArea = False
        Title1.Name = "Y_Axis"
        Title1.Text = "【m/sec】"
        Title2.Alignment = System.Drawing.ContentAlignment.TopRight
        Title2.IsDockedInsideChartArea = False
        Title2.Name = "Y2_Axis"
        Title2.Text = "【℃／%rh】"
        Me.Chart1.Titles.Add(Title1)
        Me.Chart1.Titles.Add(Title2)
        '
        'LblDataInfoTitle
        '
        Me.LblDataInfoTitle.Location = New System.Drawing.Point(854, 70)
        Me.LblDataInfoTitle.Name = "LblDataInfoTitle"
        Me.LblDataInfoTitle.Size = New System.Drawing.Size(78, 23)
        Me.LblDataInfoTitle.TabIndex = 23
        Me.LblDataInfoTitle.Text = "測定情報"
        Me.LblDataInfoTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPrintTitle
        '
        Me.LblPrintTitle.Location = New System.Drawing.Point(798, 71)
        Me.LblPrintTitle.Name = "LblPrintTitle"
        Me.LblPrintTitle.Size = New System.Drawing.Size(50, 23)
        Me.LblPrintTitle.TabIndex = 25
        Me.LblPrintTitle.Text = "印刷"
        Me.LblPrintTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnPrint
        '
        Me.BtnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnPrint.Image = My.Resources.Resources.imgPrint
        Me.BtnPrint.Location = New System.Drawing.Point(800, 24)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(48, 43)
        Me.BtnPrint.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.BtnPrint, "グラフを印刷します")
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'BtnDataInfo
        '
        Me.BtnDataInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnDataInfo.Image = My.Resources.Resources.imgInfo
        Me.BtnDataInfo.Location = New System.Drawing.Point(870, 24)
        Me.BtnDataInfo.Name = "BtnDataInfo"
        Me.BtnDataInfo.Size = New System.Drawing.Size(48, 43)
        Me.BtnDataInfo.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.BtnDataInfo, "測定情報を表示します")
        Me.BtnDataInfo.UseVisualStyleBackColor = True
        '
        'BtnReturn
        '
        Me.BtnReturn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnReturn.Image = My.Resources.Resources.imgBack
        Me.BtnReturn.Location = New System.Drawing.Point(940, 24)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(48, 43)
        Me.BtnReturn.TabIndex = 19
        Me.ToolTip1.SetToolTip(Me.BtnReturn, "前の画面に戻ります")
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'GrpPage
        '
        Me.GrpPage.Controls.Add(Me.LblPageTitle)
        Me.GrpPage.Controls.Add(Me.LblPage)
        Me.GrpPage.Controls.Add(Me.BtnPage_Next)
        Me.GrpPage.Controls.Add(Me.BtnPage_Prev)
        Me.GrpPage.Controls.Add(Me.BtnPage_Last)
        Me.GrpPage.Controls.Add(Me.BtnPage_First)
        Me.GrpPage.Location = New System.Drawing.Point(376, 626)
        Me.GrpPage.Name = "GrpPage"
        Me.GrpPage.Size = New System.Drawing.Size(267, 66)
        Me.GrpPage.TabIndex = 26
        Me.GrpPage.TabStop = False
        '
        'LblPageTitle
        '
        Me.LblPageTitle.Location = New System.Drawing.Point(89, 14)
        Me.LblPageTitle.Name = "LblPageTitle"
        Me.LblPageTitle.Size = New System.Drawing.Size(87, 11)
        Me.LblPageTitle.TabIndex = 5
        Me.LblPageTitle.Text = "ページ"
        Me.LblPageTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPage
        '
        Me.LblPage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblPage.Location = New System.Drawing.Point(91, 31)
        Me.LblPage.Name = "LblPage"
        Me.LblPage.Size = New System.Drawing.Size(85, 23)
        Me.LblPage.TabIndex = 4
        Me.LblPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnPage_Next
        '
        Me.BtnPage_Next.Location = New System.Drawing.Point(182, 31)
        Me.BtnPage_Next.Name = "BtnPage_Next"
        Me.BtnPage_Next.Size = New System.Drawing.Size(46, 23)
        Me.BtnPage_Next.TabIndex = 3
        Me.BtnPage_Next.Text = ">"
        Me.ToolTip1.SetToolTip(Me.BtnPage_Next, "次のページを表示します")
        Me.BtnPage_Next.UseVisualStyleBackColor = True
        '
        'BtnPage_Prev
        '
        Me.BtnPage_Prev.Location = New System.Drawing.Point(39, 31)
        Me.BtnPage_Prev.Name = "BtnPage_Prev"
        Me.BtnPage_Prev.Size = New System.Drawing.Size(46, 23)
        Me.BtnPage_Prev.TabIndex = 2
        Me.BtnPage_Prev.Text = "<"
        Me.ToolTip1.SetToolTip(Me.BtnPage_Prev, "前のページを表示します")
        Me.BtnPage_Prev.UseVisualStyleBackColor = True
        '
        'BtnPage_Last
        '
        Me.BtnPage_Last.Location = New System.Drawing.Point(234, 31)
        Me.BtnPage_Last.Name = "BtnPage_Last"
        Me.BtnPage_Last.Size = New System.Drawing.Size(27, 23)
        Me.BtnPage_Last.TabIndex = 1
        Me.BtnPage_Last.Text = ">>"
        Me.ToolTip1.SetToolTip(Me.BtnPage_Last, "最後のページを表示します")
        Me.BtnPage_Last.UseVisualStyleBackColor = True
        '
        'BtnPage_First
        '
        Me.BtnPage_First.Location = New System.Drawing.Point(6, 31)
        Me.BtnPage_First.Name = "BtnPage_First"
        Me.BtnPage_First.Size = New System.Drawing.Size(27, 23)
        Me.BtnPage_First.TabIndex = 0
        Me.BtnPage_First.Text = "<<"
        Me.ToolTip1.SetToolTip(Me.BtnPage_First, "最初のページを表示します")
        Me.BtnPage_First.UseVisualStyleBackColor = True
        '
        'PrtPreview
        '
        Me.PrtPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrtPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrtPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrtPreview.Enabled = True
        Me.PrtPreview.Icon = CType(resources.GetObject("PrtPreview.Icon"), System.Drawing.Icon)
        Me.PrtPreview.Name = "prtPreview"
        Me.PrtPreview.Visible = False
        '
        'PrtDlg
        '
        Me.PrtDlg.UseEXDialog = True
        '
        'CboVeloAxis
        '
        Me.CboVeloAxis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboVeloAxis.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CboVeloAxis.FormattingEnabled = True
        Me.CboVeloAxis.Items.AddRange(New Object() {"10m/sec", "5m/sec", "2m/sec", "1m/sec"})
        Me.CboVeloAxis.Location = New System.Drawing.Point(515, 76)
        Me.CboVeloAxis.Name = "CboVeloAxis"
        Me.CboVeloAxis.Size = New System.Drawing.Size(89, 23)
        Me.CboVeloAxis.TabIndex = 27
        '
        'LblVeloAxisTitle
        '
        Me.LblVeloAxisTitle.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LblVeloAxisTitle.Location = New System.Drawing.Point(515, 48)
        Me.LblVeloAxisTitle.Name = "LblVeloAxisTitle"
        Me.LblVeloAxisTitle.Size = New System.Drawing.Size(89, 23)
        Me.LblVeloAxisTitle.TabIndex = 28
        Me.LblVeloAxisTitle.Text = "風速軸"
        Me.LblVeloAxisTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmDispGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 695)
        Me.Controls.Add(Me.CboVeloAxis)
        Me.Controls.Add(Me.LblVeloAxisTitle)
        Me.Controls.Add(Me.CboTimeAxis)
        Me.Controls.Add(Me.LblTimeAxisTitle)
        Me.Controls.Add(Me.GrpPage)
        Me.Controls.Add(Me.LblPrintTitle)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.LblDataInfoTitle)
        Me.Controls.Add(Me.BtnDataInfo)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.LblReturnTitle)
        Me.Controls.Add(Me.BtnReturn)
        Me.Controls.Add(Me.LblLogInterval)
        Me.Controls.Add(Me.LblLogIntervalTitle)
        Me.Controls.Add(Me.LblEndDateTime)
        Me.Controls.Add(Me.LblEndDateTimeTitle)
        Me.Controls.Add(Me.LblStartDateTime)
        Me.Controls.Add(Me.LblStartDateTimeTitle)
        Me.Controls.Add(Me.LblFileName)
        Me.Controls.Add(Me.LblFileNameTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDispGraph"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "グラフ表示"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpPage.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents 印刷PToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 測定値ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LblTimeAxisTitle As Label
    Friend WithEvents CboTimeAxis As ComboBox
    Friend WithEvents LblFileNameTitle As Label
    Friend WithEvents LblFileName As Label
    Friend WithEvents LblStartDateTimeTitle As Label
    Friend WithEvents LblStartDateTime As Label
    Friend WithEvents LblEndDateTimeTitle As Label
    Friend WithEvents LblEndDateTime As Label
    Friend WithEvents LblLogIntervalTitle As Label
    Friend WithEvents LblLogInterval As Label
    Friend WithEvents LblReturnTitle As Label
    Friend WithEvents BtnReturn As Button
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents BtnDataInfo As Button
    Friend WithEvents LblDataInfoTitle As Label
    Friend WithEvents BtnPrint As Button
    Friend WithEvents LblPrintTitle As Label
    Friend WithEvents GrpPage As GroupBox
    Friend WithEvents LblPage As Label
    Friend WithEvents BtnPage_Next As Button
    Friend WithEvents BtnPage_Prev As Button
    Friend WithEvents BtnPage_Last As Button
    Friend WithEvents BtnPage_First As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents LblPageTitle As Label
    Friend WithEvents PrtPreview As PrintPreviewDialog
    Friend WithEvents PrtDlg As PrintDialog
    Friend WithEvents PrtDocChart As Printing.PrintDocument
    Friend WithEvents CboVeloAxis As ComboBox
    Friend WithEvents LblVeloAxisTitle As Label
End Class
