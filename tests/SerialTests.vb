''' <summary>
''' Drives the serial link through the main form's own controls and a virtual device. It covers port
''' listing, opening and closing, a refused baud rate, and sending from areas 1 and 2 with echo and
''' counters. It also covers receive counters, timed sending, and the auto-increment that rewrites
''' the send box after each send. What the device reads is compared as dash-separated hex bytes.
''' </summary>
Public Class SerialTests

    <Fact>
    Public Sub OpenAndCloseThePort()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' A port left open by an earlier test is closed first, so the button starts
                   ' from 打开串口.
                   If f.btnOpenSerialPort.Text = "关闭串口" Then Ui.Click(f.btnOpenSerialPort)
                   ' A click on COM口 lists the ports again.
                   Ui.CallHidden(GetType(Control), "OnClick", f.cbxComName, EventArgs.Empty)
                   Assert.Contains("/dev/ttyUSB9", f.cbxComName.Items.Cast(Of String))
                   ' Only the returned device is closed here; the checks that follow show the
                   ' form's own port still open.
                   Ui.OpenVirtualPort(f).Close()
                   Assert.Equal("关闭串口", f.btnOpenSerialPort.Text)
                   Assert.Equal(Color.Green, f.btnOpenSerialPort.BackColor)
                   Assert.Equal(Color.Orange, f.lblComStatus.ForeColor)
                   Ui.Click(f.btnOpenSerialPort)
                   Assert.Equal("打开串口", f.btnOpenSerialPort.Text)
                   Assert.Equal(Color.WhiteSmoke, f.btnOpenSerialPort.BackColor)
                   ' A baud rate the port refuses: a message, and the port stays closed.
                   f.cbxBoudRate.Text = "0"
                   Dim boxes As List(Of String) = Ui.Answering(DialogResult.OK, Sub() Ui.Click(f.btnOpenSerialPort))
                   f.cbxBoudRate.Text = "9600"
                   Assert.Single(boxes)
                   Assert.Equal("打开串口", f.btnOpenSerialPort.Text)
                   ' Sending with no link open says so.
                   boxes = Ui.Answering(DialogResult.OK, Sub() Ui.Click(f.btnSendData1))
                   Assert.Equal({"错误提示|串口未打开"}, boxes)
               End Sub)
    End Sub

    <Fact>
    Public Sub SendHexAndTextWithEchoAndCounters()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Using device = Ui.OpenVirtualPort(f)
                       Ui.Click(f.btnClearData)
                       f.chxSendDisplay.Checked = True
                       f.chxHexSend1.Checked = True
                       f.txtSendData1.Text = "01 02 FF"
                       ' The hex text 01 02 FF goes out as the three bytes it names and is echoed
                       ' in the box.
                       Ui.Click(f.btnSendData1)
                       Assert.Equal("01-02-FF", Ui.DeviceReads(device))
                       Assert.Contains("01 02 FF", f.txtDisplay.Text)
                       f.chxHexSend1.Checked = False
                       f.txtSendData1.Text = "中A"
                       ' Without HEX, the text is encoded so that 中 becomes D6 D0, the same bytes
                       ' display option 2 shows as 中, and A becomes 41.
                       Ui.Click(f.btnSendData1)
                       Assert.Equal("D6-D0-41", Ui.DeviceReads(device))
                       Assert.Contains("中A", f.txtDisplay.Text)
                       ' There were two sends of three bytes each, giving 2 frames and 6 bytes.
                       Assert.Equal("2", f.lblSendFrames.Text)
                       Assert.Equal("6", f.lblSendBytes.Text)
                       ' Ctrl+2 sends area 2, Alt+2 and 清空 clear; nothing goes out while 暂停发送 holds.
                       f.chxHexSend2.Checked = True
                       f.txtSendData2.Text = "0C"
                       ' Ctrl+2 sends area 2, here the single hex byte 0C.
                       Ui.Key(f, Keys.Control Or Keys.D2)
                       Assert.Equal("0C", Ui.DeviceReads(device))
                       Ui.Click(f.btnSendPause)
                       Ui.Key(f, Keys.Control Or Keys.D2)
                       ' With 暂停发送 on, the device reads nothing; the second click on btnSendPause
                       ' turns it off before Alt+2.
                       Assert.Equal("", Ui.DeviceReads(device))
                       Ui.Click(f.btnSendPause)
                       Ui.Key(f, Keys.Alt Or Keys.D2)
                       Assert.Equal("", f.txtSendData2.Text)
                       f.txtSendData3.Text = "0D"
                       Ui.Click(f.btnClear3)
                       Assert.Equal("", f.txtSendData3.Text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceivedBytesShowInHexWithCounters()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Using device = Ui.OpenVirtualPort(f)
                       Ui.Click(f.btnClearData)
                       f.cbxDisplayOption.SelectedIndex = 6
                       Ui.DeviceSends(f, device, &HAA, &H55, &H1)
                       ' The three bytes arrive as one frame in hex, counted as 1 frame and 3
                       ' bytes.
                       Assert.Contains("AA 55 01", f.txtDisplay.Text)
                       Assert.Equal("1", f.lblFrameCount.Text)
                       Assert.Equal("3", f.lblBytesCount.Text)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TimedSendRepeatsAndStops()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Using device = Ui.OpenVirtualPort(f)
                       f.chxHexSend2.Checked = True
                       f.txtSendData2.Text = "5A"
                       f.txtTimerSend2.Text = "50"
                       f.chxTimerSend2.Checked = True
                       ' Each frame is the single byte 5A, so three or more pieces after splitting
                       ' on dashes means the timer fired at least three times in 600 ms.
                       Dim sent As String = Ui.DeviceReads(device, 600)
                       f.chxTimerSend2.Checked = False
                       Assert.True(sent.Split("-"c).Length >= 3, sent)
                       ' After unticking, 300 ms pass with nothing read, so the timer has stopped.
                       Assert.Equal("", Ui.DeviceReads(device, 300))
                       ' An empty period box sends every millisecond.
                       f.txtTimerSend2.Text = ""
                       f.chxTimerSend2.Checked = True
                       sent = Ui.DeviceReads(device, 300)
                       f.chxTimerSend2.Checked = False
                       f.txtTimerSend2.Text = "500"
                       Assert.True(sent.Split("-"c).Length >= 3, sent)
                   End Using
               End Sub)
    End Sub

    ''' <summary>
    ''' Byte n plus 1 carries through a field 1 to 4 bytes wide: upward from byte 1 low byte first,
    ''' downward from byte 5 high byte first.
    ''' </summary>
    <Fact>
    Public Sub AutoIncrementCarriesThroughTheField()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Using device = Ui.OpenVirtualPort(f)
                       f.chxAutoParity.Checked = False
                       f.chxHexSend1.Checked = True
                       f.chxAutoAdd1.Checked = True
                       f.txtAutoAddValue1.Text = "1"
                       ' The field width, 1 to 4 bytes, is chosen by rdbAddCycle1 to rdbAddCycle4.
                       Dim widths() As RadioButton = {f.rdbAddCycle1, f.rdbAddCycle2, f.rdbAddCycle3, f.rdbAddCycle4}
                       ' Each expected row is the FF bytes plus 1 within a field of w bytes. The w
                       ' bytes starting at byte n wrap to 00, the carry stops at the field's edge,
                       ' and the 55 outside it is never touched.
                       Dim lowFirst() As String = {"00 FF FF FF 55", "00 00 FF FF 55", "00 00 00 FF 55", "00 00 00 00 55"}
                       Dim highFirst() As String = {"55 FF FF FF 00", "55 FF FF 00 00", "55 FF 00 00 00", "55 00 00 00 00"}
                       For w As Integer = 0 To 3
                           widths(w).Checked = True
                           ' The byte order is set on each pass, since the second half of the loop
                           ' leaves rabAutoAddHL ticked.
                           f.rabAutoAddLH.Checked = True
                           f.txtSendData1.Text = "FF FF FF FF 55"
                           f.txtAutoAddByteNum1.Text = "1"
                           Ui.Click(f.btnSendData1)
                           Assert.Equal(lowFirst(w), f.txtSendData1.Text)
                           f.rabAutoAddHL.Checked = True
                           f.txtSendData1.Text = "55 FF FF FF FF"
                           f.txtAutoAddByteNum1.Text = "5"
                           Ui.Click(f.btnSendData1)
                           Assert.Equal(highFirst(w), f.txtSendData1.Text)
                       Next
                       ' A frame longer than the field: only the four bytes up to byte n count.
                       f.txtSendData1.Text = "AA 55 00 00 00 01"
                       f.txtAutoAddByteNum1.Text = "6"
                       Ui.Click(f.btnSendData1)
                       Assert.Equal("AA 55 00 00 00 02", f.txtSendData1.Text)
                       f.chxAutoAdd1.Checked = False
                       ' The width and order go back to 1 byte, low first.
                       f.rdbAddCycle1.Checked = True
                       f.rabAutoAddLH.Checked = True
                       ' Area 2, switched to text after its auto-add was ticked, increments its own
                       ' text, not area 1's last frame.
                       f.chxHexSend2.Checked = True
                       f.txtSendData2.Text = "12"
                       f.txtAutoAddByteNum2.Text = "1"
                       f.txtAutoAddValue2.Text = "1"
                       f.chxAutoAdd2.Checked = True
                       ' The HEX tick is removed only after auto-add is ticked, and the send must
                       ' still add 1 to area 2's own 12, giving 13.
                       f.chxHexSend2.Checked = False
                       Ui.Click(f.btnSendData2)
                       f.chxAutoAdd2.Checked = False
                       Assert.Equal("13", f.txtSendData2.Text)
                   End Using
               End Sub)
    End Sub
End Class
