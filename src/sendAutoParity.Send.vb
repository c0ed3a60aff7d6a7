' Handles the sending side of the form: serial port settings chosen in combo boxes, and three send
' units that each have a send button, a timer, a clear button and optional auto-increment and
' check code. A button or timer tick calls SendData1, 2 or 3, which sets boolHexSelectFlag from
' the unit's hex box and passes the unit's text to SendData. SendData writes it to UDP or the
' serial port, echoes it in red, and copies it into strSendStringTemp. After that send, AutoAdd
' (low byte first) or AutoAddHL (high byte first) increments a chosen byte field inside
' strSendStringTemp; the old check bytes are then stripped, sendParity1, 2 or 3 appends a fresh
' one, and the result becomes the unit's text for the next send. Hex text is handled as two-digit
' bytes separated by single spaces, and all the offset arithmetic relies on that layout.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Text
Imports Microsoft.VisualBasic
Imports System.Net.Sockets
Imports System.Drawing.Drawing2D

Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the port list on every click; any exception from GetUsbDeviceName is discarded so
    ''' the list is still refreshed from GetAvailableSerialPorts.
    ''' </summary>
    Private Sub cbxComName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxComName.Click
        Dim comNames() As String
        Try
            GetUsbDeviceName()
        Catch ex As Exception
        End Try
        comNames = GetAvailableSerialPorts()
        ' Clearing first keeps repeated clicks from adding the same port twice.
        cbxComName.Items.Clear()
        For i As Integer = 0 To comNames.Length - 1
            Me.cbxComName.Items.Add(comNames(i))
        Next


    End Sub

    ''' <summary>
    ''' Each setting handler closes the port before changing it, because SerialPort refuses a new
    ''' PortName while open; after any change the port stays closed until it is opened again.
    ''' </summary>
    Private Sub cbxComName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxComName.SelectedIndexChanged
        MySerialPorts.Close()                                          '关闭串口
        CloseStatusDisplay()                                            '关闭端口号错误时的窗体显示
        MySerialPorts.PortName = cbxComName.SelectedItem.ToString       '设置串口名
    End Sub

    Private Sub cbxBoudRate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxBoudRate.SelectedIndexChanged
        MySerialPorts.Close()                                                   '关闭串口
        CloseStatusDisplay()                                                    '关闭端口号错误时的窗体显示
        ' The selected item text is parsed as a number, so an item of "9600" sets 9600 baud.
        MySerialPorts.BaudRate = UInt64.Parse(cbxBoudRate.SelectedItem)           '设置波特率
    End Sub

    Private Sub cbxDataBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDataBits.SelectedIndexChanged
        MySerialPorts.Close()                                           '关闭串口
        CloseStatusDisplay()                                            '关闭端口号错误时的窗体显示
        MySerialPorts.DataBits = Integer.Parse(cbxDataBits.SelectedItem) '设置数据位
    End Sub

    Private Sub cbxParityBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxParityBits.SelectedIndexChanged
        MySerialPorts.Close()                                                   '关闭串口
        CloseStatusDisplay()                                                    '关闭端口号错误时的窗体显示
        ' The list index is taken as the Parity value, so the items must follow the enum order
        ' None, Odd, Even, Mark, Space; index 2 gives Even.
        MySerialPorts.Parity = cbxParityBits.SelectedIndex.ToString             '设置校验位
    End Sub

    Private Sub cbxStopBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxStopBits.SelectedIndexChanged
        MySerialPorts.Close()                                                    '关闭串口
        CloseStatusDisplay()                                                     '关闭端口号错误时的窗体显示
        ' Index plus one maps onto StopBits and skips None: index 0 gives One, 1 gives Two and 2
        ' gives OnePointFive, so the list must be in that order.
        MySerialPorts.StopBits = cbxStopBits.SelectedIndex + 1                   '设置停止位
    End Sub

    ''' <summary>
    ''' Sending is allowed when either the serial port is open or UDP sending is checked, since
    ''' SendData picks UDP when that box is checked; otherwise only a message box appears and
    ''' nothing is sent.
    ''' </summary>
    Private Sub btnSendData1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendData1.Click

        '如果串口开启，可以发送数据
        If MySerialPorts.IsOpen Or chxUdpSend.Checked Then
            SendData1()
        Else
            MessageBox.Show("串口未打开", "错误提示")
        End If
    End Sub

    Private Sub btnSendData2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendData2.Click
        If MySerialPorts.IsOpen Or chxUdpSend.Checked Then
            SendData2()
        Else
            MessageBox.Show("串口未打开", "错误提示")
        End If
    End Sub

    Private Sub btnSendData3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendData3.Click
        If MySerialPorts.IsOpen Or chxUdpSend.Checked Then

            SendData3()
        Else
            MessageBox.Show("串口未打开", "错误提示")
        End If
    End Sub

    ''' <summary>
    ''' Auto-add is unchecked along with the text, so SendData1 skips the increment step until it is
    ''' checked again.
    ''' </summary>
    Private Sub btnClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear1.Click
        txtSendData1.Clear()
        chxAutoAdd1.Checked = False
    End Sub

    Private Sub btnClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear2.Click
        txtSendData2.Clear()
        chxAutoAdd2.Checked = False
    End Sub

    Private Sub btnClear3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear3.Click
        txtSendData3.Clear()
        chxAutoAdd3.Checked = False
    End Sub


    ''' <summary>
    ''' Unchecking can also come from SendData, whose hex-error path clears all three timer boxes;
    ''' this handler then stops Timer1 and unlocks the interval box.
    ''' </summary>
    Private Sub chxTimerSend1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chxTimerSend1.CheckedChanged

        If chxTimerSend1.Checked Then '定时发送开启
            ' The interval box is locked while the timer runs; its TextChanged has set the interval.
            txtTimerSend1.Enabled = False
            Timer1.Start()
        Else
            txtTimerSend1.Enabled = True
            Timer1.Stop()
        End If
    End Sub

    Private Sub chxTimerSend2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chxTimerSend2.CheckedChanged

        If chxTimerSend2.Checked Then '定时发送开启
            txtTimerSend2.Enabled = False
            Timer2.Start()
        Else
            txtTimerSend2.Enabled = True
            Timer2.Stop()
        End If
    End Sub

    Private Sub chxTimerSend3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chxTimerSend3.CheckedChanged
        If chxTimerSend3.Checked Then '定时发送开启
            txtTimerSend3.Enabled = False
            Timer3.Start()
        Else
            txtTimerSend3.Enabled = True
            Timer3.Stop()

        End If
    End Sub

    ''' <summary>
    ''' Each tick re-checks the route, so with the port closed and UDP off a tick sends nothing and
    ''' shows no error box, unlike the button.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If MySerialPorts.IsOpen Or chxUdpSend.Checked Then
            SendData1()
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If MySerialPorts.IsOpen Or chxUdpSend.Checked Then
            SendData2()
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If MySerialPorts.IsOpen Or chxUdpSend.Checked Then
            SendData3()
        End If
    End Sub


    '自动加1函数AutoAdd:主要通过将字符串依次截取成十六进制字节格式，将截取的字节数通过转换为整数再加1，判断进制大小死进制则通过
    '移位运算进一步对所截取到的字符串进行转换计算后再进行拼接输出到发送窗口，模式与转换后的方向相关。转换后的字符串需顺序对调后
    '再移到到发送缓存中。
    Private Function AutoAdd(ByVal txtAutoAddByteNum As String, ByVal txtAutoAddValue As String)
        ' Adds txtAutoAddValue to a little-endian field that starts at the 1-based byte number
        ' txtAutoAddByteNum in strSendStringTemp and is 1 to 4 bytes wide according to the
        ' rdbAddCycle buttons, then writes it back low byte first. Example with "01 FF 00 05",
        ' byte 2, value 1 and width 2: the field FF 00 is 0x00FF, plus 1 is 0x0100, written as 00
        ' 01, which gives "01 00 01 05". Any exception, such as a byte number past the end, is
        ' swallowed and the text is returned as it was, because strSendStringTemp is only assigned
        ' at the end.
        Try

            ' Each byte takes three characters, two hex digits and a space, so byte 2 starts at
            ' offset 3 and its digits end before offset 5.
            Dim AutoAddByteStar As Integer = (Val(txtAutoAddByteNum) - 1) * 3
            Dim AutoAddByteEnd As Integer = (Val(txtAutoAddByteNum) - 1) * 3 + 2
            Dim strTempByte As String = strSendStringTemp.Substring(AutoAddByteStar, 2)
            Dim strTempSending As String = strSendStringTemp.Substring(0, AutoAddByteStar)    '截取要发送的字符前段
            ' The tail starts at the space after the target byte, so for "01 FF 00 05" and byte 2
            ' it is " 00 05".
            Dim strTempSendingEnd As String = strSendStringTemp.Substring(AutoAddByteEnd, strSendStringTemp.Length - AutoAddByteEnd) '截取要发送的字符后段

            Dim strAutoAdd As String
            strAutoAdd = strTempSendingEnd
            Dim StrAutoAddHex As String
            '这里比较麻烦，不想在逐次转换输出串口时的时候进行转换了，想处理完后再发送，所以处理比较麻烦
            '想步通过直接操作的地址方式，其实前面可以通过补零然后将进制大小重写入串根据不同的顺序取不同字节得到新的字符串
            Dim i1, i2 As Integer
            Dim u1 As UInt32
            Dim u2, u3 As UInt64
            Dim result As UInt64

            Dim newStr As String
            StrAutoAddHex = ""
            ' Every pass replaces from the untouched strAutoAdd, so only the last pass, which
            ' removes single spaces, counts: " 00 05" becomes "0005".
            For AutoTrimString As Integer = strAutoAdd.Length To 1 Step -1
                StrAutoAddHex = Replace(strAutoAdd, Space(AutoTrimString), "")
            Next
            ' Putting the target byte first and the following bytes after it makes the target the
            ' lowest byte of the field.
            StrAutoAddHex = strTempByte + Trim(StrAutoAddHex)                                         '字符串转换需要高位在左侧

            Dim CountAutoAddHex As Integer = StrAutoAddHex.Length
            ' Right-padding with zeros to eight digits treats missing following bytes as zero, so
            ' "FF0005" becomes "FF000500".
            If CountAutoAddHex < 8 Then                                                                '采用32位的计算方式
                For AutoAddHex As Integer = 1 To 8 - CountAutoAddHex
                    StrAutoAddHex = StrAutoAddHex & "0"
                Next
            End If
            ' Digits 2-3, 4-5 and 6-7 are the second, third and fourth bytes of the field,
            ' weighted 256, 65536 and 16777216 below; strByte1 to strByte4 are fields also written
            ' by AutoAddHL.
            strByte4 = StrAutoAddHex.Substring(6, 2)
            strByte3 = StrAutoAddHex.Substring(4, 2)
            strByte2 = StrAutoAddHex.Substring(2, 2)

            i1 = CInt("&H" & strTempByte)
            ' The increment is read by Val as decimal, so "10" adds ten.
            i2 = CInt(Val(txtAutoAddValue))
            u1 = CType("&H" & strByte2, UInt32) * 256
            u2 = CType("&H" & strByte3, UInt64) * 65536
            u3 = CType("&H" & strByte4, UInt64) * 16777216
            ' Every byte is added, not just the target, so a carry moves into the higher bytes:
            ' 0xFF + 1 + 5*65536 gives 0x50100.
            result = i1 + i2 + u1 + u2 + u3
            newStr = Hex(result)
            CountAutoAddHex = newStr.Length
            If CountAutoAddHex < 8 Then                                                                '采用32位的计算方式
                For AutoAddHex As Integer = 1 To 8 - CountAutoAddHex
                    newStr = "0" & newStr
                Next
            End If
            ' Keeping the last eight digits wraps the sum at 32 bits, so FFFFFFFF plus 1 becomes
            ' 00000000.
            If newStr.Length > 8 Then
                newStr = newStr.Substring(newStr.Length - 8)

            End If
            ' newStr is big-endian, so for "00050100" strByte1 is 00, strByte2 01, strByte3 05 and
            ' strByte4 00.
            strByte4 = newStr.Substring(0, 2)
            strByte3 = newStr.Substring(2, 2)
            strByte2 = newStr.Substring(4, 2)
            strByte1 = newStr.Substring(6, 2)
            ' The checked width decides how many result bytes are written, lowest first, and how
            ' many following bytes are cut from the tail, so the total byte count stays the same.
            If rdbAddCycle1.Checked Then

                newStr = strByte1
            End If

            ' Each dropped byte removes three characters from the tail, so " 00 05" keeps " 05";
            ' when the tail holds fewer bytes than the width needs, the later branches remove as
            ' many as it has.
            If rdbAddCycle2.Checked Then
                If strAutoAdd.Length > 2 Then
                    strAutoAdd = strAutoAdd.Substring(3, strAutoAdd.Length - 3)
                End If
                newStr = strByte1 + " " + strByte2
            End If

            If rdbAddCycle3.Checked Then
                If strAutoAdd.Length > 5 Then

                    strAutoAdd = strAutoAdd.Substring(6, strAutoAdd.Length - 6)
                ElseIf strAutoAdd.Length > 2 Then
                    strAutoAdd = strAutoAdd.Substring(3, strAutoAdd.Length - 3)
                End If
                newStr = strByte1 + " " + strByte2 + " " + strByte3
            End If

            If rdbAddCycle4.Checked Then
                If strAutoAdd.Length > 8 Then
                    strAutoAdd = strAutoAdd.Substring(9, strAutoAdd.Length - 9)
                ElseIf strAutoAdd.Length > 5 Then
                    strAutoAdd = strAutoAdd.Substring(6, strAutoAdd.Length - 6)
                ElseIf strAutoAdd.Length > 2 Then
                    strAutoAdd = strAutoAdd.Substring(3, strAutoAdd.Length - 3)
                End If
                newStr = strByte1 + " " + strByte2 + " " + strByte3 + " " + strByte4
            End If
            ' The prefix, the rewritten field and the remaining tail are rejoined into the next
            ' text to send.
            strSendStringTemp = strTempSending + newStr + strAutoAdd
        Catch ex As Exception

        End Try
        Return strSendStringTemp
    End Function


    '高位在前的自动相加
    Private Function AutoAddHL(ByVal txtAutoAddByteNum As String, ByVal txtAutoAddValue As String, ByVal iNum As Integer)
        ' Does the same increment as AutoAdd for a big-endian field that ends at the chosen byte:
        ' the target is the lowest byte, the bytes before it are the higher ones, and the result
        ' is written back high byte first. Example with "01 FF 00 05", byte 3, value 1 and width
        ' 2: the field FF 00 is 0xFF00, plus 1 gives 0xFF01, written as FF 01, which gives "01 FF
        ' 01 05". iNum picks which unit's intStartByte field receives the width.
        Try

            Dim AutoAddByteStar As Integer = (Val(txtAutoAddByteNum) - 1) * 3
            Dim AutoAddByteEnd As Integer = (Val(txtAutoAddByteNum) - 1) * 3 + 2
            Dim strTempByte As String = strSendStringTemp.Substring(AutoAddByteStar, 2)
            Dim strTempSending As String = strSendStringTemp.Substring(0, AutoAddByteStar)    '截取要发送的字符前段
            Dim strTempSendingEnd As String = strSendStringTemp.Substring(AutoAddByteEnd, strSendStringTemp.Length - AutoAddByteEnd) '截取要发送的字符后段

            Dim strAutoAdd As String
            ' Here the prefix, not the tail, supplies the higher bytes, for example "01 FF " for
            ' byte 3.
            strAutoAdd = strTempSending
            Dim StrAutoAddHex As String
            '这里比较麻烦，不想在逐次转换输出串口时的时候进行转换了，想处理完后再发送，所以处理比较麻烦
            '想步通过直接操作的地址方式，其实前面可以通过补零然后将进制大小重写入串根据不同的顺序取不同字节得到新的字符串
            Dim i1, i2 As Integer
            Dim u1 As UInt32
            Dim u2, u3 As UInt64
            Dim result As UInt64

            Dim newStr As String
            StrAutoAddHex = ""
            For AutoTrimString As Integer = strAutoAdd.Length To 1 Step -1
                StrAutoAddHex = Replace(strAutoAdd, Space(AutoTrimString), "")
            Next

            ' The preceding bytes go on the left so the target stays the lowest byte: "01FF" +
            ' "00" is "01FF00".
            StrAutoAddHex = Trim(StrAutoAddHex) + strTempByte                                         '字符串转换需要高位在左侧

            Dim CountAutoAddHex As Integer = StrAutoAddHex.Length
            ' Left-padding to eight digits, as in "0001FF00", keeps the target at the right end;
            ' missing earlier bytes count as zero.
            If CountAutoAddHex < 8 Then                                                                '采用32位的计算方式
                For AutoAddHex As Integer = 1 To 8 - CountAutoAddHex
                    StrAutoAddHex = "0" & StrAutoAddHex
                Next
            End If
            ' Offsets count from the right end, so with more than three preceding bytes only the
            ' three nearest the target are used.
            strByte4 = StrAutoAddHex.Substring(StrAutoAddHex.Length - 8, 2)
            strByte3 = StrAutoAddHex.Substring(StrAutoAddHex.Length - 6, 2)
            strByte2 = StrAutoAddHex.Substring(StrAutoAddHex.Length - 4, 2)

            i1 = CInt("&H" & strTempByte)
            i2 = CInt(Val(txtAutoAddValue))
            u1 = CType("&H" & strByte2, UInt32) * 256
            u2 = CType("&H" & strByte3, UInt64) * 65536
            u3 = CType("&H" & strByte4, UInt64) * 16777216
            ' In the example, 0x00 + 1 + 0xFF*256 + 0x01*65536 gives 0x1FF01, so below strByte2
            ' becomes FF and strByte1 becomes 01.
            result = i1 + i2 + u1 + u2 + u3
            newStr = Hex(result)
            CountAutoAddHex = newStr.Length
            If CountAutoAddHex < 8 Then                                                                '采用32位的计算方式
                For AutoAddHex As Integer = 1 To 8 - CountAutoAddHex
                    newStr = "0" & newStr
                Next
            End If
            If newStr.Length > 8 Then
                newStr = newStr.Substring(newStr.Length - 8)

            End If
            strByte4 = newStr.Substring(0, 2)
            strByte3 = newStr.Substring(2, 2)
            strByte2 = newStr.Substring(4, 2)
            strByte1 = newStr.Substring(6, 2)
            ' AutoAddByteStar is reused here to hold the field width, 1 to 4, which is recorded
            ' per unit after the rebuild.
            If rdbAddCycle1.Checked Then
                newStr = strByte1
                AutoAddByteStar = 1

            End If

            If rdbAddCycle2.Checked Then
                ' Bytes now come off the end of the prefix instead of the tail: "01 FF " minus
                ' three characters is "01 ", and the field is written highest byte first.
                If strTempSending.Length > 2 Then
                    strTempSending = strTempSending.Substring(0, strTempSending.Length - 3)
                End If
                newStr = strByte2 + " " + strByte1
                AutoAddByteStar = 2
            End If

            If rdbAddCycle3.Checked Then
                If strTempSending.Length > 5 Then
                    strTempSending = strTempSending.Substring(0, strTempSending.Length - 6)
                ElseIf strTempSending.Length > 2 Then
                    strTempSending = strTempSending.Substring(0, strTempSending.Length - 3)
                End If
                newStr = strByte3 + " " + strByte2 + " " + strByte1
                AutoAddByteStar = 3
            End If

            If rdbAddCycle4.Checked Then
                If strTempSending.Length > 8 Then
                    strTempSending = strTempSending.Substring(0, strTempSending.Length - 9)
                ElseIf strTempSending.Length > 5 Then
                    strTempSending = strTempSending.Substring(0, strTempSending.Length - 6)
                ElseIf strTempSending.Length > 2 Then
                    strTempSending = strTempSending.Substring(0, strTempSending.Length - 3)
                End If
                newStr = strByte4 + " " + strByte3 + " " + strByte2 + " " + strByte1
                AutoAddByteStar = 4
            End If
            ' The tail is kept unchanged, and the written field takes the place of the consumed
            ' prefix bytes and the target.
            strSendStringTemp = strTempSending + newStr + strTempSendingEnd

            ' Only an iNum of 1, 2 or 3 records the width; AutoAdd records none.
            If iNum = 1 Then intStartByte1 = AutoAddByteStar
            If iNum = 2 Then intStartByte2 = AutoAddByteStar
            If iNum = 3 Then intStartByte3 = AutoAddByteStar
        Catch ex As Exception

        End Try
        Return strSendStringTemp
    End Function

    'send1发送单元，根据十六进制复选选择
    '第1发送单元数据发送，txtSendData1数据发送
    '1、自动处理
    '2、清空发送窗口
    Private Sub SendData1()
        ' SendData reads boolHexSelectFlag to choose between hex and text, so the flag is set from
        ' this unit's box first.
        If chxHexSend1.Checked Then
            boolHexSelectFlag = True
        Else
            boolHexSelectFlag = False
        End If
        ' SendData sends the text as it stands and copies it into strSendStringTemp, so the
        ' increment below changes the next send, not this one.
        SendData(txtSendData1.Text)

        ' Auto-add runs only with a positive byte number and while the pause button still shows
        ' 暂停发送, the same caption SendData requires before it sends.
        If chxAutoAdd1.Checked And txtAutoAddByteNum1.Text.Length > 0 And Val(txtAutoAddByteNum1.Text) > 0 And btnSendPause.Text = "暂停发送" Then

            If rabAutoAddLH.Checked Then
                strSendStringTemp = AutoAdd(txtAutoAddByteNum1.Text, txtAutoAddValue1.Text)
            Else
                strSendStringTemp = AutoAddHL(txtAutoAddByteNum1.Text, txtAutoAddValue1.Text, 1)
            End If

            ' The box is cleared because sendParity1 works on txtSendData1's text: the stripped
            ' frame is put there, the new check code is appended, and the result is read back.
            txtSendData1.Clear()

            If chxAutoParity.Checked Then
                ' Check code length in bytes is 1 for the low-byte option, 2 for option 2, 4 for
                ' option 3, 2 for option 0 with a two-byte sum choice, and otherwise 1; it has to
                ' match what sendParity1 appends.
                intLenAutoParity1 = 1

                If rabtnParityLowByte.Checked Then
                    intLenAutoParity1 = 1
                ElseIf intAutoCheckOptionSend1 = 2 Then
                    intLenAutoParity1 = 2
                ElseIf intAutoCheckOptionSend1 = 3 Then
                    intLenAutoParity1 = 4
                ElseIf intAutoCheckOptionSend1 = 0 And (rabtnParitySumHLByte.Checked Or rabtnParitySumHL.Checked) Then
                    intLenAutoParity1 = 2
                End If

                '发送除去当前校验位
                If strSendStringTemp.Length > intLenAutoParity1 * 3 Then
                    ' Removing length*3 characters drops each old check byte with its leading
                    ' space, so "01 02 03 AB" minus three is "01 02 03"; text no longer than that
                    ' keeps its old check code.
                    txtSendData1.Text = strSendStringTemp.Substring(0, strSendStringTemp.Length - intLenAutoParity1 * 3)
                    sendParity1()
                    strSendStringTemp = txtSendData1.Text

                End If

            End If


            ' The updated frame is shown in the box and becomes the text that the next press or
            ' tick sends.
            txtSendData1.Text = strSendStringTemp

        End If
    End Sub

    '第2发送单元和第3发送单元分别发送
    Private Sub SendData2()
        ' Follows the same steps as SendData1 with unit 2's boxes, counters and sendParity2, and
        ' passes iNum 2 to AutoAddHL.
        If chxHexSend2.Checked Then
            boolHexSelectFlag = True
        Else
            boolHexSelectFlag = False
        End If
        SendData(txtSendData2.Text)
        If chxAutoAdd2.Checked And txtAutoAddByteNum2.Text.Length > 0 And Val(txtAutoAddByteNum2.Text) > 0 And btnSendPause.Text = "暂停发送" Then
            If rabAutoAddLH.Checked Then
                strSendStringTemp = AutoAdd(txtAutoAddByteNum2.Text, txtAutoAddValue2.Text)
            Else
                strSendStringTemp = AutoAddHL(txtAutoAddByteNum2.Text, txtAutoAddValue2.Text, 2)
            End If

            txtSendData2.Clear()

            If chxAutoParity.Checked Then
                intLenAutoParity2 = 1

                If rabtnParityLowByte.Checked Then
                    intLenAutoParity2 = 1
                ElseIf intAutoCheckOptionSend2 = 2 Then
                    intLenAutoParity2 = 2
                ElseIf intAutoCheckOptionSend2 = 3 Then
                    intLenAutoParity2 = 4
                ElseIf intAutoCheckOptionSend2 = 0 And (rabtnParitySumHLByte.Checked Or rabtnParitySumHL.Checked) Then
                    intLenAutoParity2 = 2
                End If

                '发送除去当前校验位
                If strSendStringTemp.Length > intLenAutoParity2 * 3 Then
                    txtSendData2.Text = strSendStringTemp.Substring(0, strSendStringTemp.Length - intLenAutoParity2 * 3)
                    sendParity2()
                    strSendStringTemp = txtSendData2.Text

                End If
            End If
            txtSendData2.Text = strSendStringTemp
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps for unit 3, with iNum 3 and sendParity3.
    ''' </summary>
    Private Sub SendData3()
        If chxHexSend3.Checked Then
            boolHexSelectFlag = True
        Else
            boolHexSelectFlag = False
        End If
        SendData(txtSendData3.Text)
        If chxAutoAdd3.Checked And txtAutoAddByteNum3.Text.Length > 0 And Val(txtAutoAddByteNum3.Text) > 0 And btnSendPause.Text = "暂停发送" Then
            If rabAutoAddLH.Checked Then
                strSendStringTemp = AutoAdd(txtAutoAddByteNum3.Text, txtAutoAddValue3.Text)
            Else
                strSendStringTemp = AutoAddHL(txtAutoAddByteNum3.Text, txtAutoAddValue3.Text, 3)
            End If

            txtSendData3.Clear()
            If chxAutoParity.Checked Then
                intLenAutoParity3 = 1

                If rabtnParityLowByte.Checked Then
                    intLenAutoParity3 = 1
                ElseIf intAutoCheckOptionSend3 = 2 Then
                    intLenAutoParity3 = 2
                ElseIf intAutoCheckOptionSend3 = 3 Then
                    intLenAutoParity3 = 4
                ElseIf intAutoCheckOptionSend3 = 0 And (rabtnParitySumHLByte.Checked Or rabtnParitySumHL.Checked) Then
                    intLenAutoParity3 = 2
                End If

                '发送除去当前校验位
                If strSendStringTemp.Length > intLenAutoParity3 * 3 Then
                    txtSendData3.Text = strSendStringTemp.Substring(0, strSendStringTemp.Length - intLenAutoParity3 * 3)
                    sendParity3()
                    strSendStringTemp = txtSendData3.Text

                End If
            End If

            txtSendData3.Text = strSendStringTemp
        End If
    End Sub


    ''' <summary>
    ''' Sends one unit's text as hex bytes or GB2312 text over UDP or the serial port, echoes and
    ''' logs it, and updates the counters. It first copies the unit's text to strSendStringTemp,
    ''' which the auto-add step of the same unit works on.
    ''' </summary>
    Private Sub SendData(ByVal strSendString As String)
        Try
            ' The copy is made before the empty and pause checks, so auto-add still has the unit's
            ' text when nothing was sent.
            strSendStringTemp = strSendString
            ' The display length before anything is echoed marks where this call's output starts,
            ' which the red colouring below relies on.
            Dim SelectPostion As UInt32 = txtDisplay.TextLength    '记录文本框长度位置

            ' Empty text, or a pause button not showing 暂停发送, sends nothing.
            If strSendString.Length > 0 And btnSendPause.Text = "暂停发送" Then

                If boolHexSelectFlag = True Then
                    If strSendString.Length > 0 Then

                        Try
                            ' Tokens are split on single spaces and read as hex, so "01 0A FF"
                            ' gives bytes 1, 10 and 255; a token above FF overflows the Byte and
                            ' lands in the Catch.
                            Dim strArray() As String = Split(strSendString, " ")
                            Dim BytesData(strArray.Length - 1) As Byte
                            intSendBytesCount += strArray.Length
                            For iLoop As Integer = 0 To strArray.Length - 1
                                BytesData(iLoop) = Val("&h" & strArray(iLoop))
                            Next

                            ' A checked UDP box sends through udpSendData instead of the serial
                            ' port.
                            If chxUdpSend.Checked = True Then
                                udpSendData(BytesData)
                            Else

                                MySerialPorts.Write(BytesData, 0, BytesData.Length)

                            End If


                            '将发送内容显示到屏上
                            If btnPauseDisplay.Text = "暂停显示" And chxSendDisplay.Checked Then
                                ' The echo happens only while display is not paused and the send
                                ' display box is checked; the log is saved only while the save
                                ' button reads 停止保存.
                                Dim strTemp As String = strDisplayFormatTx(strDisplayDateTimeFormat) + strSendString + " "
                                txtDisplayPrintf(strTemp)

                                If btnSave.Text = "停止保存" Then
                                    SaveDisplayDatas(strDisplayFormatTx(strDisplayDateTimeFormat) + strSendString + " ", txtDisplaySavePath.Text)
                                End If
                            End If

                            ' Frames count once per call, while bytes count once per token in hex
                            ' mode.
                            intSendBytesFramesCount += 1
                            lblSendFrames.Text = intSendBytesFramesCount.ToString
                            lblSendBytes.Text = intSendBytesCount.ToString
                        Catch ex As Exception
                            ' A hex format error unchecks every timer box, which stops all three
                            ' timers through their CheckedChanged handlers, so the error box is
                            ' not raised again on each tick.
                            If chxTimerSend1.Checked Then
                                chxTimerSend1.Checked = False
                            End If
                            If chxTimerSend2.Checked Then
                                chxTimerSend2.Checked = False
                            End If
                            If chxTimerSend3.Checked Then
                                chxTimerSend3.Checked = False
                            End If
                            MessageBox.Show("请输入正确发送格式的十六进制数", "十六进制输入错误提示")
                        End Try
                    End If
                Else
                    Dim BytesDataAscii As Byte()
                    ' Text mode encodes with GB2312, where a Chinese character takes two bytes, so
                    ' the byte count can exceed the character count.
                    BytesDataAscii = Encoding.GetEncoding("GB2312").GetBytes(strSendString)                 '改为GB2312中文编码
                    If chxUdpSend.Checked = True Then
                        udpSendData(BytesDataAscii)
                    Else
                        MySerialPorts.Write(BytesDataAscii, 0, BytesDataAscii.Length)
                    End If

                    intSendBytesCount += BytesDataAscii.Length

                    If btnPauseDisplay.Text = "暂停显示" And chxSendDisplay.Checked Then
                        Dim strTemp1 As String = strDisplayFormatTx(strDisplayDateTimeFormat) + strSendString + " "
                        txtDisplayPrintf(strTemp1)

                        If btnSave.Text = "停止保存" Then
                            SaveDisplayDatas(strDisplayFormatTx(strDisplayDateTimeFormat) + strSendString + " ", txtDisplaySavePath.Text)
                        End If
                    End If

                    intSendBytesFramesCount += 1
                    lblSendFrames.Text = intSendBytesFramesCount.ToString
                    lblSendBytes.Text = intSendBytesCount.ToString
                End If
            End If

            '将传入的字符串以红色显示出来
            txtDisplay.SelectionStart = SelectPostion
            ' The selection covers everything appended since SelectPostion and colours it red;
            ' when nothing was echoed its length is zero.
            txtDisplay.SelectionLength = txtDisplay.TextLength - SelectPostion
            txtDisplay.SelectionColor = System.Drawing.Color.Red

            If chxAutoClear.Checked Then
                Dim RowCount As Integer = txtDisplay.GetLineFromCharIndex(txtDisplay.Text.Length)
                ' The number of lines that fit is estimated as the box height over 20, so a
                ' 400-pixel box is cleared once the last character's line index reaches 20.
                Dim LineCount_RowCount As Integer = txtDisplay.Height / 20 '获取行数
                If (RowCount >= LineCount_RowCount) And btnPauseDisplay.Text = "暂停显示" Then
                    intFindNext = 0  '计数清零从头重新来
                    intAutoFind = 0
                    txtDisplay.Clear()
                    My.Forms.txtDisplay2.TextBox1.Clear() '清空第二个文本框
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub txtTimerSend1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimerSend1.KeyPress
        ' Only digits and backspace reach the box, keeping the interval a plain number.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' An empty or zero box sets 1 ms, since a Windows Forms Timer rejects intervals below 1; "500"
    ''' sets 500 ms.
    ''' </summary>
    Private Sub txtTimerSend1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimerSend1.TextChanged
        If Val(txtTimerSend1.Text) <= 0 Then
            Timer1.Interval = 1
        Else
            Timer1.Interval = Val(txtTimerSend1.Text)
        End If
    End Sub

    Private Sub txtTimerSend2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimerSend2.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtTimerSend2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimerSend2.TextChanged
        If Val(txtTimerSend2.Text) <= 0 Then
            Timer2.Interval = 1
        Else
            Timer2.Interval = Val(txtTimerSend2.Text)
        End If
    End Sub

    Private Sub txtTimerSend3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimerSend3.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtTimerSend3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTimerSend3.TextChanged
        If Val(txtTimerSend3.Text) <= 0 Then
            Timer3.Interval = 1
        Else
            Timer3.Interval = Val(txtTimerSend3.Text)
        End If
    End Sub

    ''' <summary>
    ''' Manual check-code button for unit 1; SendData1 calls the same routine after auto-add.
    ''' </summary>
    Private Sub btnParitySum1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParitySum1.Click
        sendParity1()
    End Sub

    ''' <summary>
    ''' Appends a check code to unit 1's text according to intAutoCheckOptionSend1: 0 ParitySum, 1
    ''' crc8Cal, 2 crc16Cal, 3 crc32Cal, 4 BCC, 5 LRC; any other value appends nothing. Errors are
    ''' shown in a message box.
    ''' </summary>
    Private Sub sendParity1()
        If chxHexSend1.Checked Then
            boolHexSelectFlag = True
        Else
            boolHexSelectFlag = False
        End If
        Try

            If intAutoCheckOptionSend1 = 0 Then
                txtSendData1.AppendText(ParitySum(txtSendData1.Text))
            End If
            If intAutoCheckOptionSend1 = 2 Then
                txtSendData1.AppendText(crc16Cal(txtSendData1.Text))
            End If
            If intAutoCheckOptionSend1 = 1 Then
                txtSendData1.AppendText(crc8Cal(txtSendData1.Text))
            End If

            If intAutoCheckOptionSend1 = 3 Then
                txtSendData1.AppendText(crc32Cal(txtSendData1.Text))
            End If
            If intAutoCheckOptionSend1 = 4 Then
                Dim instance As New BCC
                Dim arrBytes() As Byte = stringToHexStrArr(txtSendData1.Text)
                ' BCC's checksum is given indexes 0 to Length-1 of the parsed bytes; Hex drops
                ' leading zeros, so a value of 0xA is padded to "0A" before it is appended after a
                ' space.
                Dim strCheck As String = Hex(instance.checksum(arrBytes, 0, arrBytes.Length - 1))
                If strCheck.Length = 1 Then
                    strCheck = "0" + strCheck
                End If
                txtSendData1.Text += " " + strCheck
            End If
            If intAutoCheckOptionSend1 = 5 Then
                Dim instance As New LRC
                ' LRC receives the space-separated tokens, and its string result is appended after
                ' a space.
                Dim Data() As String = Split(txtSendData1.Text, " ")
                Dim strCheck As String = instance.Lrc(Data, 0, Data.Length - 1)
                txtSendData1.Text += " " + strCheck
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Appends unit 2's check code through sendParity2.
    ''' </summary>
    Private Sub btnParitySum2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnParitySum2.Click
        sendParity2()


    End Sub


End Class
