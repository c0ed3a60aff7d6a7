' Handles the main form's menus and small controls. It keeps each send box's check-type button in
' step with its menu items, and exports or imports settings to one file shared with two child
' forms. It also shows child windows and appends BCC, sum, CRC8/16/32, LRC or CRC-CCITT check
' values to a send box. The right-click menu stores the name of the send box it opened on in
' strOptionRightClick, and the check and edit handlers that read it pick box 1, 2 or 3 from it, so
' that Opening handler must have run before their clicks. Check values are added only when the
' chosen box's hex-send option is ticked; otherwise a message is shown.
Imports System.Net
Imports System.Net.Sockets

Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Management  '0.10b 20141114


Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps whichever check item of the third send box is ticked to the button text and to
    ''' intAutoCheckOptionSend3: SUM 0, CRC8 1, CRC16 2, CRC32 3. It runs on mouse-over as well as
    ''' on each item's CheckedChanged. The tests run in sequence, so if several items were ticked
    ''' the last match wins: with CRC8 and CRC32 both ticked, the result is CRC32 and 3. If none is
    ''' ticked, the text and the option keep their old values.
    ''' </summary>
    Private Sub btnParitySum3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParitySum3.MouseEnter, btnParity3Crc8.CheckedChanged, btnParity3Crc32.CheckedChanged, btnParity3Crc16.CheckedChanged, btnParity3Sum.CheckedChanged
        If btnParity3Sum.Checked Then
            btnParitySum3.Text = "SUM"
            intAutoCheckOptionSend3 = 0
        End If
        If btnParity3Crc16.Checked Then
            btnParitySum3.Text = "CRC16"
            intAutoCheckOptionSend3 = 2
        End If
        If btnParity3Crc8.Checked Then
            btnParitySum3.Text = "CRC8"
            intAutoCheckOptionSend3 = 1
        End If
        If btnParity3Crc32.Checked Then
            btnParitySum3.Text = "CRC32"
            intAutoCheckOptionSend3 = 3
        End If

    End Sub

    ''' <summary>
    ''' Writes the main form's settings, then the extra-send form's, then the auto-reply form's, all
    ''' into the one chosen file in that order. Any exception is swallowed, so a failed step skips
    ''' the remaining saves and the success message without showing an error.
    ''' </summary>
    Private Sub 导出配置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 导出配置ToolStripMenuItem.Click
        With SaveFileDialog1
            ' DefaultExt gives a name typed without an extension the .ini ending.
            .DefaultExt = "ini"
            .FileName = "obtaLiaConfig"
            .Filter = " Text Decuments (*.ini) | *.ini|All files (*.*)|*.*"
            .FilterIndex = 1
            '覆盖提示
            .OverwritePrompt = True
            '对话框标题
            .Title = "导出猫猫串口网络助手配置"
            '目录恢复
            .RestoreDirectory = True
        End With
        ' Nothing is written if the dialog is cancelled.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Call MySettingSave(SaveFileDialog1.FileName)
                moreSendForm.moreSendFormConfigSave(SaveFileDialog1.FileName)
                autoAskForm.autoAskFormConfigSave(SaveFileDialog1.FileName)
                MessageBox.Show("导出配置成功", "提示")
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads settings for three forms from one file. Its whole text goes to a new configInfo for
    ''' the main form, then the extra-send and auto-reply forms each load from the same path. A file
    ''' that no longer exists is skipped without any message. An error in any step is shown and
    ''' stops the loads after it.
    ''' </summary>
    Private Sub 载入配置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 载入配置ToolStripMenuItem.Click
        Dim tmpStr As String
        Dim strFilesName As String
        With OpenFileDialog1
            .Filter = " Text Decuments (*.ini) | *.ini|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "载入猫猫串口网络助手配置"
        End With

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Try
                Dim myFileInfo As New IO.FileInfo(OpenFileDialog1.FileName)
                If myFileInfo.Exists Then
                    strFilesName = OpenFileDialog1.FileName
                    ' The whole file is read here as one string for configInfo, while the two
                    ' child forms are given only the path.
                    tmpStr = My.Computer.FileSystem.ReadAllText(strFilesName)
                    Dim configObj As New configInfo
                    configObj.loadConfig(tmpStr)
                    moreSendForm.moreSendFormConfigLoad(strFilesName)
                    autoAskForm.autoAskFormConfigLoad(strFilesName)
                    MessageBox.Show("配置信息导入成功")
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Reverse of the check-item mapping. When the first send box's button text changes to one of
    ''' the four known names, the matching item is ticked; any other text leaves the items as they
    ''' are.
    ''' </summary>
    Private Sub btnParitySum1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParitySum1.TextChanged
        If btnParitySum1.Text = "SUM" Then
            btnParity1Sum.Checked = True
        End If
        If btnParitySum1.Text = "CRC16" Then
            btnParity1Crc16.Checked = True
        End If
        If btnParitySum1.Text = "CRC8" Then
            btnParity1Crc8.Checked = True
        End If
        If btnParitySum1.Text = "CRC32" Then
            btnParity1Crc32.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the UDP target IP and port from a selected entry of the form ip:port. Text without a
    ''' colon gives a one-element array, so reading the port throws after the IP box has already
    ''' been set, and the empty Catch leaves the port box unchanged.
    ''' </summary>
    Private Sub cbxClientList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxClientList.SelectedIndexChanged
        Try
            Dim MyArray() As String
            MyArray = Split(cbxClientList.Text, ":")
            txtUdpMuBiaoIp.Text = MyArray(0)
            txtUdpMuBiaoPort.Text = MyArray(1)
        Catch ex As Exception
        End Try
    End Sub

#Region "菜单列表小窗体显示"
    ''' <summary>
    ''' The window handlers here mostly follow one order: show the form, restore it from minimized,
    ''' then switch TopMost on and straight off. The toggle lifts the window above the others once
    ''' without keeping it pinned on top.
    ''' </summary>
    Private Sub 发送扩展ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 发送扩展ToolStripMenuItem.Click
        moreSendForm.Show()                                     '窗体显示
        moreSendForm.WindowState = FormWindowState.Normal       '窗体大小正常
        moreSendForm.TopMost = True                             '窗体置前
        moreSendForm.TopMost = False                            '取消窗体总前
    End Sub

    Private Sub ASCII码表ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ASCII码表ToolStripMenuItem.Click
        ascii.Show()                  '窗体显示
        ascii.WindowState = FormWindowState.Normal      '窗体大小正常
        ascii.TopMost = True                            '窗体置前
        ascii.TopMost = False                           '取消窗体总前
    End Sub

    Private Sub 对比窗口ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 对比窗口ToolStripMenuItem.Click
        ' The send-display option is cleared before the second display window opens.
        chxSendDisplay.Checked = False
        txtDisplay2.Show()                                      '窗体显示
        txtDisplay2.WindowState = FormWindowState.Normal        '窗体大小正常
        txtDisplay2.TopMost = True                              '窗体置前
        txtDisplay2.TopMost = False                             '取消窗体总前
    End Sub
    Private Sub 字符统计ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 字符统计ToolStripMenuItem.Click
        strCount.Show()                                      '窗体显示
        strCount.WindowState = FormWindowState.Normal        '窗体大小正常
        strCount.TopMost = True                              '窗体置前
        strCount.TopMost = False                             '取消窗体总前
    End Sub
    Private Sub 参考时钟ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 参考时钟ToolStripMenuItem.Click
        clock.Show()                                      '窗体显示
        clock.WindowState = FormWindowState.Normal        '窗体大小正常
        clock.TopMost = True                              '窗体置前
        clock.TopMost = False                             '取消窗体总前
        Dim clockForm As New clock
    End Sub
    Private Sub 高级设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 高级设置ToolStripMenuItem.Click
        ' ShowDialog is modal, so the window-state lines after it only run once the dialog has
        ' closed.
        formAdvancedSetting.ShowDialog()                                      '窗体显示
        formAdvancedSetting.WindowState = FormWindowState.Normal        '窗体大小正常
        formAdvancedSetting.TopMost = True                              '窗体置前
        formAdvancedSetting.TopMost = False                             '取消窗体总前
    End Sub

    Private Sub 自动回复ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 自动回复ToolStripMenuItem.Click
        autoAskForm.Show()                                      '窗体显示
        autoAskForm.WindowState = FormWindowState.Normal        '窗体大小正常
        autoAskForm.TopMost = True                              '窗体置前
        autoAskForm.TopMost = False                             '取消窗体总前
    End Sub
#End Region

    ''' <summary>
    ''' Same text-to-item mapping as for the first send box, applied to the second box's four check
    ''' items.
    ''' </summary>
    Private Sub btnParitySum2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParitySum2.TextChanged
        If btnParitySum2.Text = "SUM" Then
            btnParity2Sum.Checked = True
        End If
        If btnParitySum2.Text = "CRC16" Then
            btnParity2Crc16.Checked = True
        End If
        If btnParitySum2.Text = "CRC8" Then
            btnParity2Crc8.Checked = True
        End If
        If btnParitySum2.Text = "CRC32" Then
            btnParity2Crc32.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the third box's items in step with its button text. Ticking an item that was unticked
    ''' raises its CheckedChanged, which runs the handler at the top of this file and sets
    ''' intAutoCheckOptionSend3 to the same choice.
    ''' </summary>
    Private Sub btnParitySum3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParitySum3.TextChanged
        If btnParitySum3.Text = "SUM" Then
            btnParity3Sum.Checked = True
        End If
        If btnParitySum3.Text = "CRC16" Then
            btnParity3Crc16.Checked = True
        End If
        If btnParitySum3.Text = "CRC8" Then
            btnParity3Crc8.Checked = True
        End If
        If btnParitySum3.Text = "CRC32" Then
            btnParity3Crc32.Checked = True
        End If
    End Sub

    Private Sub 关于ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 关于ToolStripMenuItem1.Click
        AboutBox1.ShowDialog()                      '窗体显示
        AboutBox1.WindowState = FormWindowState.Normal        '窗体大小正常
        AboutBox1.TopMost = True                              '窗体置前
        AboutBox1.TopMost = False                             '取消窗体总前
    End Sub

    Private Sub 部分使用说明ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 部分使用说明ToolStripMenuItem.Click
        reward.Show()
        reward.TopMost = True
        reward.TopMost = False
        reward.WindowState = FormWindowState.Normal
    End Sub

    Private Sub 支持ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 支持ToolStripMenuItem.Click
        money.Show()                                      '窗体显示
        money.WindowState = FormWindowState.Normal        '窗体大小正常
        money.TopMost = True                              '窗体置前
        money.TopMost = False
    End Sub

    Private Sub txtSendData1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSendData1.KeyDown
        ' Selects all text on Ctrl+A. And evaluates both tests, and any other key passes through
        ' unchanged.
        If e.KeyCode = Keys.A And e.Control = True Then
            txtSendData1.SelectAll()
        End If
    End Sub

    Private Sub txtSendData2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSendData2.KeyDown
        If e.KeyCode = Keys.A And e.Control = True Then
            txtSendData2.SelectAll()
        End If
    End Sub

    Private Sub txtSendData3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSendData3.KeyDown
        If e.KeyCode = Keys.A And e.Control = True Then
            txtSendData3.SelectAll()
        End If
    End Sub

    Private Sub cbxServerIp_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cbxServerIp.MouseClick
        ' Rebuilds the server IP list on every click from the addresses DNS resolves for this
        ' machine's own host name.
        Dim objIP() As IPAddress = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName).AddressList
        ' UBound gives -1 for an empty address list, which the check below uses to skip the loop.
        Dim length As Short = UBound(objIP)
        cbxServerIp.Items.Clear()
        If length >= 0 Then  '获取IPV4的IP
            For i As Short = 0 To length
                ' Only IPv4 (InterNetwork) addresses are listed and IPv6 entries are dropped, so a
                ' host with one IPv6 and two IPv4 addresses shows two items.
                If objIP(i).AddressFamily = Sockets.AddressFamily.InterNetwork Then
                    cbxServerIp.Items.Add(objIP(i).ToString)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Appends a BCC value as hex digits to the send box the menu was opened on, but only when that
    ''' box sends in hex.
    ''' </summary>
    Private Sub BCC校验ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BCC校验ToolStripMenuItem.Click
        Dim hexStrArr As Byte()
        Dim resultBcc As String
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                Dim objBcc As New BCC
                hexStrArr = stringToHexStrArr(txtSendData1.Text)
                ' The parsed bytes are passed with start 0 and end Length - 1, so the whole array
                ' is covered: for three bytes that is 0 to 2.
                resultBcc = Hex(objBcc.checksum(hexStrArr, 0, hexStrArr.Length - 1))
                ' Hex drops leading zeros, so a result of 10 becomes A and is padded to 0A to keep
                ' two digits.
                If resultBcc.Length = 1 Then
                    resultBcc = "0" + resultBcc
                End If
                ' The digits go straight after the existing text with no separator.
                txtSendData1.Text = txtSendData1.Text + resultBcc
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                Dim objBcc2 As New BCC
                Dim hexStrArr2 As Byte()
                Dim resultBcc2 As String
                hexStrArr2 = stringToHexStrArr(txtSendData2.Text)
                resultBcc2 = Hex(objBcc2.checksum(hexStrArr2, 0, hexStrArr2.Length - 1))
                If resultBcc2.Length = 1 Then
                    resultBcc2 = "0" + resultBcc2
                End If
                txtSendData2.Text = txtSendData2.Text + resultBcc2
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                Dim objBcc3 As New BCC
                Dim hexStrArr3 As Byte()
                Dim resultBcc3 As String
                hexStrArr3 = stringToHexStrArr(txtSendData3.Text)
                resultBcc3 = Hex(objBcc3.checksum(hexStrArr3, 0, hexStrArr3.Length - 1))
                If resultBcc3.Length = 1 Then
                    resultBcc3 = "0" + resultBcc3
                End If
                txtSendData3.Text = txtSendData3.Text + resultBcc3
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        ' Stores the Name of the control the menu was opened on, using sender late-bound. The item
        ' handlers compare this string with the three send box names, so renaming those boxes must
        ' be mirrored in every comparison.
        strOptionRightClick = sender.SourceControl.Name
    End Sub

    ''' <summary>
    ''' Appends the ParitySum result to the chosen box. boolHexSelectFlag is set to that box's hex
    ''' state before the call, and to False when the box is not in hex mode.
    ''' </summary>
    Private Sub SUM校验ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SUM校验ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                boolHexSelectFlag = True
                ' AppendText adds the value at the end of the box text without replacing what is
                ' there.
                txtSendData1.AppendText(ParitySum(txtSendData1.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                boolHexSelectFlag = True
                txtSendData2.AppendText(ParitySum(txtSendData2.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                boolHexSelectFlag = True
                txtSendData3.AppendText(ParitySum(txtSendData3.Text))
                Return
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the sum handler, with crc8Cal producing the appended value.
    ''' </summary>
    Private Sub CRC8ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRC8ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                boolHexSelectFlag = True
                txtSendData1.AppendText(crc8Cal(txtSendData1.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                boolHexSelectFlag = True
                txtSendData2.AppendText(crc8Cal(txtSendData2.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                boolHexSelectFlag = True
                txtSendData3.AppendText(crc8Cal(txtSendData3.Text))
                Return
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again, with crc16Cal producing the appended value.
    ''' </summary>
    Private Sub CRC16ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRC16ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                boolHexSelectFlag = True
                txtSendData1.AppendText(crc16Cal(txtSendData1.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                boolHexSelectFlag = True
                txtSendData2.AppendText(crc16Cal(txtSendData2.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                boolHexSelectFlag = True
                txtSendData3.AppendText(crc16Cal(txtSendData3.Text))
                Return
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same pattern again, with crc32Cal producing the appended value.
    ''' </summary>
    Private Sub CRC32ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRC32ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                boolHexSelectFlag = True
                txtSendData1.AppendText(crc32Cal(txtSendData1.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                boolHexSelectFlag = True
                txtSendData2.AppendText(crc32Cal(txtSendData2.Text))
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                boolHexSelectFlag = True
                txtSendData3.AppendText(crc32Cal(txtSendData3.Text))
                Return
            Else
                boolHexSelectFlag = False
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits the box text on single spaces into hex tokens and passes the full range 0 to Length -
    ''' 1 to LRC.Lrc. Text 01 02 03 gives three tokens, indexes 0 to 2, while two spaces in a row
    ''' add an empty token to the array.
    ''' </summary>
    Private Sub LRC单字节ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LRC单字节ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                Dim objLrc As New LRC
                Dim stringArr() As String
                Dim resultLrc As String
                stringArr = Split(txtSendData1.Text, " ")
                resultLrc = objLrc.Lrc(stringArr, 0, stringArr.Length - 1)
                txtSendData1.Text = txtSendData1.Text + resultLrc
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                Dim objLrc2 As New LRC
                Dim stringArr2() As String
                Dim resultLrc2 As String
                stringArr2 = Split(txtSendData2.Text, " ")
                resultLrc2 = objLrc2.Lrc(stringArr2, 0, stringArr2.Length - 1)
                txtSendData2.Text = txtSendData2.Text + resultLrc2
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                Dim objLrc3 As New LRC
                Dim stringArr3() As String
                Dim resultLrc3 As String
                stringArr3 = Split(txtSendData3.Text, " ")
                resultLrc3 = objLrc3.Lrc(stringArr3, 0, stringArr3.Length - 1)
                txtSendData3.Text = txtSendData3.Text + resultLrc3
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Queries WMI for every Plug and Play device and writes each one whose Name contains COM to
    ''' the receive display.
    ''' </summary>
    Private Sub GetUsbDeviceName()
        '0.10b 20141114 创建一个Management对象
        Dim objWMIService As New ManagementObjectSearcher("SELECT * FROM Win32_PnPEntity ")
        Dim objItem As ManagementObject
        For Each objItem In objWMIService.Get()
            ' A device without a Name gives Nothing here and is skipped by the next test.
            Dim str As String = CStr(objItem("Name"))
            If str IsNot Nothing Then
                ' Contains is case-sensitive, so only upper-case COM matches.
                If str.Contains("COM") Then '将name值中包含com字符的显示出来
                    txtDisplayPrintf(str)
                    If chxAutoCr.Checked = False Then
                        txtDisplay.AppendText(vbCrLf)
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Passes every space-separated token of the chosen box to CrcCCITT.CRC_CCITT and appends the
    ''' returned string directly after the existing text.
    ''' </summary>
    Private Sub CRCCCITTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CRCCCITTToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            If chxHexSend1.Checked = True Then
                Dim crcCcittObj As New CrcCCITT
                Dim crcTokens() As String
                Dim resultCrcStr As String
                crcTokens = Split(txtSendData1.Text, " ")
                resultCrcStr = crcCcittObj.CRC_CCITT(crcTokens)
                txtSendData1.Text = txtSendData1.Text + resultCrcStr
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData2" Then
            If chxHexSend2.Checked = True Then
                Dim crcCcittObj2 As New CrcCCITT
                Dim crcTokens2() As String
                Dim resultCrcStr2 As String
                crcTokens2 = Split(txtSendData2.Text, " ")
                resultCrcStr2 = crcCcittObj2.CRC_CCITT(crcTokens2)
                txtSendData2.Text = txtSendData2.Text + resultCrcStr2
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
        If strOptionRightClick = "txtSendData3" Then
            If chxHexSend3.Checked = True Then
                Dim crcCcittObj3 As New CrcCCITT
                Dim crcTokens3() As String
                Dim resultCrcStr3 As String
                crcTokens3 = Split(txtSendData3.Text, " ")
                resultCrcStr3 = crcCcittObj3.CRC_CCITT(crcTokens3)
                txtSendData3.Text = txtSendData3.Text + resultCrcStr3
                Return
            Else
                MessageBox.Show("只有选择十六进制时才能进行此操作")
            End If
        End If
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FontDialog2.ShowDialog()
    End Sub

    Private Sub 字体设置ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 字体设置ToolStripMenuItem.Click
        ' A new dialog is created on each use, and only txtDisplay's font changes, only when OK is
        ' pressed.
        Dim FontDialog1 = New FontDialog()
        If (FontDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtDisplay.Font = FontDialog1.Font
        End If

    End Sub

    ''' <summary>
    ''' These edit items act on whichever send box opened the menu. If the menu opened on any other
    ''' control, none of the names match and nothing happens.
    ''' </summary>
    Private Sub 全选ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            txtSendData1.SelectAll()
        End If
        If strOptionRightClick = "txtSendData2" Then
            txtSendData2.SelectAll()
        End If
        If strOptionRightClick = "txtSendData3" Then
            txtSendData3.SelectAll()
        End If
    End Sub

    Private Sub 复制ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            txtSendData1.Copy()
        End If
        If strOptionRightClick = "txtSendData2" Then
            txtSendData2.Copy()
        End If
        If strOptionRightClick = "txtSendData3" Then
            txtSendData3.Copy()
        End If
    End Sub

    Private Sub 粘贴ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 粘贴ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            txtSendData1.Paste()
        End If
        If strOptionRightClick = "txtSendData2" Then
            txtSendData2.Paste()
        End If
        If strOptionRightClick = "txtSendData3" Then
            txtSendData3.Paste()
        End If
    End Sub

    Private Sub 剪切ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 剪切ToolStripMenuItem.Click
        If strOptionRightClick = "txtSendData1" Then
            txtSendData1.Cut()
        End If
        If strOptionRightClick = "txtSendData2" Then
            txtSendData2.Cut()
        End If
        If strOptionRightClick = "txtSendData3" Then
            txtSendData3.Cut()
        End If
    End Sub

    ''' <summary>
    ''' This second set of edit items always acts on txtDisplay, without reading
    ''' strOptionRightClick.
    ''' </summary>
    Private Sub 全选ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全选ToolStripMenuItem1.Click
        txtDisplay.SelectAll()

    End Sub

    Private Sub 复制ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 复制ToolStripMenuItem1.Click
        txtDisplay.Copy()

    End Sub

    Private Sub 粘贴ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 粘贴ToolStripMenuItem1.Click
        txtDisplay.Paste()

    End Sub

    Private Sub 剪切ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 剪切ToolStripMenuItem1.Click
        txtDisplay.Cut()
    End Sub

    ''' <summary>
    ''' Sets boolUpdateFlag before starting updateIn on a new thread, so the flag is already True
    ''' when that thread begins. The thread is not marked as a background thread, so it keeps the
    ''' process alive until updateIn returns.
    ''' </summary>
    Private Sub 检测更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 检测更新ToolStripMenuItem.Click
        boolUpdateFlag = True
        Dim threadOne As System.Threading.Thread = New System.Threading.Thread(AddressOf updateIn)
        ' 启动载入数据线程
        threadOne.Start()
    End Sub

    ''' <summary>
    ''' Owned components are released only when disposing is True. The Finally makes the base Form
    ''' disposal run even if that release throws.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
