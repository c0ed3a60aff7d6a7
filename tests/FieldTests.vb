Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>三通道字段解析 and the waveform window it feeds.</summary>
Public Class FieldTests

    ''' <summary>
    ''' Button5 opens the waveform window, and the default My.Forms instance is returned, so the
    ''' test reads the same chart whose points the received fields produce.
    ''' </summary>
    Private Shared Function Waveform(ByVal f As sendAutoParity) As wordWaveform
        Ui.Click(f.Button5)
        Return Global.obtaLia.My.MyProject.Forms.wordWaveform
    End Function

    <Fact>
    Public Sub FieldsAreLoggedAndDrawn()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Dim wave As wordWaveform = Waveform(f)
                   f.cbxDisplayOption.SelectedIndex = 6
                   ' Field 1 looks for header AA 55 and reads two bytes from offset 2 of it,
                   ' big-endian. Field 2 reads one byte at offset 1 of header 55. Field 3 has no
                   ' header and reads one byte at frame offset 4.
                   f.chxWord1.Checked = True
                   f.chxFrameHeader.Checked = True
                   f.txtFrameHeader.Text = "AA 55"
                   f.txtWord1StartByte.Text = "2"
                   f.txtWord1Step.Text = "2"
                   f.rdbWord1DaDuan.Checked = True
                   f.chxWord2.Checked = True
                   f.chxFrameHeader2.Checked = True
                   f.txtFrameHeader2.Text = "55"
                   f.txtWord2StartByte.Text = "1"
                   f.txtWord2Step.Text = "1"
                   f.chxWord3.Checked = True
                   f.chxFrameHeader3.Checked = False
                   f.txtWord3StartByte.Text = "4"
                   f.txtWord3Step.Text = "1"
                   ' Button4 empties the analysis log, as the check after its second click shows,
                   ' so the entries searched below come from this test.
                   Ui.Click(f.Button4)
                   Using device = Ui.OpenVirtualPort(f)
                       Ui.DeviceSends(f, device, &HAA, &H55, &H1, &H2, &H3)
                       Assert.Contains("结果转换为整数258", f.txtAnLogInf.Text)
                       Assert.Contains("检测到帧头55 帧头起始位置为数据包的第2个字节", f.txtAnLogInf.Text)
                       ' For AA 55 01 02 03, field 1 reads 01 02 as 0x0102 = 258, field 2 finds 55
                       ' at byte 2 and reads 01, and field 3 reads 03. Each series' last point
                       ' holds one field's value, in field order.
                       Assert.Equal({258.0, 1.0, 3.0}, wave.Chart1.Series.Select(Function(s) s.Points.Last().Y).ToArray())
                       ' Little-endian swaps the same two bytes, giving 0x0201 = 513.
                       f.rdbWord1XiaoDuan.Checked = True
                       Ui.DeviceSends(f, device, &HAA, &H55, &H1, &H2, &H3)
                       Assert.Contains("结果转换为整数513", f.txtAnLogInf.Text)
                       Assert.Equal(513.0, wave.Chart1.Series(0).Points.Last().Y)
                       ' BB 01 02 carries neither header, and its three bytes cannot reach field
                       ' 3's offset 4, so both error lines appear.
                       Ui.DeviceSends(f, device, &HBB, &H1, &H2)
                       Assert.Contains("Error未检测到帧头..", f.txtAnLogInf.Text)
                       Assert.Contains("Error字段位置长度不足步长值..", f.txtAnLogInf.Text)
                       ' The short frame must be reported through those messages only, without an
                       ' ERROR 101 line.
                       Assert.DoesNotContain("ERROR 101", f.txtAnLogInf.Text)
                       Ui.Click(f.Button4)
                       Assert.Equal("", f.txtAnLogInf.Text)
                       ' While btnPauseWordAn is held, a frame that would have parsed leaves the
                       ' log empty; the second click releases it.
                       Ui.Click(f.btnPauseWordAn)
                       Ui.DeviceSends(f, device, &HAA, &H55, &H1, &H2, &H3)
                       Assert.Equal("", f.txtAnLogInf.Text)
                       Ui.Click(f.btnPauseWordAn)
                   End Using
                   f.chxWord1.Checked = False
                   f.chxWord2.Checked = False
                   f.chxWord3.Checked = False
                   wave.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub WaveformRedrawsWithItsSettings()
        Ui.Run(Sub()
                   Dim wave As wordWaveform = Waveform(Ui.MainForm())
                   wave.txtXInterval.Text = "7"
                   wave.txtYInterval.Text = "3"
                   wave.txtYMinValue.Text = "10"
                   wave.txtYWidth.Text = "50"
                   ' With auto zoom off, the Y maximum is the minimum plus the width: 10 + 50 =
                   ' 60.
                   wave.chxAutoZoom.Checked = False
                   Dim area As ChartArea = wave.Chart1.ChartAreas(0)
                   Assert.Equal({7.0, 3.0, 10.0, 60.0}, {area.AxisX.Interval, area.AxisY.Interval, area.AxisY.Minimum, area.AxisY.Maximum})
                   ' A value its box's type can't hold falls back to the default, as an empty box does.
                   wave.txtXInterval.Text = "40000"
                   ' The reset rebuilds the chart from the boxes, so the out-of-range 40000 yields
                   ' interval 10 and the title is set back to 字段波形.
                   wave.btnResetChart.PerformClick()
                   Assert.Equal(10.0, wave.Chart1.ChartAreas(0).AxisX.Interval)
                   Assert.Equal("字段波形", wave.Chart1.Titles(0).Text)
                   wave.chxAutoZoom.Checked = True
                   ' Auto zoom hands the Y range back to the chart, which reports an unset maximum
                   ' as NaN.
                   Assert.True(Double.IsNaN(wave.Chart1.ChartAreas(0).AxisY.Maximum))
                   wave.chkValueAsLable.Checked = True
                   wave.chxClearGrid.Checked = True
                   Assert.True(wave.Chart1.Series.All(Function(s) s.IsValueShownAsLabel))
                   Assert.False(wave.Chart1.ChartAreas(0).AxisX.MajorGrid.Enabled)
                   wave.chkValueAsLable.Checked = False
                   wave.chxClearGrid.Checked = False
                   ' Each chart-type button applies its type to every series; Line is set last and
                   ' stays in place.
                   For Each t In {(wave.rbtnQuxiantu, SeriesChartType.Spline), (wave.rbtnZhuzhuangtu, SeriesChartType.Column), (wave.rbtnPoint, SeriesChartType.Point), (wave.rbtnZhexiantu, SeriesChartType.Line)}
                       t.Item1.Checked = True
                       Assert.True(wave.Chart1.Series.All(Function(s) s.ChartType = t.Item2))
                   Next
                   ' 随机数波形测试 adds values within the Y range until stopped; unticked series get none.
                   wave.chxDisplaySeries2.Checked = False
                   ' The first click starts the random test, and the second stops it and restores
                   ' the button's caption.
                   wave.btnTest.PerformClick()
                   Ui.Pump(600)
                   wave.btnTest.PerformClick()
                   Assert.Equal("随机数波形测试", wave.btnTest.Text)
                   Dim counts() As Integer = wave.Chart1.Series.Select(Function(s) s.Points.Count).ToArray()
                   ' Series 0 must gain at least three points in 600 ms, while the series behind
                   ' the unticked chxDisplaySeries2 gains none; the message lists the counts on
                   ' failure.
                   Assert.True(counts(0) >= 3 AndAlso counts(1) = 0, String.Join(",", counts))
                   ' Values fall in [10, 60), from the minimum and the minimum plus width set
                   ' above.
                   Assert.True(wave.Chart1.Series(0).Points.All(Function(p) p.Y >= 10 AndAlso p.Y < 60))
                   Ui.Pump(300)
                   ' An unchanged count 300 ms after the stop shows that no timer is still adding
                   ' points.
                   Assert.Equal(counts(0), wave.Chart1.Series(0).Points.Count)
                   wave.chxDisplaySeries2.Checked = True
                   wave.btnAutoClear.PerformClick()
                   Assert.Equal(0, wave.Chart1.Series(0).Points.Count)
                   ' The mouse wheel zooms the fixed view out and in.
                   wave.chxAutoZoom.Checked = False
                   ' OnMouseWheel is protected on Control and is reached by name. A delta of 120
                   ' is one notch forward, widening the fixed X view from 100 to 101, and -120
                   ' brings it back to 100.
                   Ui.CallHidden(GetType(Control), "OnMouseWheel", wave.Chart1, New MouseEventArgs(MouseButtons.None, 0, 0, 0, 120))
                   Assert.Equal(101.0, wave.Chart1.ChartAreas(0).AxisX.ScaleView.Size)
                   Ui.CallHidden(GetType(Control), "OnMouseWheel", wave.Chart1, New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120))
                   Assert.Equal(100.0, wave.Chart1.ChartAreas(0).AxisX.ScaleView.Size)
                   wave.chxAutoZoom.Checked = True
                   wave.Close()
                   ' Close leaves the form undisposed, so the default instance is reused when the
                   ' window is opened again.
                   Assert.False(wave.IsDisposed)
               End Sub)
    End Sub
End Class
