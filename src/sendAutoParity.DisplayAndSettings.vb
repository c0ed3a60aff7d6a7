' Handles each received frame on the main form. MyStringProcessing runs up to three field analyses
' through WordsAnalysis, which cut a byte range out of a space-separated hex string, convert it to
' an integer and plot it on the waveform form. It then prints, filters, highlights, saves and
' auto-clears the frame in the receive boxes. Button captions double as state flags: the text a
' button shows is compared literally, so the caption set by a click or by KeyDown decides whether
' display, saving and analysis run. Load applies port defaults, warms up the helper forms and
' reads the ini file; FormClosed writes the settings back through SaveDisplayDatas, which appends
' one line per call.
Imports System.IO
Imports System.IO.Ports
Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strData is the frame text for the main box and the save file; strData2 goes only to the
    ''' second box, and only when that box shows both forms.
    ''' </summary>
    Public Sub MyStringProcessing(ByVal strData As String, ByVal strData2 As String)
        ' Holds the main box length from before anything is appended, so the blue colouring below
        ' covers just this frame's text.
        Dim displayLastLong As UInt32
        '*******************************************************************
        displayLastLong = Me.txtDisplay.Text.Length

        If boolUdpConnectSuccess Then clientListUpdate()

        ' Analysis runs only while the button reads "暂停分析", which means analysis is active. It
        ' also needs display option 6, the index that CommPortSetup selects.
        If chxWord1.Checked = True And btnPauseWordAn.Text = "暂停分析" And cbxDisplayOption.SelectedIndex = 6 Then
            ' WordsAnalysis reads intXYSeries to pick the chart series, so it must be set before
            ' each call; the three blocks run in order 1, 2, 3 on the same frame.
            intXYSeries = 1  'addd at 2018 0917
            WordsAnalysis(chxFrameHeader.Checked, strData, txtFrameHeader.Text, CInt(Val(txtWord1StartByte.Text)), CInt(Val(txtWord1Step.Text)), rdbWord1DaDuan.Checked)
        End If

        If chxWord2.Checked = True And btnPauseWordAn.Text = "暂停分析" And cbxDisplayOption.SelectedIndex = 6 Then
            intXYSeries = 2 'addd at 2018 0917
            WordsAnalysis(chxFrameHeader2.Checked, strData, txtFrameHeader2.Text, CInt(Val(txtWord2StartByte.Text)), CInt(Val(txtWord2Step.Text)), rdbWord2DaDuan.Checked)
        End If

        If chxWord3.Checked = True And btnPauseWordAn.Text = "暂停分析" And cbxDisplayOption.SelectedIndex = 6 Then
            intXYSeries = 3 'addd at 2018 0917
            WordsAnalysis(chxFrameHeader3.Checked, strData, txtFrameHeader3.Text, CInt(Val(txtWord3StartByte.Text)), CInt(Val(txtWord3Step.Text)), rdbWord3DaDuan.Checked)
        End If


        ' untXYCount is the shared x value for all three series. It grows once per frame, whether
        ' or not any analysis ran, so one frame's three points share an x position.
        untXYCount += 1

        Try
            If btnPauseDisplay.Text = "暂停显示" Then

                Dim strDisplayBoxTransfered As String

                ' In Visual Basic a string compared with = Nothing is also True when it is empty,
                ' so an empty source filter counts as none here.
                If txtFilter.TextLength = 0 And udpIpportFilter = Nothing Then
                    strDisplayBoxTransfered = strDisplayFormatRx(strDisplayDateTimeFormat) + strData
                    txtDisplayPrintf(strDisplayBoxTransfered)
                    If txtDisplay2.boolHexAsciiBothDisplay Then txtDisplay2.TextBox1.AppendText(strDisplayFormatRx(strDisplayDateTimeFormat) + strData2)

                    If btnSave.Text = "停止保存" Then SaveDisplayDatas(strDisplayFormatRx(strDisplayDateTimeFormat) + strData, txtDisplaySavePath.Text)
                    ' The selection runs from the saved length to the new end: an old length of
                    ' 120 plus 30 new characters colours characters 120 to 149 blue.
                    Me.txtDisplay.SelectionStart = displayLastLong
                    Me.txtDisplay.SelectionLength = txtDisplay.Text.Length - displayLastLong
                    Me.txtDisplay.SelectionColor = Color.Blue
                Else
                    Dim filterStr As String
                    filterStr = txtFilter.Text
                    ' A source filter from the network side is copied into the filter box only
                    ' while the box is empty and only-data mode is off, so the same match test and
                    ' highlighting use it; the user's text is put back after the test.
                    If (udpIpportFilter <> Nothing) And (txtFilter.Text.Length = 0) And (chxOnlyDataDisplay.Checked = False) Then txtFilter.Text = udpIpportFilter
                    ' Both sides are upper-cased, so the match ignores case; with an empty filter
                    ' text Contains returns True and every frame passes.
                    If strData.ToUpper.Contains(txtFilter.Text.ToUpper) Then


                        strDisplayBoxTransfered = strDisplayFormatRx(strDisplayDateTimeFormat) + strData
                        txtDisplayPrintf(strDisplayBoxTransfered)
                        If txtDisplay2.boolHexAsciiBothDisplay Then txtDisplay2.TextBox1.AppendText(strDisplayFormatRx(strDisplayDateTimeFormat) + strData2)

                        If btnSave.Text = "停止保存" Then SaveDisplayDatas(strDisplayFormatRx(strDisplayDateTimeFormat) + strData, txtDisplaySavePath.Text)
                        Me.txtDisplay.SelectionStart = displayLastLong
                        Me.txtDisplay.SelectionLength = txtDisplay.Text.Length - displayLastLong
                        Me.txtDisplay.SelectionColor = Color.Blue

                        ' intAutoFind is a form field that keeps its position between frames, so
                        ' each pass searches only from where the previous scan stopped. Example:
                        ' filter "AB" found at 1-based position 5 selects from index 4 for 2
                        ' characters and leaves intAutoFind at 6. With no match it jumps to the
                        ' text length, which ends the loop until more text arrives.
                        If chxSyncHighLight.Checked = True And Trim(txtFilter.Text) <> "" Then
                            While intAutoFind < txtDisplay.Text.Length
                                intAutoFind = InStr(intAutoFind + 1, txtDisplay.Text.ToUpper, txtFilter.Text.ToUpper)
                                If intAutoFind > 0 Then
                                    txtDisplay.SelectionStart = intAutoFind - 1
                                    txtDisplay.SelectionLength = txtFilter.Text.Length
                                    txtDisplay.SelectionBackColor = Color.YellowGreen
                                    ' The next search starts right after this match.
                                    intAutoFind += txtFilter.Text.Length - 1
                                Else
                                    intAutoFind = txtDisplay.Text.Length
                                End If
                            End While
                        End If
                    End If
                    txtFilter.Text = filterStr
                End If
            End If

            ' Auto-reply sees every frame, even while display is paused or the frame was filtered
            ' out, as long as a port is open or UDP sending is ticked.
            If obtaLia.autoAskForm.boolAutoAskEnable = True AndAlso ((MySerialPorts.IsOpen = True) Or chxUdpSend.Checked = True) Then
                obtaLia.autoAskForm.AutoAskFunction(strData)
            End If

            ' The counters are not changed here; this only refreshes their labels.
            lblFrameCount.Text = uintReceiveFramesCount.ToString
            lblBytesCount.Text = uintReceiveBytesCount.ToString

            ' The source filter is cleared after each frame, so it applies only to the frame it
            ' was set for.
            udpIpportFilter = Nothing
            If lblServerStatus.ForeColor = Color.Red Then lblServerStatus.ForeColor = Color.Orange

            If chxAutoClear.Checked = True Then
                Dim displayLine As UInt32
                displayLine = txtDisplay.GetLineFromCharIndex(txtDisplay.Text.Length)
                Dim lineRate As Integer
                ' Estimates the visible line count at 20 pixels per line: a 400-pixel box gives
                ' 20, so the boxes clear once the last character sits on line index 20 or beyond.
                ' The / division yields a Double that is rounded to even on assignment, so 410
                ' pixels (20.5) also gives 20.
                lineRate = txtDisplay.Height / 20
                ' The two search positions index into the text about to be cleared, so they
                ' restart at 0 with it.
                If (displayLine >= lineRate) And btnPauseDisplay.Text = "暂停显示" Then
                    intFindNext = 0 '加入每次清空屏幕时，当前ctrl+f搜索也清空，127两屏时搜索出bug,2016.1116
                    intAutoFind = 0 '高亮也硬件
                    txtDisplay.Clear()
                    txtDisplay2.TextBox1.Clear()
                End If
            End If

        Catch ex As Exception
            ' Any exception in display, auto-reply or clearing is shown in full in a message box,
            ' and the remaining steps for this frame are skipped.
            MsgBox(ex.ToString)
        End Try

    End Sub

    '波形分析1函数

    Private Sub WordsAnalysis(ByVal chxFrameHeaderChx As Boolean, ByVal strDat As String, ByVal strHeader As String, ByVal intStart As Integer, ByVal intStep As Integer, ByVal rdbWord1DaDuanChx As Boolean)
        ' Expects strDat as hex bytes each written as two digits plus a space, three characters
        ' per byte, which is why every byte count is multiplied by 3. intStart and intStep are
        ' byte counts; intStart is measured from the header's first byte when header checking is
        ' on, otherwise from the frame start. Each step is logged to txtAnLogInf with a running
        ' number kept in intLineNumPrintf across calls.
        Try

            txtAnLogInf.AppendText("****************************" & vbCrLf)
            Dim strWord1 As String
            Dim strWord2 As String
            Dim strWord4 As String
            Dim intCheckHeader As Integer
            Dim intStartPos As Integer

            strWord1 = Nothing
            ' With header checking off, intCheckHeader stays 1 and intStartPos 0, so the field is
            ' taken from the start of the frame.
            intCheckHeader = 1
            intStartPos = 0
            intLineNumPrintf += 1

            txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "字段" & intXYSeries.ToString & "原始数据" & strDat & vbCrLf)

            If chxFrameHeaderChx = True Then

                If strDat.Contains(strHeader) Then
                    intLineNumPrintf += 1
                    txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "检测到帧头" & strHeader)
                    intCheckHeader = 1
                    ' InStr is 1-based: a header at character 7 is reported as byte (6 \ 3) + 1 =
                    ' 3, and intStartPos then becomes the 0-based offset 6 that Substring needs.
                    intStartPos = InStr(1, strDat, strHeader)

                    txtAnLogInf.AppendText(" 帧头起始位置为数据包的第" & ((intStartPos - 1) \ 3 + 1).ToString & "个字节" & vbCrLf)
                    intStartPos = intStartPos - 1
                Else
                    intLineNumPrintf += 1
                    txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "Error未检测到帧头.." & vbCrLf)
                    intCheckHeader = 0
                End If

            End If
            If intCheckHeader = 1 Then
                ' Checks that the field fits in what remains after the offset. Example: "AA 55 01
                ' 02 03 " (15 characters), header at offset 0, start 2, step 2: 15 - 0 - 6 = 9,
                ' which is at least 6, so Substring(6, 6) gives "01 02 ".
                If strDat.Length - intStartPos - intStart * 3 >= intStep * 3 Then 'Changed at 2021102
                    strWord1 = strDat.Substring(intStartPos + intStart * 3, intStep * 3)
                    intLineNumPrintf += 1
                    txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "字段提取成功" & strWord1)

                    strWord2 = Nothing
                    ' Big-endian keeps the byte order and drops every space: "01 02 " becomes
                    ' "0102".
                    If rdbWord1DaDuanChx Then
                        For i = 0 To strWord1.Length - 1
                            If strWord1.Substring(i, 1) <> " " Then strWord2 += strWord1.Substring(i, 1)
                        Next
                    Else
                        ' Little-endian trims, splits on spaces and joins the pieces from last to
                        ' first: "01 02 " becomes "0201".
                        strWord1 = Trim(strWord1)
                        Dim strArr() As String
                        strArr = Split(strWord1, " ")
                        For i = 0 To strArr.Length - 1
                            strWord2 = strWord2 + strArr(strArr.Length - 1 - i)
                        Next

                    End If
                    ' Written without a line number, so it continues the extraction line above,
                    ' which ends without a line break.
                    txtAnLogInf.AppendText(",大小端结果" & strWord2 & vbCrLf) '这里解析

                    intLineNumPrintf += 1
                    txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "结果转换为十六进制" & strWord2 & vbCrLf)

                    strWord4 = Nothing
                    Dim lngFieldValue As Long
                    ' Assigning the "&H"-prefixed string to a Long uses Visual Basic's implicit
                    ' string conversion, which reads it as hex: "&H0102" gives 258 and "&H0201"
                    ' gives 513. More than 16 hex digits cannot fit a Long, and the exception goes
                    ' to the Catch.
                    lngFieldValue = "&H" & strWord2
                    strWord4 = lngFieldValue.ToString
                    intLineNumPrintf += 1
                    txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "结果转换为整数" & strWord4 & vbCrLf)

                    '下面是波形显示程序，对第一个字段asddb的结果strWord4进行波形显示

                    If wordWaveform.Visible = True Then
                        ' CUInt takes any 4-byte field, 80000000 and above included. A longer
                        ' field above FFFFFFFF throws, and the Catch logs the step-length message.
                        If intXYSeries = 1 Then wordWaveform.Chart1AddPointSeries0(untXYCount, CUInt(strWord4)) 'modified 20180917
                        If intXYSeries = 2 Then wordWaveform.Chart1AddPointSeries1(untXYCount, CUInt(strWord4)) 'modified 20180917
                        If intXYSeries = 3 Then wordWaveform.Chart1AddPointSeries2(untXYCount, CUInt(strWord4)) 'modified 20180917
                    End If
                Else
                    intLineNumPrintf += 1
                    txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "Error字段位置长度不足步长值.." & vbCrLf)
                End If
            End If
            ' The log is cleared after 500 numbered lines only when the auto-clear box is ticked,
            ' and the counter restarts with it.
            If chxAutoCLearDebug.Checked = True And intLineNumPrintf > 500 Then
                txtAnLogInf.Clear()
                intLineNumPrintf = 0
            End If
        Catch ex As Exception

            intLineNumPrintf += 1
            ' Any failure in the conversions lands here.
            txtAnLogInf.AppendText(intLineNumPrintf.ToString & ":" & "ERROR 101..字段步长值最多8个字节" & vbCrLf)

            If chxAutoCLearDebug.Checked = True And intLineNumPrintf > 500 Then
                txtAnLogInf.Clear()
                intLineNumPrintf = 0
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Opens the file in append mode, creating it if absent, then writes one line and closes it on
    ''' every call. Any failure, such as a bad path, is ignored, so saving stops without notice.
    ''' </summary>
    Public Sub SaveDisplayDatas(ByVal str As String, ByVal strP As String)
        Try
            Dim ssWriter As StreamWriter = New StreamWriter(strP, True)
            ssWriter.WriteLine(str)

            ssWriter.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Open look: the caption switches to the close action and the pause button turns gold; the
    ''' caption's foreground colour is left as it is.
    ''' </summary>
    Private Sub OpenStatusDisplay()
        lblComStatus.ForeColor = Color.Orange
        btnOpenSerialPort.Text = "关闭串口"
        btnPauseDisplay.BackColor = Color.Gold
        btnOpenSerialPort.BackColor = Color.Green
    End Sub

    ''' <summary>
    ''' Returns the buttons to their closed look; both the success and the failure paths of
    ''' btnOpenSerialPort_Click use it.
    ''' </summary>
    Private Sub CloseStatusDisplay()
        lblComStatus.ForeColor = Color.Black
        btnOpenSerialPort.Text = "打开串口"
        btnOpenSerialPort.ForeColor = Color.Black
        btnPauseDisplay.BackColor = Color.WhiteSmoke
        btnOpenSerialPort.BackColor = Color.WhiteSmoke
    End Sub


    ''' <summary>
    ''' Fills the port list and gives each settings box a default only when nothing is selected, so
    ''' a selection made before the call is kept. Baud index 6 and index 0 for data, parity and stop
    ''' bits are positions in the combo lists.
    ''' </summary>
    Private Sub CommPortSetup()
        boolFirstLoad = True
        Dim port As String()
        Dim i As Integer
        port = GetAvailableSerialPorts()

        cbxComName.Items.Clear()
        For i = 0 To port.Length - 1
            cbxComName.Items.Add(port(i))
        Next
        ' With no ports found there is no index 0: the port name is then left as it is, and the
        ' other defaults, including display option 6, are still set.
        If cbxComName.SelectedIndex = -1 And cbxComName.Items.Count > 0 Then cbxComName.SelectedIndex = 0

        If cbxBoudRate.SelectedIndex = -1 Then cbxBoudRate.SelectedIndex = 6

        If cbxDataBits.SelectedIndex = -1 Then cbxDataBits.SelectedIndex = 0
        If cbxParityBits.SelectedIndex = -1 Then cbxParityBits.SelectedIndex = 0
        If cbxStopBits.SelectedIndex = -1 Then cbxStopBits.SelectedIndex = 0

        '初始化串口状态
        lblComStatus.ForeColor = Color.Black

        With MySerialPorts
            ' Item text is converted to each numeric property, but Parity takes the selected index
            ' itself, so the parity list must follow the Parity enumeration: 0 None, 1 Odd, 2
            ' Even, 3 Mark, 4 Space.
            If cbxComName.SelectedIndex >= 0 Then .PortName = cbxComName.Items(cbxComName.SelectedIndex).ToString()
            .BaudRate = cbxBoudRate.Items(cbxBoudRate.SelectedIndex).ToString()
            .DataBits = cbxDataBits.Items(cbxDataBits.SelectedIndex).ToString()
            .StopBits = cbxStopBits.Items(cbxStopBits.SelectedIndex).ToString()
            .Parity = cbxParityBits.SelectedIndex.ToString()
        End With
        ' Always sets display option 6, the index MyStringProcessing requires before any field
        ' analysis runs.
        cbxDisplayOption.SelectedIndex = 6

    End Sub

    ''' <summary>
    ''' The first StreamWriter, opened with append False, creates or empties the file; each
    ''' SaveDisplayDatas call then appends one line. Each line is a label and its values, all
    ''' separated by ":=", ending with "End"; check boxes are written as True or False.
    ''' </summary>
    Public Sub MySettingSave(ByVal path As String)

        Try
            Dim sw3 As StreamWriter = New StreamWriter(path, False)
            sw3.Close()
            Dim str3 As String
            str3 = Nothing
            SaveDisplayDatas("COM口:=" + cbxComName.Text + ":=" + "End", path)
            SaveDisplayDatas("波特率:=" + cbxBoudRate.Text + ":=" + "End", path)
            SaveDisplayDatas("数据位:=" + cbxDataBits.Text + ":=" + "End", path)
            SaveDisplayDatas("校验位:=" + cbxParityBits.Text + ":=" + "End", path)
            SaveDisplayDatas("停止位:=" + cbxStopBits.Text + ":=" + "End", path)


            SaveDisplayDatas("自动换行:=" + chxAutoCr.Checked.ToString + ":=" + wordWaveform.txtXInterval.Text + ":=" + wordWaveform.txtYInterval.Text + ":=" + wordWaveform.txtYMinValue.Text + ":=" + wordWaveform.txtYWidth.Text + ":=" + wordWaveform.chxAutoZoom.Checked.ToString + ":=" + wordWaveform.chxClearGrid.Checked.ToString + ":=" + wordWaveform.chkValueAsLable.Checked.ToString + ":=" + "End", path)

            SaveDisplayDatas("显示发送:=" + chxSendDisplay.Checked.ToString + ":=" + "End", path)
            SaveDisplayDatas("显示时间:=" + chxCloseTime.Checked.ToString + ":=" + "End", path)
            SaveDisplayDatas("显示日期:=" + chxCloseDate.Checked.ToString + ":=" + "End", path)

            SaveDisplayDatas("仅数据:=" + chxOnlyDataDisplay.Checked.ToString + ":=" + "End", path)

            SaveDisplayDatas("发送1区 十六进制:=" + chxHexSend1.Checked.ToString + ":=" + "End", path)
            SaveDisplayDatas("发送1区 发送周期:=" + txtTimerSend1.Text + ":=" + "End", path)
            SaveDisplayDatas("发送1区 校验方式:=" + btnParitySum1.Text + ":=" + "End", path)
            SaveDisplayDatas("发送1区 发送内容:=" + txtSendData1.Text + ":=" + "End", path)
            SaveDisplayDatas("发送1区 起始字节n:=" + txtAutoAddByteNum1.Text + ":=" + "End", path)
            SaveDisplayDatas("发送1区 步长值:=" + txtAutoAddValue1.Text + ":=" + "End", path)
            SaveDisplayDatas("发送2区 十六进制:=" + chxHexSend2.Checked.ToString + ":=" + "End", path)
            SaveDisplayDatas("发送2区 发送周期:=" + txtTimerSend2.Text + ":=" + "End", path)
            SaveDisplayDatas("发送2区 校验方式:=" + btnParitySum2.Text + ":=" + "End", path)
            SaveDisplayDatas("发送2区 发送内容:=" + txtSendData2.Text + ":=" + "End", path)
            SaveDisplayDatas("发送2区 起始字节n:=" + txtAutoAddByteNum2.Text + ":=" + "End", path)
            SaveDisplayDatas("发送2区 步长值:=" + txtAutoAddValue2.Text + ":=" + "End", path)
            SaveDisplayDatas("发送3区 十六进制:=" + chxHexSend3.Checked.ToString + ":=" + "End", path)
            SaveDisplayDatas("发送3区 发送周期:=" + txtTimerSend3.Text + ":=" + "End", path)
            SaveDisplayDatas("发送3区 校验方式:=" + btnParitySum3.Text + ":=" + "End", path)
            SaveDisplayDatas("发送3区 发送内容:=" + txtSendData3.Text + ":=" + "End", path)
            SaveDisplayDatas("发送3区 起始字节n:=" + txtAutoAddByteNum3.Text + ":=" + "End", path)
            SaveDisplayDatas("发送3区 步长值:=" + txtAutoAddValue3.Text + ":=" + "End", path)

            ' Three-way radio groups are stored as label text, and the last choice is written
            ' whenever neither earlier button is checked.
            If rabtnParityLowByte.Checked Then
                str3 = "仅低字节"
            ElseIf rabtnParitySumHL.Checked Then
                str3 = "高低"
            Else
                str3 = "低高"
            End If
            SaveDisplayDatas("发送区检验结果:=" + str3 + ":=" + "End", path)
            If rabAutoAddLH.Checked Then
                str3 = "底前高后"
            Else
                str3 = "高前低后"
            End If
            SaveDisplayDatas("发送区自增周期大小端:=" + str3 + ":=" + "End", path)
            If rdbAddCycle1.Checked Then
                str3 = "周期1Byte"
            ElseIf rdbAddCycle2.Checked Then
                str3 = "周期2Byte"
            ElseIf rdbAddCycle3.Checked Then
                str3 = "周期3Byte"
            Else
                str3 = "周期4Byte"
            End If
            SaveDisplayDatas("发送区自增周期字节:=" + str3 + ":=" + "End", path)

            SaveDisplayDatas("服务器类型:=" + cbxUdpOrTcp.Text + ":=" + "End", path)
            SaveDisplayDatas("本地服务器IP地址:=" + cbxServerIp.Text + ":=" + "End", path)
            SaveDisplayDatas("本地端口号:=" + cbxPort.Text + ":=" + "End", path)

            SaveDisplayDatas("接收显示的编码格式和保存路径:=" + cbxDisplayOption.Text + ":=" + txtDisplaySavePath.Text + ":=" + "End", path)

            SaveDisplayDatas("帧过滤关键字和自动清空:=" + txtFilter.Text + ":=" + chxAutoClear.Checked.ToString + ":=" + "End", path)

            SaveDisplayDatas("字段解析过滤帧头CheckeBox:=" + chxFrameHeader.Checked.ToString + ":=" + chxFrameHeader2.Checked.ToString + ":=" + chxFrameHeader3.Checked.ToString + ":=" + "End", path)
            SaveDisplayDatas("字段解析过滤帧头内容:=" + txtFrameHeader.Text + ":=" + txtFrameHeader2.Text + ":=" + txtFrameHeader3.Text + ":=" + "End", path)
            SaveDisplayDatas("字段解析起始位置:=" + txtWord1StartByte.Text + ":=" + txtWord2StartByte.Text + ":=" + txtWord3StartByte.Text + ":=" + "End", path)
            SaveDisplayDatas("字段解析字段长度:=" + txtWord1Step.Text + ":=" + txtWord2Step.Text + ":=" + txtWord3Step.Text + ":=" + "End", path)
            ' The three field byte orders share one line, joined by ":=" in the order field 1, 2,
            ' 3.
            If rdbWord1DaDuan.Checked Then
                str3 = "大端"
            Else
                str3 = "小端"
            End If

            If rdbWord2DaDuan.Checked Then
                str3 = str3 + ":=" + "大端"
            Else
                str3 = str3 + ":=" + "小端"
            End If

            If rdbWord3DaDuan.Checked Then
                str3 = str3 + ":=" + "大端"
            Else
                str3 = str3 + ":=" + "小端"
            End If

            SaveDisplayDatas("字段解析字段大小端:=" + str3 + ":=" + "End", path)

        Catch ex2 As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shortcut handler. Ctrl+1 to 3 sends an area when a port is open or UDP sending is ticked,
    ''' Alt+1 to 3 clears that area, Ctrl+S saves, and Alt+C clears both receive boxes and all four
    ''' counters. The checks are separate Ifs, so every matching branch runs.
    ''' </summary>
    Private Sub sendAutoParity_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.Control = True And e.KeyCode = Keys.D1 Then

            If MySerialPorts.IsOpen = True Or chxUdpSend.Checked = True Then
                SendData1()
            Else
                MessageBox.Show("串口未打开", "错误提示")
            End If

        End If
        If e.Control = True And e.KeyCode = Keys.D2 Then

            If MySerialPorts.IsOpen = True Or chxUdpSend.Checked = True Then
                SendData2()
            Else
                MessageBox.Show("串口未打开", "错误提示")
            End If

        End If
        If e.Control = True And e.KeyCode = Keys.D3 Then

            If MySerialPorts.IsOpen = True Or chxUdpSend.Checked = True Then
                SendData3()
            Else
                MessageBox.Show("串口未打开", "错误提示")
            End If

        End If

        If e.Alt = True And e.KeyCode = Keys.D1 Then
            txtSendData1.Clear()
        End If
        If e.Alt = True And e.KeyCode = Keys.D2 Then
            txtSendData2.Clear()
        End If
        If e.Alt = True And e.KeyCode = Keys.D3 Then
            txtSendData3.Clear()
        End If

        If e.Control = True And e.KeyCode = Keys.S Then
            Call saveDisplayNow()
        End If

        If e.Alt = True And e.KeyCode = Keys.C Then
            txtDisplay.Clear()
            txtDisplay2.TextBox1.Clear()
            uintReceiveBytesCount = 0
            uintReceiveFramesCount = 0

            lblFrameCount.Text = uintReceiveFramesCount.ToString
            lblBytesCount.Text = uintReceiveBytesCount.ToString
            intSendBytesCount = 0
            intSendBytesFramesCount = 0
            lblSendBytes.Text = "0"
            lblSendFrames.Text = "0"

        End If

        ' F2 flips the pause caption, and that caption is what MyStringProcessing compares, so
        ' this alone pauses or resumes the display.
        If e.KeyCode = Keys.F2 Then
            If btnPauseDisplay.Text = "暂停显示" Then
                btnPauseDisplay.Text = "继续显示"
                btnPauseDisplay.BackColor = Color.OrangeRed
            Else
                btnPauseDisplay.Text = "暂停显示"
                btnPauseDisplay.BackColor = Color.Gold
            End If
        End If

    End Sub

    ''' <summary>
    ''' Startup order: the frame thread starts first, then port defaults are applied with any error
    ''' swallowed, then the server labels copy the combo text.
    ''' </summary>
    Private Sub sendAutoParity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        th1.Start()  '启动自动处理数据帧的线程
        Try
            Call CommPortSetup()

        Catch ex As Exception

        End Try

        lblServerIP.Text = cbxServerIp.Text
        lblPort.Text = cbxPort.Text
        lblSelectTCPUDP.Text = cbxUdpOrTcp.Text

        Dim str3 As String
        str3 = "猫猫串口网络调试助手V" + strCurrentVersion + vbCrLf + "1.在原来基础上增加为三个字段解析，波形同时显示" + vbCrLf + "2.自动回复条目增加延时回复..." + vbCrLf + "3.其他细节优化.." + vbCrLf + "4.网友修改建议请务必发送至邮箱，才可以保存建议，下个更新周期会先查看邮件.." + vbCrLf + "5.使用中如有任何疑问或问题，请加QQ群交流:123456789 或发送邮件反馈feedback@mail.example" + vbCrLf + "6.只需了解猫猫串口各项功能，猫猫将会迅速成为你的嵌入式开发好帮手,助你事半功倍." + vbCrLf + vbCrLf

        ' The banner goes into the receive box through the same txtDisplayPrintf used for frames.
        txtDisplayPrintf(str3)

        ' Turning TopMost on and straight off brings the form to the front without keeping it
        ' above other windows.
        Me.TopMost = True
        Me.TopMost = False

        moreSendForm.Show() '对moreSendForm窗体进行初始化，不然第一次打开的时候会闪一下，就是那个窗体载入的速度比较慢。..实现自动初始化
        moreSendForm.Hide()
        autoAskForm.Show()
        autoAskForm.Hide()
        wordWaveform.Show()  '天啊，这一行防止闪B的代价
        wordWaveform.Hide()
        Try
            ' The config is read from the current working directory, which need not be the
            ' program's folder. A failure while reading or loading prints a notice instead of
            ' stopping startup.
            If (New FileInfo(Directory.GetCurrentDirectory & "\obtaLiaConfig.ini")).Exists Then

                Dim strConfig As String
                strConfig = My.Computer.FileSystem.ReadAllText(Directory.GetCurrentDirectory & "\obtaLiaConfig.ini")
                Dim configLoadInstant As New configInfo
                configLoadInstant.loadConfig(strConfig)

            End If
        Catch ex As Exception
            str3 = "配置文件加载失败.."
            txtDisplayPrintf(str3)
        End Try

    End Sub
    ''' <summary>
    ''' MySettingSave empties the file before writing, so calling it after the other two saves would
    ''' discard anything they had put there. Index 0 of the server type box closes the UDP socket,
    ''' and any other index closes the TCP one.
    ''' </summary>
    Private Sub sendAutoParity_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Hide()
        MySettingSave(Directory.GetCurrentDirectory & "\obtaLiaConfig.ini")
        moreSendForm.moreSendFormConfigSave(Directory.GetCurrentDirectory & "\obtaLiaConfig.ini")
        autoAskForm.autoAskFormConfigSave(Directory.GetCurrentDirectory & "\obtaLiaConfig.ini")
        Try
            ' With no server created yet the socket is Nothing: End is skipped and the process ends
            ' with its window.
            If cbxUdpOrTcp.SelectedIndex = 0 Then ssocket.Close() Else ssocketTcp.Close()
            ' End stops the whole process, th1 included, once the socket thread is aborted.
            thsocket.Abort()
            End

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Toggles the port. The baud rate is read again from the box text on every open, so a typed
    ''' value is used, while the other settings keep what CommPortSetup set. Text that does not
    ''' parse or does not fit shows the error and resets the buttons.
    ''' </summary>
    Private Sub btnOpenSerialPort_Click(sender As Object, e As EventArgs) Handles btnOpenSerialPort.Click
        Try
            If MySerialPorts.IsOpen = True Then
                MySerialPorts.Close()
                CloseStatusDisplay()
            Else
                MySerialPorts.BaudRate = UInt64.Parse(cbxBoudRate.Text)
                MySerialPorts.Open()
                OpenStatusDisplay()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            CloseStatusDisplay()
            Return
        End Try
    End Sub


    ''' <summary>
    ''' Array.Sort compares the names as text, so "COM10" sorts before "COM2".
    ''' </summary>
    Public Function GetAvailableSerialPorts() As String()
        Dim ports As String()
        ports = SerialPort.GetPortNames
        Array.Sort(ports)
        Return ports
    End Function

End Class
