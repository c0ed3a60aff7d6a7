''' <summary>
''' Checks the 校验 function of the main form: the button that appends a check of a send area's hex
''' bytes, the check recomputed after a frame is auto-incremented on send, and the notice shown when
''' 自增自动校验 is ticked. Each test runs its steps through Ui.Run on the form from Ui.MainForm, sets
''' controls directly, clicks buttons, and asserts on box text, on labels or on the bytes a virtual
''' device reads. The chxNoHelp setting saved with SaveSetting decides whether ticking chxAutoParity
''' opens the notice, so the second and third tests each set it first. Each test ends by resetting
''' some of the options it changed.
''' </summary>
Public Class CheckTests

    ''' <summary>
    ''' The 校验 button appends the chosen method's check of "123456789" in each 校验结果 order it
    ''' honours (仅低字节, 高低, 低高), in each send area.
    ''' </summary>
    <Fact>
    Public Sub CheckButtonAppendsTheChosenMethod()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' These are the ASCII bytes of "123456789", the usual input for check values.
                   Const data As String = "31 32 33 34 35 36 37 38 39"
                   ' Index o follows the summary's order: low byte only, high then low, low then
                   ' high.
                   Dim orders() As RadioButton = {f.rabtnParityLowByte, f.rabtnParitySumHL, f.rabtnParitySumHLByte}
                   ' Each tuple holds the area's text box, hex box, check button and method
                   ' buttons in the order Sum, Crc8, Crc16, Crc32, the same order as the rows of
                   ' expected.
                   Dim areas = {(f.txtSendData1, f.chxHexSend1, f.btnParitySum1, New RadioButton() {f.btnParity1Sum, f.btnParity1Crc8, f.btnParity1Crc16, f.btnParity1Crc32}),
                                (f.txtSendData2, f.chxHexSend2, f.btnParitySum2, New RadioButton() {f.btnParity2Sum, f.btnParity2Crc8, f.btnParity2Crc16, f.btnParity2Crc32}),
                                (f.txtSendData3, f.chxHexSend3, f.btnParitySum3, New RadioButton() {f.btnParity3Sum, f.btnParity3Crc8, f.btnParity3Crc16, f.btnParity3Crc32})}
                   ' expected(m, o) has one row per method and one column per order; for Sum, 0x31
                   ' + … + 0x39 = 477 = 0x01DD, giving " DD" for the low byte, " 01 DD" high-low
                   ' and " DD 01" low-high, and the one-byte Crc8 value is the same in every
                   ' order.
                   Dim expected(,) As String = {{" DD", " 01 DD", " DD 01"}, {" F4", " F4", " F4"}, {" 37", " 4B 37", " 37 4B"}, {" 26", " CB F4 39 26", " 26 39 F4 CB"}}
                   For Each area In areas
                       area.Item2.Checked = True
                       For m As Integer = 0 To 3
                           area.Item4(m).Checked = True
                           For o As Integer = 0 To 2
                               orders(o).Checked = True
                               ' The text is reset on each pass because the button appends to
                               ' whatever the box holds.
                               area.Item1.Text = data
                               Ui.Click(area.Item3)
                               ' The message names the button, method and order, so a failure
                               ' shows which combination gave which text.
                               Assert.True(data & expected(m, o) = area.Item1.Text, area.Item3.Name & m & o & ":" & area.Item1.Text)
                           Next
                       Next
                       ' Sum is chosen again before the next area so the areas don't start from
                       ' Crc32.
                       area.Item4(0).Checked = True
                   Next
                   ' After cycling through the methods and back to Sum, the third check button's
                   ' caption is expected to read SUM.
                   Assert.Equal("SUM", f.btnParitySum3.Text)
                   f.rabtnParityLowByte.Checked = True
               End Sub)
    End Sub

    ''' <summary>After a send the frame is incremented and its old check replaced by the new frame's.</summary>
    <Fact>
    Public Sub AutoCheckReplacesTheCheckAfterIncrement()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' Marks the notice as no longer wanted, so ticking chxAutoParity below opens no
                   ' help form.
                   SaveSetting("SerialPort1", "help", "chxNoHelp", "True")
                   Using device = Ui.OpenVirtualPort(f)
                       Ui.Click(f.btnClearData)
                       f.chxHexSend1.Checked = True
                       f.btnParity1Crc16.Checked = True
                       f.rabtnParitySumHL.Checked = True
                       ' The last two bytes 61 61 stand where the two-byte check goes; counting
                       ' from the right (LH), the third byte is incremented after each send.
                       f.txtSendData1.Text = "01 02 03 61 61"
                       f.chxAutoAdd1.Checked = True
                       f.rabAutoAddLH.Checked = True
                       f.rdbAddCycle1.Checked = True
                       f.txtAutoAddByteNum1.Text = "3"
                       f.chxAutoParity.Checked = True
                       Ui.Click(f.btnSendData1)
                       ' The frame goes out as typed; only afterwards 03 becomes 04 and 61 61 is
                       ' replaced by the new check A3 20.
                       Assert.Equal("01-02-03-61-61", Ui.DeviceReads(device))
                       Assert.Equal("01 02 04 A3 20", f.txtSendData1.Text)
                       ' A SUM check counts no bytes of its own: 发字节 counts what goes out.
                       f.btnParity1Sum.Checked = True
                       f.rabtnParityLowByte.Checked = True
                       ' 07 is the one-byte sum 01 + 02 + 04.
                       f.txtSendData1.Text = "01 02 04 07"
                       Ui.Click(f.btnSendData1)
                       ' The second send carries 01 02 05 08: byte 04 went up to 05 and the check
                       ' became 01 + 02 + 05 = 08.
                       Ui.Click(f.btnSendData1)
                       Assert.Equal("01-02-04-07-01-02-05-08", Ui.DeviceReads(device))
                       ' 13 is 5 bytes from the first send plus 4 from each of the other two.
                       Assert.Equal("13", f.lblSendBytes.Text)
                       f.chxAutoParity.Checked = False
                       f.chxAutoAdd1.Checked = False
                       f.btnParity1Sum.Checked = True
                       f.rabtnParityLowByte.Checked = True
                   End Using
               End Sub)
    End Sub

    ''' <summary>Ticking 自增自动校验 shows its notice, until 不再提示 was ticked in it.</summary>
    <Fact>
    Public Sub NoticeShowsUntilNoLongerWanted()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' Turns the notice back on so ticking chxAutoParity must show it.
                   SaveSetting("SerialPort1", "help", "chxNoHelp", "False")
                   ' Clearing before ticking makes the tick a real change even if the box was
                   ' already ticked.
                   f.chxAutoParity.Checked = False
                   f.chxAutoParity.Checked = True
                   Dim notice As help = Global.obtaLia.My.MyProject.Forms.help
                   Assert.True(notice.Visible)
                   Assert.Equal("自动校验提示说明", notice.Text)
                   ' Ticking 不再提示 and pressing Button1 should store the choice, so the next tick
                   ' opens no notice.
                   notice.chxNoHelp.Checked = True
                   notice.Button1.PerformClick()
                   f.chxAutoParity.Checked = False
                   f.chxAutoParity.Checked = True
                   ' The notice is read again through My.Forms, whose default instance can be new
                   ' if the first was closed; a new one is not visible either, so the check holds
                   ' either way.
                   Assert.False(Global.obtaLia.My.MyProject.Forms.help.Visible)
                   f.chxAutoParity.Checked = False
               End Sub)
    End Sub
End Class
