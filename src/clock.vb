''' <summary>
''' Shows the current date and time, refreshed by a timer, and works as a stopwatch and a window the
''' user can drag and pin on top. The drag handlers share bformdragging and opointclicked: MouseDown
''' stores the grab point, MouseMove moves the form only while the flag is set, and MouseUp clears
''' it. The count button alternates between start and stop, keeping dateStart between the two
''' clicks, and the reset button puts the button and labels back to their starting text.
''' </summary>
Public Class clock
    Private ooriginalregion As System.Drawing.Region = Nothing
    Private bformdragging As Boolean = False
    ''' <summary>
    ''' Grab point in client coordinates, subtracted from the cursor's screen position while
    ''' dragging.
    ''' </summary>
    Private opointclicked As System.Drawing.Point
    ''' <summary>
    ''' Set by a start click and read by the following stop click.
    ''' </summary>
    Private dateStart As Date

    Private Sub clock_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        bformdragging = True
        opointclicked = New Point(e.X, e.Y)
    End Sub

    Private Sub clock_MouseUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        bformdragging = False
    End Sub
    Private Sub clock_MouseMove1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If bformdragging Then
            Dim opointmoveto As Point
            opointmoveto = Me.PointToScreen(New Point(e.X, e.Y))
            opointmoveto.Offset(-opointclicked.X, -(opointclicked.Y + SystemInformation.CaptionHeight + SystemInformation.BorderSize.Height))
            Me.Location = opointmoveto
        End If
    End Sub



    Private Sub clock_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        bformdragging = True
        opointclicked = New Point(e.X, e.Y)
    End Sub

    Private Sub clock_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If bformdragging Then
            Dim opointmoveto As Point
            opointmoveto = Me.PointToScreen(New Point(e.X, e.Y))
            ' Shifting by the grabbed point, the caption and the border keeps the grabbed point
            ' under the cursor.
            opointmoveto.Offset(-opointclicked.X, -(opointclicked.Y + SystemInformation.CaptionHeight + SystemInformation.BorderSize.Height))
            Me.Location = opointmoveto
        End If
    End Sub


    Private Sub clock_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        bformdragging = False
    End Sub

    Private Sub clock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The labels are filled here so they are not blank before the first tick.
        lblDate.Text = Date.Now.ToString("yyyy-MM-dd ")
        Timer1.Start()
        Timer1.Interval = 100
        lblStartTime.Text = "00:00:00(000)"
        Label4.Text = "00:00:00(000)"
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Times are shown to the millisecond, but they change only once per tick, about every 100
        ' ms.
        lblTime.Text = Date.Now.ToString("HH:mm:ss(fff)")
        lblDate.Text = Date.Now.ToString("yyyy-MM-dd ")
    End Sub

    Private Sub btnClockClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClockClose.Click
        Timer1.Stop()
        Me.Close()
    End Sub

    Private Sub btnCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCount.Click
        ' The running state is kept only in the button text, so this string, the reset handler and
        ' the designer text must stay the same.
        If btnCount.Text = "开始" Then
            btnCount.Text = "停止"
            ' Whole milliseconds, as shown, so the result is the difference of the two readings.
            dateStart = Date.Now
            ' A millisecond is 10,000 ticks, so this drops the remainder; for example,
            ' 12:00:00.1234567 becomes 12:00:00.123.
            dateStart = dateStart.AddTicks(-(dateStart.Ticks Mod TimeSpan.TicksPerMillisecond))
            lblStartTime.Text = dateStart.ToString("HH:mm:ss(fff)")
        Else
            btnCount.Text = "开始"
            Dim dateStop As Date = Date.Now
            dateStop = dateStop.AddTicks(-(dateStop.Ticks Mod TimeSpan.TicksPerMillisecond))
            Label4.Text = dateStop.ToString("HH:mm:ss(fff)")
            Dim span As TimeSpan = dateStop - dateStart
            ' Hours come from Int of TotalHours rather than Hours, so a span over a day keeps
            ' counting up (for example, 25 hours shows as 25) instead of wrapping. A span of
            ' 1:02:03.004 shows as 1小时2分钟3秒钟4毫秒.
            lblTimeCount.Text = Int(span.TotalHours).ToString + "小时" + span.Minutes.ToString + "分钟" + span.Seconds.ToString + "秒钟" + span.Milliseconds.ToString + "毫秒"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting the text back to the start state means the next count click starts a new
        ' measurement; dateStart is left as it is until then.
        btnCount.Text = "开始"
        lblStartTime.Text = "00:00:00(000)"
        Label4.Text = "00:00:00(000)"

        lblTimeCount.Text = "0小时0分钟0秒钟0毫秒"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The top-most state is read from the button text, so that text and this string must
        ' match.
        If Button2.Text = "窗口置顶" Then
            Me.TopMost = True
            Button2.Text = "取消置顶"
        Else
            Button2.Text = "窗口置顶"
            Me.TopMost = False
        End If
    End Sub
End Class
