Imports System.Text.RegularExpressions

''' <summary>The receive box: its encodings and stamps, its controls and its right-click menu.</summary>
Public Class ReceiveTests

    ''' <summary>
    ''' Each call opens its own device, sends the bytes and closes the device, then returns all of
    ''' txtDisplay. Earlier text is therefore included unless the box was cleared.
    ''' </summary>
    Private Shared Function Receive(ByVal f As sendAutoParity, ByVal ParamArray bytes() As Byte) As String
        Using device = Ui.OpenVirtualPort(f)
            Ui.DeviceSends(f, device, bytes)
        End Using
        Return f.txtDisplay.Text
    End Function

    <Fact>
    Public Sub EachEncodingAndStampShows()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' Only the data is shown, without an RXD prefix or automatic newline, so the
                   ' box holds just the decoded bytes.
                   f.chxOnlyDataDisplay.Checked = True
                   f.chxReciveSendAdd.Checked = False
                   f.chxAutoCr.Checked = False
                   Dim abcd() As Byte = {&H41, &H42, &H43, &H44}
                   ' Each case pairs a display index with bytes and the expected text. Index 1
                   ' reads byte pairs low first (41 42 gives U+4241). Indexes 2 to 5 are 中 in
                   ' GB2312, UTF-8, UTF-7 and UTF-32 little-endian. Indexes 6 to 9 print each byte
                   ' as hex, three-digit decimal, three-digit octal and eight-digit binary, each
                   ' followed by a space.
                   Dim cases = {(0, abcd, "ABCD"), (1, abcd, "䉁䑃"), (2, New Byte() {&HD6, &HD0}, "中"), (3, New Byte() {&HE4, &HB8, &HAD}, "中"),
                                (4, New Byte() {&H2B, &H54, &H69, &H30, &H2D}, "中"), (5, New Byte() {&H2D, &H4E, 0, 0}, "中"), (6, abcd, "41 42 43 44 "),
                                (7, abcd, "065 066 067 068 "), (8, abcd, "101 102 103 104 "), (9, New Byte() {&H41}, "01000001 ")}
                   For Each c In cases
                       f.cbxDisplayOption.SelectedIndex = c.Item1
                       ' Clearing before each case makes the returned text belong to that case
                       ' alone.
                       Ui.Click(f.btnClearData)
                       Assert.Equal(c.Item3, Receive(f, c.Item2))
                   Next
                   f.cbxDisplayOption.SelectedIndex = 6
                   f.chxOnlyDataDisplay.Checked = False
                   f.chxCloseDate.Checked = True
                   f.chxCloseTime.Checked = True
                   Ui.Click(f.btnClearData)
                   ' With both stamp boxes ticked, the frame is prefixed by the date, the time and
                   ' the milliseconds; unticking chxCloseDate below drops only the date.
                   Assert.Matches("^\d{4}/\d\d/\d\d: \d\d:\d\d:\d\d\(\d{3}\): 41 $", Receive(f, &H41))
                   f.chxCloseDate.Checked = False
                   Ui.Click(f.btnClearData)
                   Assert.Matches("^\d\d:\d\d:\d\d\(\d{3}\): 41 $", Receive(f, &H41))
                   f.chxCloseTime.Checked = False
                   f.chxReciveSendAdd.Checked = True
                   Ui.Click(f.btnClearData)
                   Assert.Equal("RXD: 41 ", Receive(f, &H41))
                   f.chxSendDisplay.Checked = True
                   f.chxHexSend1.Checked = True
                   f.txtSendData1.Text = "42"
                   Ui.Click(f.btnSendData1)
                   ' With chxSendDisplay ticked, a sent frame joins the box with a TXD prefix
                   ' after the received line.
                   Assert.EndsWith("TXD: 42 ", f.txtDisplay.Text)
                   f.chxAutoCr.Checked = True
                   Ui.Click(f.btnClearData)
                   Receive(f, &H43)
                   ' Blank entries from the split are dropped, so the check holds whether the
                   ' newline comes before or after each frame.
                   Assert.Equal({"RXD: 43 ", "RXD: 44 "}, Regex.Split(Receive(f, &H44), "\r?\n").Where(Function(l) l <> "").ToArray())
                   f.chxAutoCr.Checked = False
                   f.chxReciveSendAdd.Checked = False
                   f.chxCloseDate.Checked = True
                   f.chxCloseTime.Checked = True
                   f.chxOnlyDataDisplay.Checked = True
               End Sub)
    End Sub

    <Fact>
    Public Sub ClearPauseFilterFindSaveAndKeys()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   f.cbxDisplayOption.SelectedIndex = 6
                   f.chxOnlyDataDisplay.Checked = True
                   f.chxAutoCr.Checked = True
                   Receive(f, &H1)
                   Ui.Click(f.btnClearData)
                   ' The clear zeroes the receive and send counters as well as the box.
                   Assert.Equal({"", "0", "0", "0", "0"}, {f.txtDisplay.Text, f.lblFrameCount.Text, f.lblBytesCount.Text, f.lblSendFrames.Text, f.lblSendBytes.Text})
                   ' 暂停显示 and F2: frames are counted, not shown.
                   Ui.Click(f.btnPauseDisplay)
                   Assert.Equal("", Receive(f, &H2))
                   ' The paused frame is still counted, starting from the zero left by the clear.
                   Assert.Equal("1", f.lblFrameCount.Text)
                   ' F2 lifts the pause so 03 shows, and the second F2 pauses again; the button
                   ' click after it releases the pause.
                   Ui.Key(f, Keys.F2)
                   Assert.Contains("03", Receive(f, &H3))
                   Ui.Key(f, Keys.F2)
                   Assert.DoesNotContain("04", Receive(f, &H4))
                   Ui.Click(f.btnPauseDisplay)
                   ' 过滤帧关键字 lets only matching frames through, and 高亮接收关键字 marks them.
                   Ui.Click(f.btnClearData)
                   f.txtFilter.Text = "AA"
                   f.chxSyncHighLight.Checked = True
                   Receive(f, &HAA, &H1)
                   ' AA 01 passes the filter and BB 02 is dropped, so the box holds only the first
                   ' frame.
                   Assert.Equal("AA 01", Receive(f, &HBB, &H2).Trim())
                   f.txtDisplay.Select(0, 2)
                   Assert.Equal(Color.YellowGreen, f.txtDisplay.SelectionBackColor)
                   ' 查找关键字 colours each match, a new keyword in the next colour.
                   Receive(f, &H1)
                   f.chxSyncHighLight.Checked = False
                   Dim colours As New List(Of Color)
                   ' The first keyword is marked in YellowGreen and the next in Violet; each check
                   ' selects the last match of its word.
                   For Each word As String In {"01", "AA"}
                       f.txtFilter.Text = word
                       Ui.Click(f.btnFind)
                       f.txtDisplay.Select(f.txtDisplay.Text.LastIndexOf(word), 2)
                       Assert.Equal(f.btnFind.BackColor, f.txtDisplay.SelectionBackColor)
                       colours.Add(f.btnFind.BackColor)
                   Next
                   Assert.Equal({Color.YellowGreen, Color.Violet}, colours)
                   f.txtFilter.Text = ""
                   ' 保存数据 appends each shown frame to the file in the path box.
                   Dim log As String = IO.Path.GetTempFileName()
                   f.txtDisplaySavePath.Text = log
                   Ui.Click(f.btnSave)
                   Assert.Equal("停止保存", f.btnSave.Text)
                   Receive(f, &H5)
                   Receive(f, &H6)
                   Ui.Click(f.btnSave)
                   Assert.Equal({"05 ", "06 "}, IO.File.ReadAllLines(log))
                   ' Ctrl+S writes the box to the file the dialog returns; Alt+C clears all.
                   Dim saved As String = IO.Path.Combine(IO.Path.GetTempPath(), "obtaLia-ctrl-s.txt")
                   IO.File.Delete(saved)
                   Ui.ChooseFile(f.SaveFileDialog1, saved, Sub() Ui.Key(f, Keys.Control Or Keys.S))
                   ' Both sides are trimmed, so only line breaks or spaces at the ends may differ.
                   Assert.Equal(f.txtDisplay.Text.Trim(), IO.File.ReadAllText(saved).Trim())
                   Ui.Key(f, Keys.Alt Or Keys.C)
                   ' Alt+C also zeroes the receive counters.
                   Assert.Equal({"", "0", "0"}, {f.txtDisplay.Text, f.lblFrameCount.Text, f.lblBytesCount.Text})
                   ' 自动清空接收 clears a box that has filled.
                   f.chxAutoClear.Checked = True
                   ' The test counts 20 pixels per line. Height \ 20 + 2 frames are more than fit,
                   ' and the box must end with fewer lines than that; for example, a height of 200
                   ' gives 12 frames and must leave fewer than 10 lines.
                   For i As Integer = 1 To f.txtDisplay.Height \ 20 + 2
                       Receive(f, CByte(i))
                   Next
                   Assert.True(f.txtDisplay.Lines.Length < f.txtDisplay.Height \ 20, f.txtDisplay.Text)
                   f.chxAutoClear.Checked = False
                   f.chxAutoCr.Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub ReceiveBoxMenuEdits()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Ui.Click(f.btnClearData)
                   ' The text is set directly, and the right-click opens ContextMenuStrip2, which
                   ' is closed at the end.
                   f.txtDisplay.Text = "abc"
                   Ui.RightClick(f.txtDisplay)
                   f.全选ToolStripMenuItem1.PerformClick()
                   Assert.Equal(3, f.txtDisplay.SelectionLength)
                   f.复制ToolStripMenuItem1.PerformClick()
                   ' Cut puts the same abc on the clipboard that copy did, so two pastes give
                   ' abcabc; TrimEnd ignores trailing whitespace.
                   f.剪切ToolStripMenuItem1.PerformClick()
                   Assert.Equal("", f.txtDisplay.Text)
                   f.粘贴ToolStripMenuItem1.PerformClick()
                   f.粘贴ToolStripMenuItem1.PerformClick()
                   Assert.Equal("abcabc", f.txtDisplay.Text.TrimEnd())
                   f.清空ToolStripMenuItem.PerformClick()
                   Assert.Equal("", f.txtDisplay.Text)
                   f.ContextMenuStrip2.Close()
               End Sub)
    End Sub
End Class
