' Stand-in for the framework's chart namespace (System.Windows.Forms.DataVisualization.Charting),
' which Mono does not implement. It declares only the types and members this program uses; the
' chart is drawn through ZedGraph. Members that are only set are kept but not drawn.
Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartNamedCollection(Of ChartArea)(Me)
        Public ReadOnly Property Legends As New ChartNamedCollection(Of Legend)(Me)
        Public ReadOnly Property Series As New ChartNamedCollection(Of Series)(Me)
        Public ReadOnly Property Titles As New ChartNamedCollection(Of Title)(Me)
        Public ReadOnly Property Printing As New PrintingManager(Me)
        ''' <summary>DataBind reads a DataView only.</summary>
        Public Property DataSource As Object
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer = 1

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        '-----< 各シリーズの点をデータソースの列から作り直す（DBNull は空の点） >-----
        Public Sub DataBind()
            ' Unlike the library's DataBind, every X value here must convert with CDate.
            ' YValueMembers names a single column rather than a comma-separated list.
            For Each s As Series In Series
                s.Points.Clear()
                For Each Row As DataRowView In CType(DataSource, DataView)
                    If IsDBNull(Row(s.YValueMembers)) Then
                        s.Points.Add(New DataPoint(CDate(Row(s.XValueMember)).ToOADate, 0) With {.IsEmpty = True})
                    Else
                        s.Points.Add(New DataPoint(CDate(Row(s.XValueMember)).ToOADate, CDbl(Row(s.YValueMembers))))
                    End If
                Next
            Next
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Draw(e.Graphics, ClientRectangle)
        End Sub

        '-----< 現在の設定で ZedGraph のペインを組み立てて描く（画面・印刷共通） >-----
        Friend Sub Draw(g As Graphics, rect As Rectangle)
            Dim Pane As New ZedGraph.GraphPane(rect, "", "", "")
            ' Only the first chart area is drawn, and every series goes onto it as a line whatever
            ' its ChartArea or ChartType says, whereas the library draws each area and chart type
            ' separately. With no area added, this index throws.
            Dim Area As ChartArea = ChartAreas(0)

            Pane.Title.IsVisible = False
            Pane.IsFontsScaled = False
            Pane.Border.Color = BorderlineColor
            Pane.Border.Width = BorderlineWidth
            Pane.Chart.Border.Color = Area.BorderColor
            Pane.Chart.Border.Width = Area.BorderWidth
            Pane.Legend.Position = ZedGraph.LegendPos.Top
            ' The legend is shown at the top whenever any legend is enabled, regardless of Docking
            ' or Alignment. A series is listed only when its Legend names an enabled legend.
            Pane.Legend.IsVisible = Legends.Any(Function(l) l.Enabled)

            ' X は OLE 日付（ZedGraph の XDate と同じ値）
            Pane.XAxis.Type = ZedGraph.AxisType.Date
            Pane.XAxis.Scale.Format = Area.AxisX.LabelStyle.Format
            SetScale(Pane.XAxis, Area.AxisX)
            SetScale(Pane.YAxis, Area.AxisY)
            SetScale(Pane.Y2Axis, Area.AxisY2)
            Pane.Y2Axis.IsVisible = Series.Any(Function(s) s.YAxisType = AxisType.Secondary)

            For Each s As Series In Series
                Dim Curve As ZedGraph.LineItem = Pane.AddCurve(s.Name,
                    s.Points.Select(Function(p) p.XValue).ToArray,
                    s.Points.Select(Function(p) If(p.IsEmpty, ZedGraph.PointPair.Missing, p.YValues(0))).ToArray,
                    s.Color, ZedGraph.SymbolType.None)
                Curve.Line.Width = s.BorderWidth
                Curve.IsY2Axis = (s.YAxisType = AxisType.Secondary)
                Curve.Label.IsVisible = Legends.Any(Function(l) l.Enabled AndAlso l.Name = s.Legend)
            Next

            ' タイトルはペインの上端に、Alignment の左・中・右に合わせて置く
            For Each t As Title In Titles
                Dim Side As Integer = If(t.Alignment.ToString.EndsWith("Left"), 0, If(t.Alignment.ToString.EndsWith("Right"), 2, 1))
                Dim TitleText As New ZedGraph.TextObj(t.Text, 0.01 + Side * 0.49, 0.01, ZedGraph.CoordType.PaneFraction,
                    {ZedGraph.AlignH.Left, ZedGraph.AlignH.Center, ZedGraph.AlignH.Right}(Side), ZedGraph.AlignV.Top)
                TitleText.FontSpec.Border.IsVisible = False
                Pane.GraphObjList.Add(TitleText)
            Next

            Pane.AxisChange(g)
            ' ラベルは軸の最小値から LabelStyle.Interval 毎（AxisChange が単位を選び直すのでその後で設定）
            If Area.AxisX.LabelStyle.Interval > 0 Then
                With Pane.XAxis.Scale
                    .MajorUnit = ZedGraph.DateUnit.Minute
                    .MinorUnit = ZedGraph.DateUnit.Minute
                    .MajorStep = Area.AxisX.LabelStyle.Interval * 1440
                    .MinorStep = .MajorStep
                    .BaseTic = Area.AxisX.Minimum
                End With
            End If
            Pane.Draw(g)
        End Sub

        Private Shared Sub SetScale(ZAxis As ZedGraph.Axis, ChartAxis As Axis)
            If Not Double.IsNaN(ChartAxis.Minimum) Then ZAxis.Scale.Min = ChartAxis.Minimum
            If Not Double.IsNaN(ChartAxis.Maximum) Then ZAxis.Scale.Max = ChartAxis.Maximum
            If ChartAxis.Interval > 0 Then ZAxis.Scale.MajorStep = ChartAxis.Interval
            ' A minor grid is not drawn separately here; enabling it only turns on the major grid
            ' lines.
            ZAxis.MajorGrid.IsVisible = ChartAxis.MajorGrid.Enabled Or ChartAxis.MinorGrid.Enabled
            ZAxis.MajorGrid.IsZeroLine = False
            ZAxis.Title.Text = ChartAxis.Title
            ZAxis.Title.IsVisible = ChartAxis.Title <> ""
        End Sub
    End Class

    Public Class PrintingManager
        Private ReadOnly Owner As Chart

        Friend Sub New(Owner As Chart)
            Me.Owner = Owner
        End Sub

        Public Sub PrintPaint(graphics As Graphics, position As Rectangle)
            Owner.Draw(graphics, position)
        End Sub
    End Class

    Public Class ChartNamedElement
        Public Property Name As String
        Friend Chart As Chart
    End Class

    '-----< 名前でも引ける要素の一覧。追加された要素は自分のチャートを知る >-----
    Public Class ChartNamedCollection(Of T As {ChartNamedElement, New})
        Inherits ObjectModel.Collection(Of T)
        Private ReadOnly Owner As Chart

        Friend Sub New(Owner As Chart)
            Me.Owner = Owner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                Return Me.First(Function(x) x.Name = name)
            End Get
        End Property

        ''' <summary>
        ''' The library rejects a second element whose name is already in use. Here duplicates are
        ''' added, and the name indexer returns the first match or throws InvalidOperationException
        ''' when none matches.
        ''' </summary>
        Public Overloads Function Add(name As String) As T
            Dim NewItem As New T With {.Name = name}
            Add(NewItem)
            Return NewItem
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Chart = Owner
            MyBase.InsertItem(index, item)
        End Sub
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis(Me)
        Public ReadOnly Property AxisX2 As New Axis(Me)
        Public ReadOnly Property AxisY As New Axis(Me)
        Public ReadOnly Property AxisY2 As New Axis(Me)
        Public ReadOnly Property InnerPlotPosition As New ElementPosition
        Public Property BorderColor As Color
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BorderWidth As Integer = 1
    End Class

    Public Class Axis
        Private ReadOnly Area As ChartArea
        Private myMinimum As Double = Double.NaN
        Private myMaximum As Double = Double.NaN
        Private myInterval As Double

        Friend Sub New(Area As ChartArea)
            Me.Area = Area
        End Sub

        ' 表示後の変更（ページ送り・風速軸）も画面に出るよう、範囲と間隔の変更で描き直す
        Public Property Minimum As Double
            Get
                Return myMinimum
            End Get
            Set(value As Double)
                myMinimum = value : Changed()
            End Set
        End Property

        Public Property Maximum As Double
            Get
                Return myMaximum
            End Get
            Set(value As Double)
                myMaximum = value : Changed()
            End Set
        End Property

        Public Property Interval As Double
            Get
                Return myInterval
            End Get
            Set(value As Double)
                myInterval = value : Changed()
            End Set
        End Property

        Private Sub Changed()
            If Area.Chart IsNot Nothing Then Area.Chart.Invalidate()
        End Sub

        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public ReadOnly Property MinorTickMark As New TickMark
        Public ReadOnly Property ScaleBreakStyle As New AxisScaleBreakStyle
        Public ReadOnly Property ScaleView As New AxisScaleView
        Public ReadOnly Property ScrollBar As New AxisScrollBar
        Public Property Title As String = ""
        Public Property TitleAlignment As StringAlignment
        Public Property TextOrientation As TextOrientation
        Public Property Enabled As AxisEnabled
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IsMarksNextToAxis As Boolean
        Public Property IsMarginVisible As Boolean
        Public Property InterlacedColor As Color
        Public Property LineColor As Color
        Public Property LineWidth As Integer
        Public Property LineDashStyle As ChartDashStyle
        Public Property MaximumAutoSize As Single
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
        Public Property Font As Font
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property IsEndLabelVisible As Boolean
    End Class

    Public Class Grid
        Public Property Enabled As Boolean
        Public Property Interval As Double
        Public Property IntervalType As DateTimeIntervalType
        Public Property IntervalOffset As Double
        Public Property IntervalOffsetType As DateTimeIntervalType
        Public Property LineColor As Color
        Public Property LineWidth As Integer
    End Class

    Public Class TickMark
        Inherits Grid
        Public Property Size As Single
        Public Property TickMarkStyle As TickMarkStyle
    End Class

    Public Class AxisScaleBreakStyle
        Public Property BreakLineStyle As BreakLineStyle
        Public Property Enabled As Boolean
        Public Property StartFromZero As StartFromZero
    End Class

    Public Class AxisScaleView
        Public Property Zoomable As Boolean
    End Class

    Public Class AxisScrollBar
        Public Property ButtonColor As Color
        Public Property ButtonStyle As ScrollBarButtonStyles
        Public Property Enabled As Boolean
        Public Property Size As Double
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
        Public Property Alignment As StringAlignment
        Public Property Docking As Docking
        Public Property MaximumAutoSize As Single
        Public ReadOnly Property Position As New ElementPosition
    End Class

    Public Class Title
        Inherits ChartNamedElement
        Public Property Text As String = ""
        Public Property Alignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property DockingOffset As Integer
        Public Property IsDockedInsideChartArea As Boolean
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Public ReadOnly Property Points As New List(Of DataPoint)
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property YAxisType As AxisType
        Public Property XAxisType As AxisType
        Public Property XValueMember As String
        Public Property YValueMembers As String
        Public Property Legend As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property BackHatchStyle As ChartHatchStyle
        Public Property IsXValueIndexed As Boolean
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
        Public Property IsEmpty As Boolean

        Public Sub New(xValue As Double, yValue As Double)
            Me.XValue = xValue
            YValues = {yValue}
        End Sub
    End Class

    Public Enum AxisType
        Primary
        Secondary
    End Enum

    Public Enum AxisEnabled
        [True]
        [False]
    End Enum

    Public Enum ChartDashStyle
        Solid
        DashDot
    End Enum

    Public Enum ChartValueType
        DateTime
        [Single]
    End Enum

    Public Enum DateTimeIntervalType
        Auto
        Seconds
    End Enum

    Public Enum SeriesChartType
        FastLine
    End Enum

    Public Enum ChartHatchStyle
        DarkDownwardDiagonal
    End Enum

    Public Enum Docking
        Top
    End Enum

    Public Enum TextOrientation
        Horizontal
    End Enum

    Public Enum TickMarkStyle
        InsideArea
    End Enum

    Public Enum BreakLineStyle
        Straight
    End Enum

    Public Enum StartFromZero
        Yes
    End Enum

    Public Enum ScrollBarButtonStyles
        SmallScroll
    End Enum

End Namespace
