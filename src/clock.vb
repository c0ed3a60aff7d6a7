Public Class clock
    Private ooriginalregion As System.Drawing.Region = Nothing
    Private bformdragging As Boolean = False
    Private opointclicked As System.Drawing.Point
    Private intTimeCountMs As Integer = 0
    Private intTimeCountSs As Integer = 0
    Private intTimeCountMin As Integer = 0
    Private intTimeCountHour As Integer = 0
    Private strMs1 As String = 0
    Private strMs2 As String = 0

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
        lblDate.Text = Date.Now.ToString("yyyy-MM-dd ")
        Timer1.Start()
        Timer1.Interval = 100
        lblStartTime.Text = "00:00:00(000)"
        Label4.Text = "00:00:00(000)"
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        lblTime.Text = Date.Now.ToString("HH:mm:ss(fff)")
        lblDate.Text = Date.Now.ToString("yyyy-MM-dd ")

        ' Each tick is 100 ms after the interval set on load, so ten ticks make one second. This
        ' count gives only whole seconds; the milliseconds come from the clock readings.
        intTimeCountMs += 1
        If intTimeCountMs > 9 Then
            intTimeCountMs = 0

            intTimeCountSs += 1
            If intTimeCountSs > 59 Then
                intTimeCountSs = 0

                intTimeCountMin += 1
                If intTimeCountMin > 59 Then
                    intTimeCountMin = 0

                    intTimeCountHour += 1
                End If
            End If
        End If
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
            lblStartTime.Text = Date.Now.ToString("HH:mm:ss(fff)")
            ' The format puts the three millisecond digits at index 9, so 12:34:56(789) gives 789.
            strMs1 = lblStartTime.Text.Substring(9, 3)

            ' Counters restart here so the tick count covers only this run.
            intTimeCountMs = 0
            intTimeCountSs = 0
            intTimeCountMin = 0
            intTimeCountHour = 0
        Else
            btnCount.Text = "开始"
            Label4.Text = Date.Now.ToString("HH:mm:ss(fff)")
            strMs2 = Label4.Text.Substring(9, 3)
            ' Milliseconds come from the two clock readings, plus 1000 so the value never goes
            ' below zero: start 900 and stop 200 give 300.
            Dim intResultMS As String = (1000 - CInt(strMs1) + CInt(strMs2)).ToString
            ' From 1000 on the stop reading has passed the start one, and the ticks have already
            ' counted that second: start 200 and stop 500 give 1300, shown as 300 ms.
            If CInt(intResultMS) >= 1000 Then
                intResultMS = (CInt(intResultMS) - 1000).ToString
            End If

            lblTimeCount.Text = intTimeCountHour.ToString + "小时" + intTimeCountMin.ToString + "分钟" + intTimeCountSs.ToString + "秒钟" + intResultMS + "毫秒"
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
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
