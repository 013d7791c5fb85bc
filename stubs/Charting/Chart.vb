' A plain stand-in for the framework's chart control (System.Windows.Forms.DataVisualization),
' used because Mono's Chart throws NotImplementedException in BeginInit, so forms holding a
' chart cannot open. It has only the members this program uses and draws each series as a
' simple line, without axes, labels or legends.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Enum SeriesChartType
        Point
        FastPoint
        Column
        Line
        FastLine
    End Enum

    Public Class Axis
        Public Property Enabled As AxisEnabled = AxisEnabled.Auto
        Public Property Interval As Double
        ''' <summary>NaN means not set: the range then comes from the points.</summary>
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property LabelAutoFitMinFontSize As Integer = 6
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()
        Public ReadOnly Property AxisY2 As New Axis()
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
        Public Property Font As Font
        Public Property IsTextAutoFit As Boolean = True
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()

        Public Sub New(x As Double, y As Double)
            XValue = x
            YValues = New Double() {y}
        End Sub
    End Class

    ''' <summary>The points of one series; adding or clearing repaints the chart that holds it.</summary>
    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Owner As Series

        Public Function AddXY(xValue As Double, yValue As Double) As Integer
            Add(New DataPoint(xValue, yValue))
            Return Count - 1
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            Changed()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Changed()
        End Sub

        Private Sub Changed()
            If Owner IsNot Nothing AndAlso Owner.Chart IsNot Nothing Then Owner.Chart.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Legend As String = ""
        Public Property Color As Color = Color.Empty
        Public Property BorderWidth As Integer = 1
        Public ReadOnly Property Points As New DataPointCollection()
        Friend Chart As Chart

        Public Sub New()
            Points.Owner = Me
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
    End Class

    Public Class LegendCollection
        Inherits Collection(Of Legend)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly _chart As Chart

        Friend Sub New(chart As Chart)
            _chart = chart
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Chart = _chart
            MyBase.InsertItem(index, item)
            _chart.Invalidate()
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New ChartAreaCollection()
        Public ReadOnly Property Legends As New LegendCollection()
        Public ReadOnly Property Series As SeriesCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or
                     ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim plot As New Rectangle(6, 6, ClientSize.Width - 13, ClientSize.Height - 13)
            g.DrawRectangle(Pens.Gray, plot)
            If plot.Width < 2 OrElse plot.Height < 2 Then Return

            For Each s As Series In Series
                ' A series with fewer than two points is not drawn at all here, though the
                ' library's Chart still shows a single point or column.
                If s.Points.Count < 2 Then Continue For
                Dim area As ChartArea = FindArea(s.ChartArea)

                ' X range: the axis' when set, else the points' own.
                Dim xMin As Double = Double.MaxValue, xMax As Double = Double.MinValue
                Dim yMin As Double = Double.MaxValue, yMax As Double = Double.MinValue
                For Each p As DataPoint In s.Points
                    xMin = Math.Min(xMin, p.XValue) : xMax = Math.Max(xMax, p.XValue)
                    yMin = Math.Min(yMin, p.YValues(0)) : yMax = Math.Max(yMax, p.YValues(0))
                Next
                If area IsNot Nothing Then
                    If Not Double.IsNaN(area.AxisX.Minimum) Then xMin = area.AxisX.Minimum
                    If Not Double.IsNaN(area.AxisX.Maximum) Then xMax = area.AxisX.Maximum
                    ' Y range: AxisY2's when both ends are set, else the points' own.
                    If Not Double.IsNaN(area.AxisY2.Minimum) AndAlso Not Double.IsNaN(area.AxisY2.Maximum) Then
                        ' The library scales a series against AxisY unless the series is put on
                        ' its secondary axis, but this stub reads only AxisY2 for the Y range and
                        ' ignores AxisY; an AxisY2 with just one end set counts for nothing here,
                        ' where the library would honour that end alone.
                        yMin = area.AxisY2.Minimum : yMax = area.AxisY2.Maximum
                    End If
                End If
                If xMax <= xMin Then xMax = xMin + 1
                If yMax <= yMin Then yMax = yMin + 1

                Dim pts(s.Points.Count - 1) As PointF
                For i As Integer = 0 To s.Points.Count - 1
                    Dim p As DataPoint = s.Points(i)
                    ' Values outside an axis range are held at the plot's edge.
                    Dim fx As Double = Math.Max(0, Math.Min(1, (p.XValue - xMin) / (xMax - xMin)))
                    Dim fy As Double = Math.Max(0, Math.Min(1, (p.YValues(0) - yMin) / (yMax - yMin)))
                    pts(i) = New PointF(CSng(plot.Left + fx * plot.Width), CSng(plot.Bottom - fy * plot.Height))
                Next

                ' A series with no color is drawn blue here, whereas the library gives each such
                ' series its own color from the chart's palette.
                Dim c As Color = If(s.Color.IsEmpty, Color.Blue, s.Color)
                Using pen As New Pen(c, Math.Max(1, s.BorderWidth))
                    g.SetClip(plot)
                    ' Every series is drawn as a polyline whatever its ChartType, so Column (the
                    ' default), Point and FastPoint series also come out as lines, unlike in the
                    ' library.
                    g.DrawLines(pen, pts)
                    g.ResetClip()
                End Using
            Next
            MyBase.OnPaint(e)
        End Sub

        Private Function FindArea(name As String) As ChartArea
            For Each a As ChartArea In ChartAreas
                If a.Name = name Then Return a
            Next
            Return If(ChartAreas.Count > 0, ChartAreas(0), Nothing)
        End Function
    End Class

End Namespace
