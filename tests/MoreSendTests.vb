''' <summary>
''' Checks the send-extension grid against send area 2 of the main form. Adding rows updates labNum,
''' and clicking a row's cell 4 copies its data and HEX flag into area 2. With a device attached,
''' the row's bytes are what the device reads.
''' </summary>
Public Class MoreSendTests

    ''' <summary>A row's 发送 puts its string into send area 2 with its HEX and 回车 flags, and sends it when a link is open.</summary>
    <Fact>
    Public Sub RowSendGoesThroughSendArea2()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' The port is closed first, so the first cell click only shows how area 2 gets
                   ' filled.
                   If f.btnOpenSerialPort.Text = "关闭串口" Then Ui.Click(f.btnOpenSerialPort)
                   f.发送扩展ToolStripMenuItem.PerformClick()
                   Dim more As moreSendForm = Global.obtaLia.My.MyProject.Forms.moreSendForm
                   Assert.True(more.Visible)
                   Dim before As Integer = more.DataGridView1.RowCount
                   more.btnAddNewRows.PerformClick()
                   more.btnAddNewRows.PerformClick()
                   Assert.Equal((before + 2).ToString, more.labNum.Text)
                   Dim hexRow As DataGridViewRow = more.DataGridView1.Rows(before)
                   hexRow.Cells(1).Value = True
                   hexRow.Cells(2).Value = "A1 B2"
                   Dim textRow As DataGridViewRow = more.DataGridView1.Rows(before + 1)
                   textRow.Cells(2).Value = "hi"
                   textRow.Cells(3).Value = True
                   Ui.ClickCell(more.DataGridView1, 4, before)
                   Assert.Equal("A1 B2", f.txtSendData2.Text)
                   Assert.True(f.chxHexSend2.Checked)
                   Using device = Ui.OpenVirtualPort(f)
                       Ui.ClickCell(more.DataGridView1, 4, before)
                       Assert.Equal("A1-B2", Ui.DeviceReads(device))
                       Ui.ClickCell(more.DataGridView1, 4, before + 1)
                       ' The text row sends h and i as 68 69, its 回车 flag appends 0D 0A, and its
                       ' unset HEX flag clears the tick in area 2.
                       Assert.Equal("68-69-0D-0A", Ui.DeviceReads(device))
                       Assert.False(f.chxHexSend2.Checked)
                   End Using
                   more.btnDeleteRows.PerformClick()
                   Assert.Equal((before + 1).ToString, more.labNum.Text)
                   more.Close()
                   ' Close must leave the window undisposed, keeping the rows for its next
                   ' opening.
                   Assert.False(more.IsDisposed)
               End Sub)
    End Sub
End Class
