''' <summary>
''' Checks the main window's startup and the send box's right-click check menu, each body running
''' through Ui.Run on the shared UI thread. The first test reads the receive-box text captured when
''' the window first loaded, then confirms that the three tool windows have handles but stay hidden.
''' The second puts the hex bytes of "123456789" into send area 1, selects high-then-low byte order,
''' opens the context menu with that box as its source and clicks each check item. Before each item
''' the text is reset, so each expected suffix is appended to the same data. An LRC case then
''' follows: 01+FF = 100, whose low byte is 00. Low-byte order is restored at the end because the
''' form is shared.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowLoadsWithNotesAndToolWindows()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Assert.Contains("猫猫串口网络调试助手V4.9", Ui.StartupText)
                   For Each tool As Form In New Form() {Global.obtaLia.My.MyProject.Forms.moreSendForm, Global.obtaLia.My.MyProject.Forms.autoAskForm, Global.obtaLia.My.MyProject.Forms.wordWaveform}
                       Assert.True(tool.IsHandleCreated, tool.Name)
                       Assert.False(tool.Visible, tool.Name)
                   Next
               End Sub)
    End Sub

    ''' <summary>Each right-click check appended to "123456789" in a HEX send box, 高低 order.</summary>
    <Fact>
    Public Sub SendBoxMenuAppendsEachCheck()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   f.chxHexSend1.Checked = True
                   f.rabtnParitySumHL.Checked = True
                   Const data As String = "31 32 33 34 35 36 37 38 39"
                   For Each c In {(f.SUM校验ToolStripMenuItem, " 01 DD"), (f.CRC8ToolStripMenuItem, " F4"), (f.CRC16ToolStripMenuItem, " 4B 37"),
                                  (f.CRC32ToolStripMenuItem, " CB F4 39 26"), (f.BCC校验ToolStripMenuItem, " 31"), (f.LRC单字节ToolStripMenuItem, " 23"),
                                  (f.CRCCCITTToolStripMenuItem, " 31 C3")}
                       f.txtSendData1.Text = data
                       Ui.RightClick(f.txtSendData1)
                       c.Item1.PerformClick()
                       f.ContextMenuStrip1.Close()
                       Assert.Equal(data & c.Item2, f.txtSendData1.Text)
                   Next
                   ' A sum whose low byte is zero gives the LRC byte 00.
                   f.txtSendData1.Text = "01 FF"
                   Ui.RightClick(f.txtSendData1)
                   f.LRC单字节ToolStripMenuItem.PerformClick()
                   f.ContextMenuStrip1.Close()
                   Assert.Equal("01 FF 00", f.txtSendData1.Text)
                   f.rabtnParityLowByte.Checked = True
               End Sub)
    End Sub
End Class
