' Draws up to three colored waveforms (red, blue and green) in one chart area, and lets the user
' rebuild, restyle, zoom and feed that chart. btnResetChart_Click reads the option boxes and
' rebuilds the chart through InitChartAuto or the fixed-axis InitChart. Both end in
' InitChartCommon, which applies the selected chart type. Every rebuild discards the old points
' and resets the X counter icount together with sendAutoParity.untXYCount. Points come in through
' the public Chart1AddPoint methods, or from Timer1 with random values for testing, and each path
' drops them while the stop box is ticked. Closing only hides the form, so the chart and its
' public methods stay usable.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class wordWaveform

    ''' <summary>
    ''' Random source for the test timer, kept as a field so that successive ticks draw from one
    ''' sequence.
    ''' </summary>
    Dim rd As New Random()
    ''' <summary>
    ''' X position of the last point added by Chart1AddPoint or the test timer. Each added point
    ''' increments it first, so after a rebuild the first such point lands at X = 1.
    ''' </summary>
    Dim icount As UInteger = 0


    ''' <summary>
    ''' Zooms both axes by one unit per wheel notch. Wheel up widens the visible range by 1, which
    ''' zooms out. Wheel down narrows it by 1 only while the size is above 1. For example, a size of
    ''' 2 goes to 1 and then stays there, but 1.5 still drops to 0.5 because the test is only
    ''' greater than 1.
    ''' </summary>
    Private Sub Chart1_MouseWheel1(sender As Object, e As MouseEventArgs) Handles Chart1.MouseWheel
        ' 1.将缩放大小赋值到变量
        Dim axisXSize As Double = Chart1.ChartAreas(0).AxisX.ScaleView.Size
        Dim axisYSize As Double = Chart1.ChartAreas(0).AxisY.ScaleView.Size
        If e.Delta > 0 Then '判断鼠标滚轮向上滚动时，e.Delta=120> 0
            '2 往上：将减小过的大小加上
            Chart1.ChartAreas(0).AxisX.ScaleView.Size = axisXSize + 1
            Chart1.ChartAreas(0).AxisY.ScaleView.Size = axisYSize + 1

        Else
            If axisXSize > 1 Then
                Chart1.ChartAreas(0).AxisX.ScaleView.Size = axisXSize - 1
            End If
            If axisYSize > 1 Then
                Chart1.ChartAreas(0).AxisY.ScaleView.Size = axisYSize - 1
            End If
        End If
    End Sub


    '自动初始化
    Private Sub InitChartAuto()
        ' Rebuilds the chart with no axis limits of its own, so the library scales the axes to the
        ' data. Clearing the areas and series discards every plotted point. The new area is named
        ' C1 because each series attaches to it by that name.
        Chart1.ChartAreas.Clear()

        Dim ca As ChartArea = New ChartArea("C1")
        Chart1.ChartAreas.Add(ca)

        Chart1.Series.Clear()

        ' The three series always sit at indexes 0, 1 and 2 in this order. InitChartCommon, the
        ' add-point methods and the option handlers all index them directly.
        Dim series1 As New Series("S1")
        series1.ChartArea = "C1"
        Chart1.Series.Add(series1)
        series1.BorderWidth = 2
        series1.Color = Color.Red
        Dim series2 As New Series("S2")
        series2.ChartArea = "C1"
        Chart1.Series.Add(series2)
        series2.BorderWidth = 2
        series2.Color = Color.Blue
        Dim series3 As New Series("S3")
        series3.ChartArea = "C1"
        Chart1.Series.Add(series3)
        series3.BorderWidth = 2
        series3.Color = Color.Green

        ' Must run after the series exist, since it sets the chart type on Series(0) through
        ' Series(2).
        InitChartCommon()

        icount = 0 '显示时每次重绘从0开始
        sendAutoParity.untXYCount = 0
    End Sub
    '初始化公共部分设置
    Private Sub InitChartCommon()

        ' Applies the grid color and the radio-button chart type to all three series. If no radio
        ' button is checked, the series keep the type they already have.
        Chart1.ChartAreas(0).AxisX.MajorGrid.LineColor = Color.Gray
        Chart1.ChartAreas(0).AxisY.MajorGrid.LineColor = Color.Gray

        If rbtnZhexiantu.Checked = True Then
            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
            Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Line
        End If
        If rbtnQuxiantu.Checked = True Then
            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Spline
            Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Spline
            Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Spline
        End If
        If rbtnZhuzhuangtu.Checked = True Then
            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Column
        End If
        If rbtnPoint.Checked = True Then
            Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Point
            Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Point
            Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Point
        End If


        icount = 0 '显示时每次重绘从0开始
        sendAutoParity.untXYCount = 0
    End Sub
    Private Sub InitChart(ByVal xInterval As Int16, ByVal yInterval As Int16, ByVal yWidth As UInt32, ByVal yMinValue As Int32)
        ' Rebuilds the chart like InitChartAuto, but with fixed axis settings. The X view shows
        ' 100 units starting at 0 and can be zoomed, and an interval of zero or less falls back to
        ' 5.
        Chart1.ChartAreas.Clear()

        Dim ca As ChartArea = New ChartArea("C1")
        Chart1.ChartAreas.Add(ca)

        Chart1.Series.Clear()

        Dim series1 As New Series("S1")
        series1.ChartArea = "C1"
        Chart1.Series.Add(series1)
        series1.BorderWidth = 2
        series1.Color = Color.Red
        Dim series2 As New Series("S2")
        series2.ChartArea = "C1"
        Chart1.Series.Add(series2)
        series2.BorderWidth = 2
        series2.Color = Color.Blue
        Dim series3 As New Series("S3")
        series3.ChartArea = "C1"
        Chart1.Series.Add(series3)
        series3.BorderWidth = 2
        series3.Color = Color.Green




        Chart1.Titles.Clear()
        Chart1.Titles.Add("S01")
        Chart1.Titles(0).Text = "字段波形"

        ' Seeds the red series with a point at (0, 0), so it starts drawing from the origin while
        ' the other two start at their first real point.
        Chart1.Series(0).Points.AddXY(0, 0)


        ca.AxisX.Title = "X轴Count"
        ca.AxisY.Title = "Y轴Value"

        ' Lets the user drag across the X axis to select a range, which zooms the X view because
        ' Zoomable is set below.
        ca.CursorX.IsUserSelectionEnabled = True

        If xInterval > 0 Then
            ca.AxisX.Interval = xInterval
        Else
            ca.AxisX.Interval = 5
        End If


        ca.AxisX.ScaleView.Zoomable = True
        ca.AxisX.ScaleView.Position = 0
        ' Shows 100 X units at a time. With one point per X step, roughly the last 100 points stay
        ' visible as Scroll(Last) follows new data.
        ca.AxisX.ScaleView.Size = 100
        ca.AxisX.Minimum = 0

        If yInterval > 0 Then
            ca.AxisY.Interval = yInterval
        Else
            ca.AxisY.Interval = 5
        End If

        ' A negative minimum is ignored and the axis picks its own minimum, but the maximum below
        ' is still computed from it.
        If yMinValue >= 0 Then
            ca.AxisY.Minimum = yMinValue
        End If

        ' Example: a minimum of 10 and a width of 100 fix the Y axis at 10 to 110. A width of 0
        ' leaves the maximum automatic.
        If yWidth > 0 Then
            ca.AxisY.Maximum = yMinValue + yWidth
        End If

        InitChartCommon()

        icount = 0 '显示时每次重绘从0开始
        sendAutoParity.untXYCount = 0
    End Sub

    '测试画波形用
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick adds one random point per ticked series at the next icount. The value runs
        ' from Y min up to, but not including, Y min + width, so 0 and 100 give values 0 to 99.
        ' Val turns an empty box into 0, and Random.Next(0, 0) returns 0.
        If chxStopDraw.Checked = True Then
            Exit Sub
        Else

            icount += 1
            If chxDisplaySeries1.Checked = True Then
                Chart1.Series(0).Points.AddXY(icount, rd.Next(Val(txtYMinValue.Text), Val(txtYMinValue.Text) + Val(txtYWidth.Text)))
            End If
            If chxDisplaySeries2.Checked = True Then
                Chart1.Series(1).Points.AddXY(icount, rd.Next(Val(txtYMinValue.Text), Val(txtYMinValue.Text) + Val(txtYWidth.Text)))
            End If
            If chxDisplaySeries3.Checked = True Then
                Chart1.Series(2).Points.AddXY(icount, rd.Next(Val(txtYMinValue.Text), Val(txtYMinValue.Text) + Val(txtYWidth.Text)))
            End If

            ' Scrolling to Last keeps the newest point in view once the X view is narrower than
            ' the data.
            Chart1.ChartAreas(0).AxisX.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
        End If

    End Sub

    ''' <summary>
    ''' The button caption is the only record of whether the timer is running. Any code that stops
    ''' the timer must therefore also restore this caption.
    ''' </summary>
    Private Sub BtnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        If btnTest.Text = "停止测试" Then
            Timer1.Stop()
            btnTest.Text = "随机数波形测试"
        Else
            ' 100 ms gives ten random points per second.
            Timer1.Interval = 100
            Timer1.Start()
            btnTest.Text = "停止测试"
        End If
    End Sub


    ''' <summary>
    ''' Adds one value to every ticked series at the same X, advancing icount once per call. While
    ''' drawing is stopped the call returns before icount moves, so dropped values use up no X slot.
    ''' </summary>
    Public Sub Chart1AddPoint(ByVal point As UInteger)
        If chxStopDraw.Checked = True Then
            Exit Sub
        Else
            icount += 1
            If chxDisplaySeries1.Checked = True Then
                Chart1.Series(0).Points.AddXY(icount, point)
            End If
            If chxDisplaySeries2.Checked = True Then
                Chart1.Series(1).Points.AddXY(icount, point)
            End If
            If chxDisplaySeries3.Checked = True Then
                Chart1.Series(2).Points.AddXY(icount, point)
            End If

            Chart1.ChartAreas(0).AxisX.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
            Chart1.ChartAreas(0).AxisY.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Chart1AddPoint, the caller supplies X and icount is left untouched. The blue and
    ''' green versions below follow the same pattern, each gated by its own display box.
    ''' </summary>
    Public Sub Chart1AddPointSeries0(ByVal uintXY As UInteger, ByVal point As UInteger)
        If chxStopDraw.Checked = True Then
            Exit Sub
        Else

            If chxDisplaySeries1.Checked = True Then
                Chart1.Series(0).Points.AddXY(uintXY, point)
            End If

            Chart1.ChartAreas(0).AxisX.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
            Chart1.ChartAreas(0).AxisY.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
        End If
    End Sub
    Public Sub Chart1AddPointSeries1(ByVal uintXY As UInteger, ByVal point As UInteger)
        If chxStopDraw.Checked = True Then
            Exit Sub
        Else

            If chxDisplaySeries2.Checked = True Then
                Chart1.Series(1).Points.AddXY(uintXY, point)
            End If

            Chart1.ChartAreas(0).AxisX.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
            Chart1.ChartAreas(0).AxisY.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
        End If
    End Sub
    Public Sub Chart1AddPointSeries2(ByVal uintXY As UInteger, ByVal point As UInteger)
        If chxStopDraw.Checked = True Then
            Exit Sub
        Else

            If chxDisplaySeries3.Checked = True Then
                Chart1.Series(2).Points.AddXY(uintXY, point)
            End If

            Chart1.ChartAreas(0).AxisX.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
            Chart1.ChartAreas(0).AxisY.ScaleView.Scroll(DataVisualization.Charting.ScrollType.Last)
        End If
    End Sub

    ''' <summary>
    ''' These four handlers repeat the mapping used by InitChartCommon, so a style change takes
    ''' effect on all three series without a rebuild.
    ''' </summary>
    Private Sub RbtnZhexiantu_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnZhexiantu.CheckedChanged
        Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Line
    End Sub

    Private Sub RbtnQuxiantu_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnQuxiantu.CheckedChanged
        Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Spline
        Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Spline
        Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Spline
    End Sub

    Private Sub RbtnZhuzhuangtu_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnZhuzhuangtu.CheckedChanged
        Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Column
        Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Column
        Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Column
    End Sub

    Private Sub RbtnPoint_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnPoint.CheckedChanged
        Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Point
        Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Point
        Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Point
    End Sub

    ''' <summary>
    ''' Shared by all four option boxes. Only digits and Backspace get through, so typed values are
    ''' non-negative whole numbers and no minus sign can reach the Y minimum.
    ''' </summary>
    Private Sub txtXInterval_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtXInterval.KeyPress, txtYInterval.KeyPress, txtYWidth.KeyPress, txtYMinValue.KeyPress
        If Char.IsDigit(e.KeyChar) = True Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True ' 取消其他所有输入
        End If
    End Sub


    Private Sub btnResetChart_Click(sender As Object, e As EventArgs) Handles btnResetChart.Click
        Dim xInterval As Int16
        ' A box that is empty or holds no number of its type (such as 40000 for an Int16, or
        ' pasted letters) falls back to the same defaults the designer shows.
        If Int16.TryParse(txtXInterval.Text, xInterval) = False Then
            xInterval = 10
        End If
        Dim yInterval As Int16
        If Int16.TryParse(txtYInterval.Text, yInterval) = False Then
            yInterval = 10
        End If
        Dim yWidth As UInt32
        If UInt32.TryParse(txtYWidth.Text, yWidth) = False Then
            yWidth = 100
        End If
        Dim yMinValue As Int32
        If Int32.TryParse(txtYMinValue.Text, yMinValue) = False Then
            yMinValue = 0
        End If

        ' Auto zoom ignores all four parsed values; only the fixed-axis path uses them.
        If chxAutoZoom.Checked = True Then
            InitChartAuto()
        Else
            InitChart(xInterval, yInterval, yWidth, yMinValue)
        End If

        ' Label and grid settings are reapplied here because the rebuild created new series and a
        ' new area with default settings.
        If chkValueAsLable.Checked = True Then
            Chart1.Series(0).IsValueShownAsLabel = True
            Chart1.Series(1).IsValueShownAsLabel = True
            Chart1.Series(2).IsValueShownAsLabel = True
        Else
            Chart1.Series(0).IsValueShownAsLabel = False
            Chart1.Series(1).IsValueShownAsLabel = False
            Chart1.Series(2).IsValueShownAsLabel = False
        End If
        If chxClearGrid.Checked = True Then
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
        Else
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
        End If
    End Sub

    Private Sub chkValueAsLable_CheckedChanged(sender As Object, e As EventArgs) Handles chkValueAsLable.CheckedChanged
        If chkValueAsLable.Checked = True Then
            Chart1.Series(0).IsValueShownAsLabel = True
            Chart1.Series(1).IsValueShownAsLabel = True
            Chart1.Series(2).IsValueShownAsLabel = True
        Else
            Chart1.Series(0).IsValueShownAsLabel = False
            Chart1.Series(1).IsValueShownAsLabel = False
            Chart1.Series(2).IsValueShownAsLabel = False
        End If
    End Sub

    Private Sub chxClearGrid_CheckedChanged(sender As Object, e As EventArgs) Handles chxClearGrid.CheckedChanged
        If chxClearGrid.Checked = True Then
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = False
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = False
        Else
            Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            Chart1.ChartAreas(0).AxisY.MajorGrid.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Toggling auto zoom rebuilds the chart at once, which also clears every plotted point.
    ''' </summary>
    Private Sub chxAutoZoom_CheckedChanged(sender As Object, e As EventArgs) Handles chxAutoZoom.CheckedChanged
        btnResetChart.PerformClick()
    End Sub

    ''' <summary>
    ''' Public, so other code can clear the chart through the same rebuild path.
    ''' </summary>
    Public Sub btnAutoClear_Click(sender As Object, e As EventArgs) Handles btnAutoClear.Click
        btnResetChart.PerformClick()
    End Sub

    ''' <summary>
    ''' Cancelling the close and hiding the form keeps this instance and its points alive for the
    ''' public add-point methods. The timer is stopped and the caption restored so that the next
    ''' click on btnTest starts it again.
    ''' </summary>
    Private Sub wordWaveform_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        '窗体关闭自动停止打勾
        e.Cancel = True '隐藏窗体
        Me.Hide()
        '清空播放
        Timer1.Stop()
        btnTest.Text = "随机数波形测试"
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' ShowDialog opens the other form modally, so this form waits until it closes.
        money.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the default chart first, since the series must exist before the radio handler
    ''' restyles them. Checking the line button raises its CheckedChanged when its state changes,
    ''' which switches the series to Line.
    ''' </summary>
    Private Sub wordWaveform_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitChartAuto()
        rbtnZhexiantu.Checked = True
    End Sub
End Class
