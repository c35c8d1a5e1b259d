' Stand-in for the chart control, for AllanDev under Mono, whose own charting assembly is an
' unimplemented skeleton. It holds only the members AllanDev uses: it keeps the points it is given
' and paints each series plainly as a line, points or columns, scaled to the data, with
' logarithmic axes where asked. No labels, legends, grid or styles.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        Line
        Column
    End Enum

    Public Class NamedElement
        Public Property Name As String = ""
        Friend Owner As Chart
    End Class

    Public Class NamedCollection(Of T As NamedElement)
        Inherits Collection(Of T)
        Private ReadOnly _owner As Chart

        Friend Sub New(owner As Chart)
            _owner = owner
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No element named " & name)
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.Invalidate()
        End Sub
    End Class

    Public Class LabelStyle
        ''' <summary>
        ''' Format is kept but never applied, because this stub draws no axis labels, unlike the
        ''' library chart, which formats its axis labels with it.
        ''' </summary>
        Public Property Format As String = ""
    End Class

    Public Class Axis
        Private ReadOnly _area As ChartArea
        Private _isLogarithmic As Boolean
        Private _isStartedFromZero As Boolean = True
        Public ReadOnly Property LabelStyle As New LabelStyle

        Friend Sub New(area As ChartArea)
            _area = area
        End Sub

        Public Property IsLogarithmic As Boolean
            Get
                Return _isLogarithmic
            End Get
            Set(value As Boolean)
                _isLogarithmic = value
                _area.Owner?.Invalidate()
            End Set
        End Property

        Public Property IsStartedFromZero As Boolean
            Get
                Return _isStartedFromZero
            End Get
            Set(value As Boolean)
                _isStartedFromZero = value
                _area.Owner?.Invalidate()
            End Set
        End Property
    End Class

    Public Class ChartArea
        Inherits NamedElement
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis

        Public Sub New()
            AxisX = New Axis(Me)
            AxisY = New Axis(Me)
        End Sub
    End Class

    Public Class Legend
        Inherits NamedElement
        ''' <summary>
        ''' The stub stores Enabled but never draws a legend, unlike the library chart, which paints
        ''' every enabled legend beside the plot.
        ''' </summary>
        Public Property Enabled As Boolean = True
    End Class

    Public Class DataPoint
        Public Property X As Double
        Public Property Y As Double
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Private ReadOnly _series As Series

        Friend Sub New(series As Series)
            _series = series
        End Sub

        ' A point given without X stands at its place in the series, counted from 1.
        Public Overloads Function Add(y As Double) As DataPoint
            Return AddPoint(Count + 1, y)
        End Function

        Public Function AddY(y As Double) As Integer
            AddPoint(Count + 1, y)
            Return Count - 1
        End Function

        Public Function AddXY(x As Double, y As Double) As Integer
            AddPoint(x, y)
            Return Count - 1
        End Function

        Private Function AddPoint(x As Double, y As Double) As DataPoint
            Dim point As New DataPoint With {.X = x, .Y = y}
            MyBase.Add(point)
            _series.Owner?.Invalidate()
            Return point
        End Function

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _series.Owner?.Invalidate()
        End Sub
    End Class

    Public Class Series
        Inherits NamedElement
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        ''' <summary>
        ''' Every series here starts with the same fixed colour, while the library's Series starts
        ''' with an empty Color and takes one from the chart's palette.
        ''' </summary>
        Public Property Color As Color = Color.SteelBlue
        Public ReadOnly Property Points As DataPointCollection

        Public Sub New()
            Points = New DataPointCollection(Me)
        End Sub
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As NamedCollection(Of ChartArea)
        Public ReadOnly Property Legends As NamedCollection(Of Legend)
        Public ReadOnly Property Series As NamedCollection(Of Series)

        Public Sub New()
            ChartAreas = New NamedCollection(Of ChartArea)(Me)
            Legends = New NamedCollection(Of Legend)(Me)
            Series = New NamedCollection(Of Series)(Me)
            BackColor = Color.White
            DoubleBuffered = True
            ResizeRedraw = True
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Maps a value onto the axis: its logarithm on a logarithmic axis, Nothing where that axis
        ' cannot show it.
        Private Shared Function AxisValue(axis As Axis, value As Double) As Double?
            If Not axis.IsLogarithmic Then Return value
            If value <= 0 Then Return Nothing
            Return Math.Log10(value)
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Const margin As Integer = 10
            Dim plot As New Rectangle(margin, margin, Width - 2 * margin, Height - 2 * margin)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            e.Graphics.DrawRectangle(Pens.Gray, plot)

            For Each area As ChartArea In ChartAreas
                Dim shown As New List(Of KeyValuePair(Of Series, PointF()))
                Dim xMin = Double.MaxValue, xMax = Double.MinValue
                Dim yMin = Double.MaxValue, yMax = Double.MinValue
                For Each s As Series In Series
                    If s.ChartArea <> area.Name Then Continue For
                    Dim pts As New List(Of PointF)
                    For Each p As DataPoint In s.Points
                        Dim x = AxisValue(area.AxisX, p.X), y = AxisValue(area.AxisY, p.Y)
                        If Not x.HasValue OrElse Not y.HasValue Then Continue For
                        pts.Add(New PointF(CSng(x.Value), CSng(y.Value)))
                        xMin = Math.Min(xMin, x.Value) : xMax = Math.Max(xMax, x.Value)
                        yMin = Math.Min(yMin, y.Value) : yMax = Math.Max(yMax, y.Value)
                    Next
                    shown.Add(New KeyValuePair(Of Series, PointF())(s, pts.ToArray()))
                Next
                If xMin > xMax Then Continue For
                If area.AxisY.IsStartedFromZero AndAlso Not area.AxisY.IsLogarithmic Then
                    yMin = Math.Min(yMin, 0) : yMax = Math.Max(yMax, 0)
                End If
                ' Columns need half a step of room on each side of the outer points.
                Dim halfStep = If(xMax > xMin, 0, 0.5)
                For Each entry In shown
                    If entry.Key.ChartType = SeriesChartType.Column AndAlso entry.Value.Length > 1 Then
                        halfStep = Math.Max(halfStep, (xMax - xMin) / (entry.Value.Length - 1) / 2)
                    End If
                Next
                xMin -= halfStep : xMax += halfStep
                If xMax = xMin Then xMin -= 0.5 : xMax += 0.5
                If yMax = yMin Then yMin -= 0.5 : yMax += 0.5
                Dim toScreen = Function(p As PointF) New PointF(
                    CSng(plot.Left + (p.X - xMin) / (xMax - xMin) * plot.Width),
                    CSng(plot.Bottom - (p.Y - yMin) / (yMax - yMin) * plot.Height))
                Dim baseY = toScreen(New PointF(0, CSng(Math.Min(Math.Max(0, yMin), yMax)))).Y

                For Each entry In shown
                    Dim screen = Array.ConvertAll(entry.Value, Function(p) toScreen(p))
                    Using pen As New Pen(entry.Key.Color), brush As New SolidBrush(entry.Key.Color)
                        Select Case entry.Key.ChartType
                            Case SeriesChartType.Line
                                If screen.Length > 1 Then e.Graphics.DrawLines(pen, screen)
                            Case SeriesChartType.Point
                                For Each p In screen
                                    e.Graphics.FillEllipse(brush, p.X - 2, p.Y - 2, 5, 5)
                                Next
                            Case SeriesChartType.Column
                                Dim w = CSng(Math.Max(1, halfStep / (xMax - xMin) * plot.Width * 1.6))
                                For Each p In screen
                                    e.Graphics.FillRectangle(brush, p.X - w / 2, Math.Min(p.Y, baseY), w, Math.Abs(baseY - p.Y))
                                Next
                        End Select
                    End Using
                Next
            Next
        End Sub
    End Class

End Namespace
