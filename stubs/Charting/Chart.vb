' Stand-in for the chart control of System.Windows.Forms.DataVisualization (not implemented by Mono).
' Only the members that wordWaveform uses: it keeps each series' points and draws every series as
' lines in its colour, scaled to the range of all points. Axes, titles, legends and chart types are
' kept as settings and not drawn.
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

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As SeriesCollection
        Public ReadOnly Property Titles As New TitleCollection

        Public Sub New()
            Series = New SeriesCollection(Me)
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim all = Series.SelectMany(Function(s) s.Points).ToList()
            If all.Count = 0 Then Return
            Dim minX = all.Min(Function(p) p.X), maxX = all.Max(Function(p) p.X)
            Dim minY = all.Min(Function(p) p.Y), maxY = all.Max(Function(p) p.Y)
            Dim w = Math.Max(maxX - minX, 1), h = Math.Max(maxY - minY, 1)
            For Each s In Series
                If s.Points.Count < 2 Then Continue For
                Dim pts = s.Points.Select(Function(p) New PointF(CSng((p.X - minX) / w * (Width - 1)), CSng((maxY - p.Y) / h * (Height - 1)))).ToArray()
                Using pen As New Pen(s.Color, Math.Max(s.BorderWidth, 1))
                    e.Graphics.DrawLines(pen, pts)
                End Using
            Next
        End Sub
    End Class

    Public Class SeriesCollection
        Inherits Collection(Of Series)
        Private ReadOnly owner As Chart

        Friend Sub New(chart As Chart)
            owner = chart
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Series)
            item.Points.Owner = owner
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
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property CursorX As New Cursor

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public Class Cursor
        Public Property IsUserSelectionEnabled As Boolean
    End Class

    Public Class Axis
        Public Property Title As String
        Public Property Interval As Double
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property ScaleView As New AxisScaleView
    End Class

    Public Class Grid
        Public Property LineColor As Color
        Public Property Enabled As Boolean = True
    End Class

    Public Class AxisScaleView
        Public Property Zoomable As Boolean
        Public Property Position As Double = Double.NaN
        Public Property Size As Double = Double.NaN

        Public Sub Scroll(scrollType As ScrollType)
        End Sub
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Legend As String
        Public Property IsValueShownAsLabel As Boolean
        Public Property BorderWidth As Integer = 1
        Public Property Color As Color = Color.Black
        Public ReadOnly Property Points As New DataPointCollection

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            Me.Name = name
        End Sub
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
            If Owner IsNot Nothing Then Owner.Invalidate()
            Return Count - 1
        End Function
    End Class

End Namespace
