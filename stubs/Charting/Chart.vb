' Stand-in for the chart control of System.Windows.Forms.DataVisualization (not implemented by Mono).
' Only the members that wordWaveform uses. It draws the first title and, in the first chart area, the
' axis numbers every Interval units of each axis (about five steps where none is set) with grid lines
' in MajorGrid.LineColor where MajorGrid.Enabled, the axis titles, and each series in its colour and
' ChartType: Line as straight segments, Spline as a smooth curve, Column as a bar from the axis base,
' Point as a marker, with each point's value beside it where IsValueShownAsLabel is set. The visible
' range of an axis is ScaleView.Position for ScaleView.Size units where the size is set (from
' Minimum, or the points' lowest value, where Position is not), else Minimum/Maximum where set, else
' the points' range; Scroll(ScrollType.Last) moves Position so that the last point shows. A change
' repaints the chart at once. The pointer over the chart, or a click, gives it the focus, so that
' the mouse wheel reaches MouseWheel, as with the framework's control.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        Line = 3
        Spline = 4
        Column = 10
    End Enum

    Public Enum ScrollType
        Last = 5
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As ChartCollection(Of ChartArea)
        ''' <summary>
        ''' Legends are kept but never drawn in this stub; the library's chart draws a legend
        ''' listing the series that name it.
        ''' </summary>
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As ChartCollection(Of Series)
        Public ReadOnly Property Titles As New TitleCollection

        Public Sub New()
            ChartAreas = New ChartCollection(Of ChartArea)(Me, Sub(area, chart) area.Owner = chart)
            Series = New ChartCollection(Of Series)(Me, Sub(s, chart) s.Points.Owner = chart)
            DoubleBuffered = True
            ResizeRedraw = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            MyBase.OnMouseEnter(e)
            Focus()
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            Focus()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim top As Integer = 8
            If Titles.Count > 0 Then
                Dim size As SizeF = g.MeasureString(Titles(0).Text, Font)
                g.DrawString(Titles(0).Text, Font, Brushes.Black, (Width - size.Width) / 2, 4)
                top += CInt(size.Height)
            End If
            If ChartAreas.Count = 0 Then Return
            Dim area As ChartArea = ChartAreas(0)
            Dim plot As New Rectangle(64, top + 6, Width - 84, Height - top - 56)
            If plot.Width < 10 OrElse plot.Height < 10 Then Return
            Using back As New SolidBrush(area.BackColor)
                g.FillRectangle(back, plot)
            End Using
            Dim x() As Double = area.AxisX.VisibleRange(), y() As Double = area.AxisY.VisibleRange()
            Dim px As Func(Of Double, Single) = Function(v) CSng(plot.Left + (v - x(0)) / (x(1) - x(0)) * plot.Width)
            Dim py As Func(Of Double, Single) = Function(v) CSng(plot.Bottom - (v - y(0)) / (y(1) - y(0)) * plot.Height)

            ' Grid lines and numbers at each interval, then the axis titles.
            Dim xStep As Double = area.AxisX.Stepping(x), yStep As Double = area.AxisY.Stepping(y)
            Using gridX As New Pen(area.AxisX.MajorGrid.LineColor), gridY As New Pen(area.AxisY.MajorGrid.LineColor)
                For v As Double = Math.Ceiling(x(0) / xStep) * xStep To x(1) + xStep / 1000 Step xStep
                    If area.AxisX.MajorGrid.Enabled Then g.DrawLine(gridX, px(v), plot.Top, px(v), plot.Bottom)
                    Dim text As String = Math.Round(v, 6).ToString()
                    g.DrawString(text, Font, Brushes.Black, px(v) - g.MeasureString(text, Font).Width / 2, plot.Bottom + 3)
                Next
                For v As Double = Math.Ceiling(y(0) / yStep) * yStep To y(1) + yStep / 1000 Step yStep
                    If area.AxisY.MajorGrid.Enabled Then g.DrawLine(gridY, plot.Left, py(v), plot.Right, py(v))
                    Dim text As String = Math.Round(v, 6).ToString()
                    Dim size As SizeF = g.MeasureString(text, Font)
                    g.DrawString(text, Font, Brushes.Black, plot.Left - size.Width - 3, py(v) - size.Height / 2)
                Next
            End Using
            g.DrawRectangle(Pens.Black, plot)
            If area.AxisX.Title <> "" Then
                g.DrawString(area.AxisX.Title, Font, Brushes.Black, plot.Left + (plot.Width - g.MeasureString(area.AxisX.Title, Font).Width) / 2, plot.Bottom + 22)
            End If
            If area.AxisY.Title <> "" Then
                Dim state As Drawing2D.GraphicsState = g.Save()
                g.TranslateTransform(4, plot.Top + (plot.Height + g.MeasureString(area.AxisY.Title, Font).Width) / 2)
                g.RotateTransform(-90)
                g.DrawString(area.AxisY.Title, Font, Brushes.Black, 0, 0)
                g.Restore(state)
            End If

            ' The series, inside the plot; columns of the series stand side by side at each X.
            g.SetClip(plot)
            Dim unit As Double = plot.Width / (x(1) - x(0))
            Dim group As Double = Math.Max(unit * 0.8, Series.Count)
            Dim axisBase As Single = py(Math.Min(Math.Max(0, y(0)), y(1)))
            For i As Integer = 0 To Series.Count - 1
                Dim s As Series = Series(i)
                Dim pts() As PointF = s.Points.Select(Function(p) New PointF(px(p.X), py(p.Y))).ToArray()
                Using pen As New Pen(s.Color, Math.Max(s.BorderWidth, 1)), brush As New SolidBrush(s.Color)
                    Select Case s.ChartType
                        Case SeriesChartType.Line
                            If pts.Length > 1 Then g.DrawLines(pen, pts)
                        Case SeriesChartType.Spline
                            If pts.Length > 1 Then g.DrawCurve(pen, pts)
                        Case SeriesChartType.Column
                            Dim width As Single = CSng(group / Series.Count)
                            For Each p As PointF In pts
                                g.FillRectangle(brush, CSng(p.X - group / 2 + i * width), Math.Min(p.Y, axisBase), width, Math.Abs(axisBase - p.Y))
                            Next
                        Case SeriesChartType.Point
                            Dim size As Single = Math.Max(6, s.BorderWidth * 3)
                            For Each p As PointF In pts
                                g.FillEllipse(brush, p.X - size / 2, p.Y - size / 2, size, size)
                            Next
                    End Select
                    If s.IsValueShownAsLabel Then
                        For Each p As DataPoint In s.Points.Where(Function(q) q.X >= x(0) AndAlso q.X <= x(1))
                            Dim text As String = p.Y.ToString()
                            Dim size As SizeF = g.MeasureString(text, Font)
                            g.DrawString(text, Font, brush, px(p.X) - size.Width / 2, py(p.Y) - size.Height - 2)
                        Next
                    End If
                End Using
            Next
            g.ResetClip()
        End Sub
    End Class

    ''' <summary>The chart's areas or series: each item added is joined to the chart, which repaints.</summary>
    Public Class ChartCollection(Of T)
        Inherits Collection(Of T)
        Private ReadOnly owner As Chart
        Private ReadOnly join As Action(Of T, Chart)

        Friend Sub New(chart As Chart, joinItem As Action(Of T, Chart))
            owner = chart
            join = joinItem
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            join(item, owner)
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            owner.Invalidate()
        End Sub
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Public Overloads Function Add(name As String) As Title
            Dim t As New Title With {.Name = name}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Title
        Public Property Name As String
        Public Property Text As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public Property BackColor As Color
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property CursorX As New Cursor
        Friend Property Owner As Chart

        Public Sub New()
            AxisX = New Axis(Me, Function(p) p.X)
            AxisY = New Axis(Me, Function(p) p.Y)
        End Sub

        Public Sub New(name As String)
            Me.New()
            Me.Name = name
        End Sub
    End Class

    Public Class Cursor
        ''' <summary>
        ''' Only stored in this stub, and no selection with the mouse follows from it; in the
        ''' library it lets the user drag out a range on the axis.
        ''' </summary>
        Public Property IsUserSelectionEnabled As Boolean
    End Class

    Public Class Axis
        Public Property Title As String
        Public Property Interval As Double
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public ReadOnly Property MajorGrid As Grid
        Public ReadOnly Property ScaleView As AxisScaleView
        Private ReadOnly area As ChartArea
        Private ReadOnly valueOf As Func(Of DataPoint, Double)

        Friend Sub New(owner As ChartArea, value As Func(Of DataPoint, Double))
            area = owner
            valueOf = value
            MajorGrid = New Grid(Me)
            ScaleView = New AxisScaleView(Me)
        End Sub

        Friend Sub Changed()
            If area.Owner IsNot Nothing Then area.Owner.Invalidate()
        End Sub

        ''' <summary>This axis' value of every point of the chart.</summary>
        Friend Function Values() As List(Of Double)
            If area.Owner Is Nothing Then Return New List(Of Double)
            Return area.Owner.Series.SelectMany(Function(s) s.Points).Select(valueOf).ToList()
        End Function

        ''' <summary>The lowest and highest value shown.</summary>
        Friend Function VisibleRange() As Double()
            Dim all As List(Of Double) = Values()
            Dim low As Double = If(Double.IsNaN(Minimum), If(all.Count > 0, all.Min(), 0), Minimum)
            Dim high As Double = If(Double.IsNaN(Maximum), If(all.Count > 0, all.Max(), low + 1), Maximum)
            If Not Double.IsNaN(ScaleView.Size) Then
                If Not Double.IsNaN(ScaleView.Position) Then low = ScaleView.Position
                high = low + ScaleView.Size
            End If
            If high <= low Then high = low + 1
            Return {low, high}
        End Function

        ''' <summary>Interval, or a round step that divides range into about five.</summary>
        Friend Function Stepping(range() As Double) As Double
            If Interval > 0 Then Return Interval
            Dim rough As Double = (range(1) - range(0)) / 5
            Dim power As Double = Math.Pow(10, Math.Floor(Math.Log10(rough)))
            Return {1, 2, 5, 10}.Select(Function(m) m * power).First(Function(v) v >= rough)
        End Function
    End Class

    Public Class Grid
        Public Property LineColor As Color = Color.Black
        Private ReadOnly axis As Axis
        Private isEnabled As Boolean = True

        Friend Sub New(owner As Axis)
            axis = owner
        End Sub

        Public Property Enabled As Boolean
            Get
                Return isEnabled
            End Get
            Set(value As Boolean)
                isEnabled = value
                axis.Changed()
            End Set
        End Property
    End Class

    Public Class AxisScaleView
        ''' <summary>
        ''' Only stored in this stub, so no zooming follows from it; in the library, with Zoomable
        ''' set, a range selected with the cursor zooms the axis view to it.
        ''' </summary>
        Public Property Zoomable As Boolean
        Public Property Position As Double = Double.NaN
        Private ReadOnly axis As Axis
        Private viewSize As Double = Double.NaN

        Friend Sub New(owner As Axis)
            axis = owner
        End Sub

        Public Property Size As Double
            Get
                Return viewSize
            End Get
            Set(value As Double)
                viewSize = value
                axis.Changed()
            End Set
        End Property

        ''' <summary>Last: the view ends at the highest value, starting no lower than Minimum.</summary>
        Public Sub Scroll(scrollType As ScrollType)
            ' Every ScrollType is handled as Last in this stub; the library's Scroll also moves
            ' the view to the first value, or by small and large steps, for its other members.
            If Double.IsNaN(Size) Then Return
            Dim all As List(Of Double) = axis.Values()
            If all.Count = 0 Then Return
            Position = Math.Max(If(Double.IsNaN(axis.Minimum), all.Min(), axis.Minimum), all.Max() - Size)
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property BorderWidth As Integer = 1
        ''' <summary>
        ''' A series starts black in this stub; in the library a series starts with Color.Empty and
        ''' is painted in a colour taken from the chart's palette.
        ''' </summary>
        Public Property Color As Color = Color.Black
        Public ReadOnly Property Points As New DataPointCollection
        Private type As SeriesChartType = SeriesChartType.Column
        Private labels As Boolean

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public Property ChartType As SeriesChartType
            Get
                Return type
            End Get
            Set(value As SeriesChartType)
                type = value
                Points.Changed()
            End Set
        End Property

        Public Property IsValueShownAsLabel As Boolean
            Get
                Return labels
            End Get
            Set(value As Boolean)
                labels = value
                Points.Changed()
            End Set
        End Property
    End Class

    Public Class DataPoint
        Public Property X As Double
        Public Property Y As Double
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Property Owner As Chart

        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Add(New DataPoint With {.X = Convert.ToDouble(xValue), .Y = Convert.ToDouble(yValue)})
            Changed()
            Return Count - 1
        End Function

        Friend Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

End Namespace
