' Stand-in for the framework's chart control (System.Windows.Forms.DataVisualization.Charting), whose
' Mono build is unfinished. It has only the members the program calls: it keeps the points and draws
' each series wider than 0 as a line scaled to the axes inside the plot's frame, with the X axis's ends
' in its label format, and draws itself again when a series' width changes.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum ChartValueType
        DateTime = 8
    End Enum

    Public Enum DateTimeIntervalType
        Seconds = 8
    End Enum

    Public Enum IntervalAutoMode
        FixedCount = 0
        VariableCount = 1
    End Enum

    Public Enum SeriesChartType
        Line = 3
    End Enum

    Public Class Chart
        Inherits Control

        Public ReadOnly Property ChartAreas As New ChartAreaCollection()
        Public ReadOnly Property Series As New SeriesCollection(Me)

        Public Sub New()
            BackColor = Color.White
            DoubleBuffered = True
        End Sub

        ''' <summary>
        ''' Automatic bounds are worked out again at each paint, so this only asks for one.
        ''' </summary>
        Public Sub ResetAutoValues()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If ChartAreas.Count = 0 Then Return
            Dim area As ChartArea = ChartAreas(0)
            Dim plot As New Rectangle(10, 10, Width - 20, Height - 35)
            e.Graphics.DrawRectangle(Pens.Gray, plot)
            If Not Double.IsNaN(area.AxisX.Minimum) AndAlso Not Double.IsNaN(area.AxisX.Maximum) Then
                Dim format As String = area.AxisX.LabelStyle.Format
                e.Graphics.DrawString(Date.FromOADate(area.AxisX.Minimum).ToString(format), Font, Brushes.Black, plot.Left, plot.Bottom + 5)
                Dim last As String = Date.FromOADate(area.AxisX.Maximum).ToString(format)
                e.Graphics.DrawString(last, Font, Brushes.Black, plot.Right - e.Graphics.MeasureString(last, Font).Width, plot.Bottom + 5)
            End If
            Dim drawn As List(Of Series) = Series.Where(Function(s) s.BorderWidth > 0 AndAlso s.Points.Count > 1).ToList()
            If drawn.Count = 0 Then Return
            Dim points As List(Of DataPoint) = drawn.SelectMany(Function(s) s.Points).ToList()
            Dim xMin As Double = If(Double.IsNaN(area.AxisX.Minimum), points.Min(Function(p) p.XValue), area.AxisX.Minimum)
            Dim xMax As Double = If(Double.IsNaN(area.AxisX.Maximum), points.Max(Function(p) p.XValue), area.AxisX.Maximum)
            Dim yMin As Double = If(Double.IsNaN(area.AxisY.Minimum), Math.Min(0, points.Min(Function(p) p.YValues(0))), area.AxisY.Minimum)
            Dim yMax As Double = If(Double.IsNaN(area.AxisY.Maximum), points.Max(Function(p) p.YValues(0)), area.AxisY.Maximum)
            If xMax <= xMin OrElse yMax <= yMin Then Return
            Dim colors As Color() = {Color.RoyalBlue, Color.OrangeRed}
            e.Graphics.SetClip(plot)
            For Each s As Series In drawn
                Dim line As PointF() = s.Points.Select(Function(p) New PointF(
                    CSng(plot.Left + (p.XValue - xMin) / (xMax - xMin) * plot.Width),
                    CSng(plot.Bottom - (p.YValues(0) - yMin) / (yMax - yMin) * plot.Height))).ToArray()
                Using pen As New Pen(colors(Series.IndexOf(s) Mod colors.Length), s.BorderWidth)
                    e.Graphics.DrawLines(pen, line)
                End Using
            Next
        End Sub
    End Class

    Public Class ChartArea
        Public ReadOnly Property AxisX As New Axis()
        Public ReadOnly Property AxisY As New Axis()

        ''' <summary>
        ''' The scale is taken from the axes and the points at each paint, so there is nothing to keep.
        ''' </summary>
        Public Sub RecalculateAxesScale()
        End Sub
    End Class

    Public Class Axis
        Public Property IsMarginVisible As Boolean = True
        ''' <summary>
        ''' MajorGrid and the interval properties are stored but never read, so this stub draws no
        ''' grid lines and labels only the X axis's two ends. The framework draws grid lines and a
        ''' label at each interval.
        ''' </summary>
        Public ReadOnly Property MajorGrid As New Grid()
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IntervalType As DateTimeIntervalType
        Public ReadOnly Property LabelStyle As New LabelStyle()
        Public Property Interval As Double
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property IntervalType As DateTimeIntervalType
    End Class

    Public Class LabelStyle
        Public Property Format As String = ""
    End Class

    Public Class Series
        Public Property Name As String
        ''' <summary>
        ''' ChartType is stored but never read, and OnPaint draws every series as a line. The
        ''' framework draws each series in its chart type, which is Column by default.
        ''' </summary>
        Public Property ChartType As SeriesChartType
        Friend Chart As Chart
        Private Width As Integer = 1

        ''' <summary>
        ''' The line's width; a change draws the chart again, as the framework's series does.
        ''' </summary>
        Public Property BorderWidth As Integer
            Get
                Return Width
            End Get
            Set(value As Integer)
                Width = value
                Chart?.Invalidate()
            End Set
        End Property
        Public Property XValueType As ChartValueType
        Public Property ToolTip As String = ""
        Public ReadOnly Property Points As New DataPointCollection()
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        ''' <summary>
        ''' A DateTime x value throws InvalidCastException here, since CDbl does not convert a boxed
        ''' Date. The framework's AddXY instead stores it as its OLE Automation date.
        ''' </summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Add(New DataPoint With {.XValue = CDbl(xValue), .YValues = yValue.Select(Function(v) CDbl(v)).ToArray()})
            Return Count - 1
        End Function
    End Class

    Public Class ChartAreaCollection
        Inherits Collection(Of ChartArea)
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)

        Private ReadOnly Chart As Chart

        Friend Sub New(chart As Chart)
            Me.Chart = chart
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Chart = Chart
            MyBase.InsertItem(index, item)
        End Sub
    End Class
End Namespace
