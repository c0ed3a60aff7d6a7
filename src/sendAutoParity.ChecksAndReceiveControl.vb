' Computes a check value over the space-separated hex bytes in the second and third send boxes and
' appends it to the box's text: a byte sum, CRC-8, CRC-16 Modbus, CRC-32, BCC or LRC. The same
' form also handles clearing and searching the receive area, the save and pause toggles, the
' timestamp format, the auto-increment options, link clicks and an update check. sendParity2 and
' sendParity3 set boolHexSelectFlag before calling crc8Cal, crc16Cal, crc32Cal or ParitySum,
' because those helpers read the flag rather than a check box. The three radio buttons
' rabtnParityLowByte, rabtnParitySumHLByte and rabtnParitySumHL choose which check bytes are
' appended and in what order. btnFind_Click, txtFilter_TextChanged and btnClearData_Click share
' the search fields intFindNext, intBackColorLoopCount and strFindTextTemp1/2. updateIn fetches
' text and passes it through Invoke, and UpdateInformation then compares versions.
Imports System.Threading
Imports System.Management
Imports System.IO.Ports

Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    '通用校验发送2
    Private Sub sendParity2()
        ' The flag is copied from the check box first, because the helpers called below read
        ' boolHexSelectFlag and never look at the check box themselves.
        If Me.chxHexSend2.Checked Then
            boolHexSelectFlag = True
        Else
            boolHexSelectFlag = False
        End If
        Try
            ' Each option value from 0 to 5 selects one method, and any other value appends
            ' nothing. Options 0 to 3 append the helper's returned string, which already starts
            ' with a space. The helper returns an empty string when the box is empty or hex mode
            ' is off, so in those cases the text is left unchanged.
            If intAutoCheckOptionSend2 = 0 Then
                Me.txtSendData2.AppendText(ParitySum(Me.txtSendData2.Text))
            End If
            If intAutoCheckOptionSend2 = 2 Then
                Me.txtSendData2.AppendText(crc16Cal(Me.txtSendData2.Text))
            End If
            If intAutoCheckOptionSend2 = 1 Then
                Me.txtSendData2.AppendText(crc8Cal(Me.txtSendData2.Text))
            End If
            If intAutoCheckOptionSend2 = 3 Then
                Me.txtSendData2.AppendText(crc32Cal(Me.txtSendData2.Text))
            End If
            If intAutoCheckOptionSend2 = 4 Then '此处有一定几率发送不但，因为在第一次打开“高级设置界面”运算时发生错误，错误原因不知，第二次有可能运行正常
                '≡根据所选的校验方式，产生对应的校验值
                Dim mybcc As New BCC
                ' Unlike options 0 to 3, this branch makes no hex-flag or empty-text check. A
                ' token that does not convert to a byte throws, and the Catch below shows its
                ' message instead of appending anything.
                Dim arrBytes() As Byte = stringToHexStrArr(Me.txtSendData2.Text)
                ' checksum is given the first and last index of the byte array, so for "01 02 03"
                ' it receives 0 and 2.
                Dim myBccTemp As String = Hex(mybcc.checksum(arrBytes, 0, arrBytes.Length - 1))
                ' A one-digit result is padded, so 5 becomes "05". As with options 0 to 3, a space
                ' is put in front of it.
                If myBccTemp.Length = 1 Then myBccTemp = "0" + myBccTemp
                Me.txtSendData2.Text = Me.txtSendData2.Text + " " + myBccTemp
            End If
            If intAutoCheckOptionSend2 = 5 Then
                Dim myLrc As New LRC
                ' The text is split on single spaces without collapsing runs first, so doubled
                ' spaces pass empty elements to Lrc.
                Dim sArray As String() = Split(Me.txtSendData2.Text, " ")

                ' This uses the same first/last-index convention as option 4, but it passes the
                ' split strings rather than bytes; "01 02 03" gives indexes 0 and 2.
                Dim myLrcTemp As String = myLrc.Lrc(sArray, 0, sArray.Length - 1)
                Me.txtSendData2.Text = Me.txtSendData2.Text + " " + myLrcTemp
            End If
        Catch ex As Exception
            ' Exceptions from the byte conversion or from the checksum classes all end here, and
            ' the box keeps its earlier text.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    '通用校验发送3事件
    Private Sub btnParitySum3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParitySum3.Click '单击发送通用校验
        sendParity3()
    End Sub

    '通用校验发送3实现
    Private Sub sendParity3()
        ' These steps mirror sendParity2 for the third send box, driven by chxHexSend3 and
        ' intAutoCheckOptionSend3.
        If Me.chxHexSend3.Checked Then
            boolHexSelectFlag = True
        Else
            boolHexSelectFlag = False
        End If
        Try
            If intAutoCheckOptionSend3 = 0 Then
                Me.txtSendData3.AppendText(ParitySum(Me.txtSendData3.Text))
            End If
            If intAutoCheckOptionSend3 = 2 Then
                Me.txtSendData3.AppendText(crc16Cal(Me.txtSendData3.Text))
            End If
            If intAutoCheckOptionSend3 = 1 Then
                Me.txtSendData3.AppendText(crc8Cal(Me.txtSendData3.Text))
            End If
            If intAutoCheckOptionSend3 = 3 Then
                Me.txtSendData3.AppendText(crc32Cal(Me.txtSendData3.Text))
            End If
            If intAutoCheckOptionSend3 = 4 Then '此处有一定几率发送不但，因为在第一次打开“高级设置界面”运算时发生错误，错误原因不知，第二次有可能运行正常
                '≡根据所选的校验方式，产生对应的校验值
                Dim mybcc As New BCC
                Dim arrBytes() As Byte = stringToHexStrArr(Me.txtSendData3.Text)
                Dim myBccTemp As String = Hex(mybcc.checksum(arrBytes, 0, arrBytes.Length - 1))
                If myBccTemp.Length = 1 Then myBccTemp = "0" + myBccTemp
                Me.txtSendData3.Text = Me.txtSendData3.Text + " " + myBccTemp
            End If
            If intAutoCheckOptionSend3 = 5 Then
                Dim myLrc As New LRC
                Dim sArray As String() = Split(Me.txtSendData3.Text, " ")

                Dim myLrcTemp As String = myLrc.Lrc(sArray, 0, sArray.Length - 1)
                Me.txtSendData3.Text = Me.txtSendData3.Text + " " + myLrcTemp
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'CRC8校验值，返回字符串(包含空格)
    Private Function crc8Cal(ByVal str As String) As String
        ' An empty input yields "" with no message. Non-hex mode shows a hint and also yields "".
        ' Otherwise the result is " XX", with a one-digit CRC padded, so 7 becomes " 07".
        If str.Length > 0 Then
            If boolHexSelectFlag Then
                Dim myCrc As New myCrc8
                Dim arrBytes() As Byte = stringToHexStrArr(str)
                Dim strCrc As String = Hex(myCrc.CRC8(arrBytes))
                If strCrc.Length = 1 Then strCrc = "0" + strCrc
                Return " " + strCrc
            Else
                MessageBox.Show("小明友情提示：请勾选十六进制")
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

    'CRC16 ModBus校验值，返回字符串(包含空格)
    Private Function crc16Cal(ByVal str As String) As String
        If str.Length > 0 Then
            If boolHexSelectFlag Then
                Dim myCrc As New myCrc16ModBus
                Dim arrBytes() As Byte = stringToHexStrArr(str)
                Dim arrCrc() As Byte = myCrc.CRC16MODBUS(arrBytes)
                ' Both bytes are padded to two digits and given a leading space. For arrCrc =
                ' {&H12, &H3}, the default result is " 03 12", element 1 first.
                Dim strCrc1 As String = Hex(arrCrc(1))
                Dim strCrc0 As String = Hex(arrCrc(0))
                If strCrc1.Length = 1 Then strCrc1 = "0" + strCrc1
                If strCrc0.Length = 1 Then strCrc0 = "0" + strCrc0
                strCrc1 = " " + strCrc1
                strCrc0 = " " + strCrc0
                Dim strResult As String = strCrc1 + strCrc0
                ' The radio buttons override the default. Low-byte mode keeps only element 1 ("
                ' 03" in the example), and HL mode puts element 0 first (" 12 03").
                If rabtnParityLowByte.Checked Then strResult = strCrc1
                If rabtnParitySumHL.Checked Then strResult = strCrc0 + strCrc1
                Return strResult
            Else
                MessageBox.Show("小明友情提示：请勾选十六进制")
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

    'CRC32校验值，返回字符串(包含空格)
    Private Function crc32Cal(ByVal str As String) As String
        If str.Length > 0 Then
            If boolHexSelectFlag Then
                Dim myCrc As New myCrc32
                Dim arrBytes() As Byte = stringToHexStrArr(str)
                Dim strCrc As String = Hex(myCrc.crc32byt(arrBytes))
                ' The loop pads to eight digits by running 8 minus the length times. "1A2B3" gets
                ' three zeros and becomes "0001A2B3". An eight-digit value runs the loop zero
                ' times.
                For i As Integer = 0 To 7 - strCrc.Length '补足8位
                    strCrc = "0" + strCrc
                Next
                ' The slices are counted from the right, so only the last eight digits are used.
                ' In the "0001A2B3" example, strByte4 to strByte1 are " 00", " 01", " A2" and "
                ' B3".
                Dim strByte4 As String = " " + strCrc.Substring(strCrc.Length - 8, 2)
                Dim strByte3 As String = " " + strCrc.Substring(strCrc.Length - 6, 2)
                Dim strByte2 As String = " " + strCrc.Substring(strCrc.Length - 4, 2)
                Dim strByte1 As String = " " + strCrc.Substring(strCrc.Length - 2)
                ' By default the bytes run least significant first, giving " B3 A2 01 00".
                ' Low-byte mode keeps " B3", and HL mode gives the most significant byte first, "
                ' 00 01 A2 B3".
                strCrc = strByte1 + strByte2 + strByte3 + strByte4
                If rabtnParityLowByte.Checked Then strCrc = strByte1
                If rabtnParitySumHL.Checked Then strCrc = strByte4 + strByte3 + strByte2 + strByte1
                Return strCrc
            Else
                MessageBox.Show("小明友情提示：请勾选十六进制")
                Return ""
            End If
        Else
            Return ""
        End If
    End Function

    'ok在txt中以空格分割的字符串转换成字节数组，并返回字节数组
    Private Function stringToHexStrArr(strSendString As String) As Byte()
        Dim MyArray() As String
        '以空格为标志，将各个字符分开  
        For iii As Integer = strSendString.Length To 1 Step -1 '目的是将多个空格替换为一个
            strSendString = Replace(strSendString, Space(iii), " ")
        Next
        strSendString = Trim(strSendString)
        MyArray = Split(strSendString, " ")
        '以16进制分别将strData分开后的每个元素转化为一个新的数   
        Dim ustrData(MyArray.Length - 1) As Byte
        For i As Long = 0 To MyArray.Length - 1
            ' Each token must be a hex value from 00 to FF. Any other token makes CByte throw, and
            ' the exception reaches the caller's Try block.
            ustrData(i) = CByte("&H" & MyArray(i))
        Next i
        Return ustrData
    End Function

    ' △ok在txt中以空格分割的字符串转换成数字之和，并返回字符串(包含空格)
    '以空格为标示符分割多个数据，将各个数据转换为数字后，找出数字的总和，再转换为16进制并返回
    Private Function ParitySum(ByVal strSendString As String)
        Dim MyArray() As String
        Dim bResult As String = ""
        If strSendString.Length > 0 Then
            If boolHexSelectFlag Then
                ' Spaces are collapsed the same way as in stringToHexStrArr, but tokens here go
                ' through CInt, so a token wider than a byte, such as "1234", adds its full value
                ' to the sum.
                For iii As Integer = strSendString.Length To 1 Step -1 '目的是将多个空格替换为一个
                    strSendString = Replace(strSendString, Space(iii), " ")
                Next
                strSendString = Trim(strSendString)
                MyArray = Split(strSendString, " ")

                Dim iCountSum As UInt32
                For i As Integer = 0 To MyArray.Length - 1
                    iCountSum += CInt("&h" & MyArray(i))
                Next
                ' Low-byte mode keeps the last two hex digits of the sum. "FF 02" sums to &H101,
                ' which gives " 01", and a sum of 5 gives " 05".
                If rabtnParityLowByte.Checked Then
                    If Hex(iCountSum).Length < 2 Then
                        bResult = " 0" + Hex(iCountSum).Substring(Hex(iCountSum).Length - 1)
                    Else
                        bResult = " " + Hex(iCountSum).Substring(Hex(iCountSum).Length - 2)
                    End If
                End If
                '保留总和的高字节
                If rabtnParitySumHLByte.Checked Or rabtnParitySumHL.Checked Then
                    ' The two-byte modes build " low high" from the last four hex digits, padding
                    ' missing digits with 0, and drop any higher digits. &H1F3 gives " F3 01",
                    ' &H42 gives " 42 00" and &H12345 gives " 45 23".
                    If Hex(iCountSum).Length < 2 Then
                        bResult = " 0" + Hex(iCountSum).Substring(Hex(iCountSum).Length - 1) + " 00"
                    ElseIf Hex(iCountSum).Length = 2 Then
                        bResult = " " + Hex(iCountSum).Substring(Hex(iCountSum).Length - 2) + " 00"
                    ElseIf Hex(iCountSum).Length = 3 Then
                        bResult = " " + Hex(iCountSum).Substring(Hex(iCountSum).Length - 2) + " 0" + (Hex(iCountSum).Substring(Hex(iCountSum).Length - 3)).Substring(0, 1)
                    Else
                        bResult = " " + Hex(iCountSum).Substring(Hex(iCountSum).Length - 2) + " " + (Hex(iCountSum).Substring(Hex(iCountSum).Length - 4)).Substring(0, 2)
                    End If
                End If
            Else
                MessageBox.Show("小明友情提示：请勾选十六进制")
            End If
        End If
        ' HL mode swaps the two 3-character groups so the high byte comes first: " F3 01" becomes
        ' " 01 F3". With no mode selected, with empty input or with hex mode off, the result stays
        ' "".
        If rabtnParitySumHL.Checked AndAlso bResult.Length >= 6 Then bResult = bResult.Substring(3, 3) + bResult.Substring(0, 3)
        Return bResult
    End Function

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Forms.AboutBox1.ShowDialog()
        My.Forms.AboutBox1.TopMost = True
        My.Forms.AboutBox1.TopMost = False
    End Sub

    '清空接收区及计数
    Private Sub btnClearData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClearData.Click, 清空ToolStripMenuItem.Click
        ' Clearing both displays together with the search position and colour counter makes the
        ' next Find start at the beginning with the first colour. The receive and send counters
        ' and their labels are zeroed here too.
        txtDisplay.Clear()
        My.Forms.txtDisplay2.TextBox1.Clear()
        intFindNext = 0
        intAutoFind = 0
        intBackColorLoopCount = 0
        uintReceiveBytesCount = 0
        uintReceiveFramesCount = 0
        lblFrameCount.Text = uintReceiveFramesCount.ToString()
        lblBytesCount.Text = uintReceiveBytesCount.ToString()
        intSendBytesCount = 0
        intSendBytesFramesCount = 0
        lblSendBytes.Text = "0"
        lblSendFrames.Text = "0"
    End Sub

    Private Sub btnPauseDisplay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPauseDisplay.Click
        ' The caption text is the only state this toggle keeps, so the comparison depends on the
        ' caption string matching exactly.
        If btnPauseDisplay.Text = "暂停显示" Then
            btnPauseDisplay.Text = "继续显示"
            btnPauseDisplay.BackColor = Color.OrangeRed
        Else
            btnPauseDisplay.Text = "暂停显示"
            btnPauseDisplay.BackColor = Color.Gold
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        txtFilter.Clear()
    End Sub

    '查找并以不同颜色标记关键字
    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Repeating the same filter (ignoring case) keeps the current colour and only moves it
        ' from 0 to 1. A new filter advances the colour through 1 to 7, wrapping from 7 back to 1.
        ' For example, searching "AB" and then "CD" moves from colour 1 to colour 2.
        If String.Compare(strFindTextTemp1, strFindTextTemp2, True) = 0 Then
            strFindTextTemp2 = strFindTextTemp1
            If intBackColorLoopCount = 0 Then
                intBackColorLoopCount += 1
            End If
        Else
            strFindTextTemp2 = strFindTextTemp1
            If intBackColorLoopCount >= 7 Then
                intBackColorLoopCount = 1
            Else
                intBackColorLoopCount += 1
            End If
        End If
        ' intFindNext keeps its value between clicks. After a full pass it equals the text length,
        ' so a later click with the same filter only searches text that has been appended since,
        ' unless the filter changes or the area is cleared.
        Do While intFindNext < txtDisplay.Text.Length
            ' The search is made case-insensitive by upper-casing both strings. InStr is 1-based
            ' and returns 0 when there is no match, which is why the selection start is the result
            ' minus 1.
            intFindNext = InStr(intFindNext + 1, txtDisplay.Text.ToUpper(), txtFilter.Text.ToUpper())
            If intFindNext > 0 Then
                txtDisplay.SelectionStart = intFindNext - 1
                txtDisplay.SelectionLength = txtFilter.Text.Length
                Select Case intBackColorLoopCount
                    Case 1
                        txtDisplay.SelectionBackColor = Color.YellowGreen
                        btnFind.BackColor = Color.YellowGreen
                        btnFind.ForeColor = Color.White
                    Case 2
                        txtDisplay.SelectionBackColor = Color.Violet
                        btnFind.BackColor = Color.Violet
                    Case 3
                        txtDisplay.SelectionBackColor = Color.Yellow
                        btnFind.BackColor = Color.Yellow
                    Case 4
                        txtDisplay.SelectionBackColor = Color.Tan
                        btnFind.BackColor = Color.Tan
                    Case 5
                        txtDisplay.SelectionBackColor = Color.PaleGoldenrod
                        btnFind.BackColor = Color.PaleGoldenrod
                    Case 6
                        txtDisplay.SelectionBackColor = Color.Plum
                        btnFind.BackColor = Color.Plum
                    Case 7
                        txtDisplay.SelectionBackColor = Color.Gray
                        btnFind.BackColor = Color.Gray
                    Case Else
                        btnFind.BackColor = Color.WhiteSmoke
                        btnFind.ForeColor = Color.Black
                        intBackColorLoopCount = 0
                End Select
                ' The next search starts right after this match, so an adjacent one is found too.
                intFindNext += Math.Max(txtFilter.Text.Length - 1, 0)
            Else
                intFindNext = txtDisplay.Text.Length
            End If
        Loop
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' As with the pause button, the caption is the saving flag. The path box is locked while
        ' saving so the target cannot change in the middle of a run.
        If btnSave.Text = "保存数据" Then
            btnSave.Text = "停止保存"
            btnSave.BackColor = Color.OrangeRed
            txtDisplaySavePath.Enabled = False
        Else
            btnSave.Text = "保存数据"
            btnSave.BackColor = Color.WhiteSmoke
            btnSave.ForeColor = Color.Black
            txtDisplaySavePath.Enabled = True
        End If
    End Sub

    '选择保存路径
    Private Sub btnChangeSavePath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeSavePath.Click
        With SaveFileDialog1
            .DefaultExt = "txt"
            .FileName = "obtaLiaDataLog.txt"
            .Filter = " Text Decuments (*.txt) | *.txt|All files (*.*)|*.*"
            .FilterIndex = 1
            .OverwritePrompt = True
            .Title = "保存接收到的数据"
            .RestoreDirectory = True
        End With
        ' Only a confirmed choice replaces the path. OverwritePrompt makes the dialog ask before
        ' an existing file is chosen, and RestoreDirectory puts the working directory back
        ' afterwards.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                txtDisplaySavePath.Text = SaveFileDialog1.FileName
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub txtFilter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        ' Resetting the position makes the next Find scan the whole display again. The trimmed
        ' copy is what btnFind_Click compares with the previous filter to decide whether to change
        ' colour.
        intFindNext = 0
        intAutoFind = txtDisplay.Text.Length
        strFindTextTemp1 = Trim(txtFilter.Text)
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        My.Forms.formAdvancedSetting.ShowDialog()
        My.Forms.formAdvancedSetting.TopMost = True
        My.Forms.formAdvancedSetting.TopMost = False
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(strMorenWeb)
    End Sub

    '日期时间显示格式
    Private Sub chxCloseDate_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chxCloseDate.CheckedChanged
        ' Both handlers derive the format from the states of both boxes: date and time gives date
        ' followed by time, one box gives that part alone, and neither gives Nothing.
        If chxCloseTime.Checked Then
            If chxCloseDate.Checked Then
                strDisplayDateTimeFormat = strDisPlayDate & strDisPlayTime
            Else
                strDisplayDateTimeFormat = strDisPlayTime
            End If
        Else
            If chxCloseDate.Checked Then
                strDisplayDateTimeFormat = strDisPlayDate
            Else
                strDisplayDateTimeFormat = Nothing
            End If
        End If
    End Sub

    Private Sub chxCloseTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chxCloseTime.CheckedChanged
        ' The result matches chxCloseDate_CheckedChanged for every combination, so the order in
        ' which the boxes change does not matter.
        If chxCloseDate.Checked Then
            If chxCloseTime.Checked Then
                strDisplayDateTimeFormat = strDisPlayDate & strDisPlayTime
            Else
                strDisplayDateTimeFormat = strDisPlayDate
            End If
        Else
            If chxCloseTime.Checked Then
                strDisplayDateTimeFormat = strDisPlayTime
            Else
                strDisplayDateTimeFormat = Nothing
            End If
        End If
    End Sub

    Private Sub chxOnlyDataDisplay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chxOnlyDataDisplay.CheckedChanged
        ' Only the two boxes are disabled here; strDisplayDateTimeFormat keeps its last value.
        If chxOnlyDataDisplay.Checked Then
            chxCloseDate.Enabled = False
            chxCloseTime.Enabled = False
        Else
            chxCloseDate.Enabled = True
            chxCloseTime.Enabled = True
        End If
    End Sub

    '只允许输入数字和退格
    Private Sub txtAutoAddByteNum1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoAddByteNum1.KeyPress
        ' Only digits and backspace pass; every other key is rejected.
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtAutoAddByteNum1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoAddByteNum1.TextChanged
        ' Val turns pasted non-digit text into its leading number, or 0, so input that bypasses
        ' the KeyPress filter still gives a number.
        Dim intByteNum As Integer = CInt(Val(txtAutoAddByteNum1.Text))
        Dim intTextLength As Integer = txtSendData1.Text.Length
        ' The limit is the text length divided by 3, because each byte takes "XX ". CInt rounds,
        ' so "01 02 03" (8 characters) gives 8/3, which rounds to 3; typing 9 then resets the box
        ' to "3". Setting Text raises this event again, but the value now equals the limit, so
        ' nothing changes a second time.
        If intByteNum > CInt(intTextLength / 3) Then
            txtAutoAddByteNum1.Text = CInt(intTextLength / 3).ToString()
        End If
    End Sub

    Private Sub chxAutoAdd1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chxAutoAdd1.CheckedChanged
        If chxAutoAdd1.Checked Then
            If chxHexSend1.Checked Then
                txtAutoAddValue1.Enabled = True
            Else
                ' Unchecking here raises CheckedChanged again, which takes the Else branch; this
                ' is why auto-increment can only stay on while hex send is checked.
                chxAutoAdd1.Checked = False
                txtAutoAddValue1.Enabled = False
                MessageBox.Show("只有在十六进制发送情况下才可以进行自加", "错误提示")
            End If
        Else
            txtAutoAddValue1.Enabled = False
        End If
    End Sub

    Private Sub chxAutoAdd2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chxAutoAdd2.CheckedChanged
        If chxAutoAdd2.Checked Then
            If chxHexSend2.Checked Then
                txtAutoAddValue2.Enabled = True
            Else
                chxAutoAdd2.Checked = False
                txtAutoAddValue2.Enabled = False
                MessageBox.Show("只有在十六进制发送情况下才可以进行自加", "错误提示")
            End If
        Else
            txtAutoAddValue2.Enabled = False
        End If
    End Sub

    Private Sub chxAutoAdd3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chxAutoAdd3.CheckedChanged
        If chxAutoAdd3.Checked Then
            If chxHexSend3.Checked Then
                txtAutoAddValue3.Enabled = True
            Else
                chxAutoAdd3.Checked = False
                txtAutoAddValue3.Enabled = False
                MessageBox.Show("只有在十六进制发送情况下才可以进行自加", "错误提示")
            End If
        Else
            txtAutoAddValue3.Enabled = False
        End If
    End Sub

    Private Sub Label21_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label21.MouseEnter, Label10.MouseEnter, Label23.MouseEnter
        ' Three labels share this hint, and it is cleared on MouseLeave.
        lblShuoming.Text = "n为从第几字节开始自增"
    End Sub

    Private Sub Label21_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label21.MouseLeave, Label10.MouseLeave, Label23.MouseLeave
        lblShuoming.Text = ""
    End Sub

    Private Sub btnTimerClock_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Show is non-modal, so setting TopMost to true and then false runs while the clock form
        ' is open and brings it in front of other windows.
        My.Forms.clock.Show()
        My.Forms.clock.TopMost = True
        My.Forms.clock.TopMost = False
        Dim myClock As New clock
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Try
            ' A failure to start the target is ignored without any message; the linkLabelOther
            ' handlers below behave the same way.
            Process.Start(strWebsiteMoren)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub timerUpdate_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerUpdate.Tick
        ' Stopping on the first tick means the handler runs once for each Start.
        timerUpdate.Stop()
    End Sub

    '获取更新信息
    Private Sub updateIn()
        Try
            Thread.Sleep(100)
            Dim myUrlContent As New getURLContent
            Dim strContent As String = myUrlContent.webCaptureContent(strWebsiteURL, False)
            ' Invoke runs updateDelegate on the form's UI thread and waits for it to return. Any
            ' exception, such as a failed fetch, is swallowed, so no update information and no
            ' message appear.
            Me.Invoke(updateDelegate, New Object() {strContent, " "})
        Catch ex As Exception
        End Try
    End Sub

    Private Sub UpdateInformation(ByVal strDatas As String, ByVal strDatas1 As String)
        ' Each upDate method receives the same fetched text.
        upDate1(strDatas)
        upDate2(strDatas)
        upDate3(strDatas)
        upDate4(strDatas)
        upDate5(strDatas)
        upDate6(strDatas)
        upDate7(strDatas)
        upDate8(strDatas)
        upDate9(strDatas)
        upDate10(strDatas)
        upDate11(strDatas)
        upDate12(strDatas)
        upDate13(strDatas)
        th1.Abort()
        ' When the link text contains the current version, the "up to date" message appears only
        ' while boolUpdateFlag is set, and clearing the flag shows it at most once.
        If LinkLabel1.Text.Contains(strCurrentVersion) Then
            If boolUpdateFlag Then
                boolUpdateFlag = False
                MessageBox.Show("当前已是最新版本，V" + strCurrentVersion, "更新提示")
            End If
        Else
            ' The newer version is read from the last three characters of the link text; for
            ' example, text ending in "2.6" gives 2.6. A prompt appears only if the fetched text
            ' contains the marker string and that number is greater than the current version.
            Dim dblNewVersion As Double = Convert.ToDouble(LinkLabel1.Text.Substring(LinkLabel1.Text.Length - 3, 3))
            Dim dblCurrentVersion As Double = Convert.ToDouble(strCurrentVersion)
            If strDatas.Contains("最新版本") And dblNewVersion > dblCurrentVersion Then
                If MessageBox.Show("发现新版本,更好体验,是否现在更新？", "更新后不再提示,建议更新", MessageBoxButtons.YesNoCancel) = DialogResult.Yes Then
                    Process.Start(strMorenWeb)
                End If
            End If
        End If
    End Sub

    Private Sub linkLabelOther1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther1.LinkClicked
        Try
            ' As with the other numbered links, any exception from starting the target is
            ' swallowed.
            Process.Start(strOtherDefault1)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther2.LinkClicked
        Try
            Process.Start(strOtherDefault2)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther3_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther3.LinkClicked
        Try
            Process.Start(strOtherDefault3)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther4_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther4.LinkClicked
        Try
            Process.Start(strOtherDefault4)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther5_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther5.LinkClicked
        Try
            Process.Start(strOtherDefault5)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther6_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther6.LinkClicked
        Try
            Process.Start(strOtherDefault6)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther7_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther7.LinkClicked
        Try
            Process.Start(strOtherDefault7)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther8_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther8.LinkClicked
        Try
            Process.Start(strOtherDefault8)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther9.LinkClicked
        Try
            Process.Start(strOtherDefault9)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub linkLabelOther10_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linkLabelOther10.LinkClicked
        Try
            Process.Start(strOtherDefault10)
        Catch ex As Exception
        End Try
    End Sub

    '在字符串中查找关键字，关键字后3位为长度，返回其后对应长度的内容
    Private Function strFindKeyWord(ByVal strSources As String, ByVal strKeyWord As String)
        Dim intKeyPos As UInteger = 0
        ' InStr returns the keyword's 1-based position. The three characters right after the
        ' keyword are read as the length, and the content starts one character after those digits.
        ' For "abc#KEY005xHELLO" with keyword "#KEY", the length is "005" and the result is
        ' "HELLO". The keyword must be present in the source.
        intKeyPos = InStr(strSources, strKeyWord)
        Dim strLength As String = strSources.Substring(intKeyPos + strKeyWord.Length - 1, 3)
        Return strSources.Substring(intKeyPos + strKeyWord.Length + 3, CInt(strLength))
    End Function
End Class
