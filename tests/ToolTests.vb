''' <summary>参考时钟 and 顶.</summary>
Public Class ToolTests

    <Fact>
    Public Sub ClockMeasuresResetsAndStaysOnTop()
        Ui.Run(Sub()
                   Ui.MainForm().参考时钟ToolStripMenuItem.PerformClick()
                   Dim watch As clock = Global.obtaLia.My.MyProject.Forms.clock
                   Assert.True(watch.Visible)
                   ' The stopwatch brackets the two clicks, giving real elapsed time to compare
                   ' with the shown count.
                   Dim elapsed As Stopwatch = Stopwatch.StartNew()
                   watch.btnCount.PerformClick()
                   Assert.Equal("停止", watch.btnCount.Text)
                   ' A busy window misses timer ticks; the time shown is still the time between the readings.
                   Threading.Thread.Sleep(1000)
                   Ui.Pump(500)
                   watch.btnCount.PerformClick()
                   elapsed.Stop()
                   ' The pattern requires zero hours and minutes; e.g. "0小时0分钟1秒钟512毫秒" gives
                   ' 1*1000+512 = 1512 ms.
                   Dim shown As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(watch.lblTimeCount.Text, "^0小时0分钟(\d+)秒钟(\d+)毫秒$")
                   Assert.True(shown.Success, watch.lblTimeCount.Text)
                   Dim ms As Integer = CInt(shown.Groups(1).Value) * 1000 + CInt(shown.Groups(2).Value)
                   ' A 50 ms margin on either side allows for the gap between the clicks and the
                   ' stopwatch calls.
                   Assert.InRange(ms, elapsed.ElapsedMilliseconds - 50, elapsed.ElapsedMilliseconds + 50)
                   Dim reading As Func(Of Label, Date) = Function(l) Date.ParseExact(l.Text, "HH:mm:ss(fff)", Nothing)
                   ' The count must equal exactly the difference between the start and stop time
                   ' labels, e.g. 10:00:01(512) minus 10:00:00(000) is 1512 ms.
                   Assert.Equal((reading(watch.Label4) - reading(watch.lblStartTime)).TotalMilliseconds, ms)
                   ' Button1 resets the count; Button2 toggles TopMost on each click.
                   watch.Button1.PerformClick()
                   Assert.Equal("0小时0分钟0秒钟0毫秒", watch.lblTimeCount.Text)
                   watch.Button2.PerformClick()
                   Assert.True(watch.TopMost)
                   watch.Button2.PerformClick()
                   Assert.False(watch.TopMost)
                   watch.btnClockClose.PerformClick()
                   Assert.True(watch.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub TopButtonKeepsTheWindowOnTopAndBack()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' Ui.Click first brings the button's tab to the front.
                   Ui.Click(f.btnTopMost)
                   Assert.True(f.TopMost)
                   Assert.Equal(Color.Red, f.btnTopMost.BackColor)
                   Ui.Click(f.btnTopMost)
                   Assert.False(f.TopMost)
                   Assert.Equal(Color.Yellow, f.btnTopMost.BackColor)
               End Sub)
    End Sub
End Class
