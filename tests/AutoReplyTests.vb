Imports System.Text

Public Class AutoReplyTests

    ''' <summary>
    ''' An enabled rule whose text equals the received data (trimmed, any case) replies through send
    ''' area 3, at once or after its delay; a disabled rule or other data sends nothing.
    ''' </summary>
    <Fact>
    Public Sub MatchingRuleRepliesThroughSendArea3()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   f.自动回复ToolStripMenuItem.PerformClick()
                   Dim rules As autoAskForm = Global.obtaLia.My.MyProject.Forms.autoAskForm
                   ' The rule to check is the row at index before, the first one past the rows
                   ' already there, so rules left by other code don't shift it.
                   Dim before As Integer = rules.DataGridView1.RowCount
                   rules.btnAddNewRows.PerformClick()
                   rules.btnAddNewRows.PerformClick()
                   Assert.Equal((before + 2).ToString, rules.labNum.Text)
                   rules.btnDeleteRows.PerformClick()
                   Assert.Equal((before + 1).ToString, rules.labNum.Text)
                   Dim rule As DataGridViewRow = rules.DataGridView1.Rows(before)
                   ' Cell 1 turns the rule on, cell 2 holds the text to match and cell 3 the
                   ' reply, sent as text because chxHexSend3 is cleared below.
                   rule.Cells(1).Value = True
                   rule.Cells(2).Value = "ping"
                   rule.Cells(3).Value = "pong"
                   rule.Cells(4).Value = False
                   rules.btnEnableAutoAsk.Checked = True
                   f.cbxDisplayOption.SelectedIndex = 0
                   f.chxHexSend3.Checked = False
                   Using device = Ui.OpenVirtualPort(f)
                       ' Spaces and upper case still match "ping", and the reply "pong" arrives as
                       ' its ASCII bytes 70 6F 6E 67.
                       Ui.DeviceSends(f, device, Encoding.ASCII.GetBytes(" PING "))
                       Assert.Equal("70-6F-6E-67", Ui.DeviceReads(device))
                       ' "pin" is only a prefix of the rule text, so it must get no reply.
                       Ui.DeviceSends(f, device, Encoding.ASCII.GetBytes("pin"))
                       Assert.Equal("", Ui.DeviceReads(device))
                       ' With a 300 delay the read given 100 finds nothing yet, while the one
                       ' given 500 finds the reply.
                       rules.txtDelaySend.Text = "300"
                       rules.chxDelayReplay.Checked = True
                       Ui.DeviceSends(f, device, Encoding.ASCII.GetBytes("ping"))
                       Assert.Equal("", Ui.DeviceReads(device, 100))
                       Assert.Equal("70-6F-6E-67", Ui.DeviceReads(device, 500))
                       rules.chxDelayReplay.Checked = False
                       rule.Cells(1).Value = False
                       Ui.DeviceSends(f, device, Encoding.ASCII.GetBytes("ping"))
                       Assert.Equal("", Ui.DeviceReads(device))
                   End Using
                   ' The rule, the switch and the display option are put back so these default
                   ' form instances don't carry this state into other code.
                   rules.btnEnableAutoAsk.Checked = False
                   rules.btnDeleteRows.PerformClick()
                   rules.Close()
                   f.cbxDisplayOption.SelectedIndex = 6
               End Sub)
    End Sub
End Class
