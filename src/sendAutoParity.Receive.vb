' Receives data from a serial port, a UDP socket or a TCP listener and turns each received block
' into text for the form. Each receive path updates the shared frame and byte counters and runs
' characterEncoding to fill the shared strASCII…strBin fields. It then picks two of those
' renderings with displayOption, using intCbxOption and intCbxOption2, and hands the pair to
' MyStringProcessing on the UI thread through Invoke. The network listeners run on a thread that
' btnTcpUdpStart_Click starts; they loop while the button caption stays at the listening caption,
' and the same click stops them by resetting the caption and closing the sockets. Because
' characterEncoding writes shared fields, each encode-then-select pair runs back to back on one
' thread.
Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.Mail
Imports System.Text
Imports System.Threading
Imports System.Management

Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form

    Dim strCurrentVersion As String = "4.9"
    Private WithEvents Timer1 As New System.Windows.Forms.Timer
    Private WithEvents Timer2 As New System.Windows.Forms.Timer
    Private WithEvents Timer3 As New System.Windows.Forms.Timer
    Private WithEvents MySerialPorts As New System.IO.Ports.SerialPort
    ''' <summary>
    ''' MyReceiveDelegate, udpTcpDelegate and ssocketDelegate all target MyStringProcessing; the
    ''' receive paths pass the intCbxOption rendering first and the intCbxOption2 rendering second.
    ''' </summary>
    Dim MyReceiveDelegate As New MyDelegate(AddressOf MyStringProcessing)
    Dim udpTcpDelegate As New MyDelegate(AddressOf MyStringProcessing)
    Dim updateDelegate As New MyDelegate(AddressOf UpdateInformation)
    Dim intReceiveBytesCount As ULong = 0
    Dim intSendBytesCount As ULong = 0
    Dim intReceiveFramesCount As UInteger = 0
    Dim intSendBytesFramesCount As UInteger = 0
    Dim boolAutoClearFlag As Boolean = False
    Dim boolHexSelectFlag As Boolean = False
    Dim boolFilterFlag As Boolean = False
    ''' <summary>
    ''' Milliseconds MySerialPorts_DataReceived waits before reading, so that bytes arriving close
    ''' together are read as one frame.
    ''' </summary>
    Friend intSerialReceiveDelayMs As Integer = 20
    Dim strReceiveHex As String = "0"
    Dim strReceiveAscii As String = "0"
    Dim strReceiveSwitchTemp1 As String = "0"
    Dim strReceiveSwitchTemp2 As String = "0"
    ''' <summary>
    ''' Received byte and frame totals; the serial, UDP and TCP receive paths all add to these same
    ''' two counters.
    ''' </summary>
    Dim uintReceiveBytesCount As ULong = 0
    Dim uintReceiveFramesCount As ULong = 0
    Dim intReceiveBytesNum As Integer = 0
    Dim boolHexReceiveFlag As Boolean = True
    Dim intLengthAllDisplayData As UInteger = 0
    Dim intLenAutoParity1 As Integer = 0
    Dim intLenAutoParity2 As Integer = 0
    Dim intLenAutoParity3 As Integer = 0
    Dim strDisPlay1 As String = ""
    Dim strDisPlay2 As String = ""
    Dim StrDisPlay3 As String = ""
    Dim strDisPlayDate As String = "yyyy/MM/dd: "
    Dim strDisPlayTime As String = "HH:mm:ss(fff): "
    ''' <summary>
    ''' Evaluated once, when the field is initialised; later changes to strDisPlayDate or
    ''' strDisPlayTime do not change this combined format.
    ''' </summary>
    Dim strDisplayDateTimeFormat As String = strDisPlayDate + strDisPlayTime
    Dim strByte1 As String = "00"
    Dim strByte2 As String = "00"
    Dim strByte3 As String = "00"
    Dim strByte4 As String = "00"
    Dim intStartByte1 As Integer = 0
    Dim intStartByte2 As Integer = 0
    Dim intStartByte3 As Integer = 0
    Dim intAddBytesNumIs As Integer = 0
    Dim boolFirstLoad As Boolean = False
    Dim boolAutoReplyDone As Boolean = False
    Dim myCursorPosition As Integer = 0
    Dim strWebsiteURL As String = "http://www.serialtool.example/update.html"
    Dim strVersionsKeyWord As String = "最新版本"
    Dim strVersionsLinkKeyWord As String = "网址长度"
    Dim strMorenWeb As String = "http://www.serialtool.example/"
    Dim strWebsiteKeyWord As String = "LinkLabel2网站名称"
    Dim strLinkKeyWord As String = "LinkLabel2链接"
    Dim strWebsiteMoren As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord1 As String = "linkLabelOther1网站名称"
    Dim strLinkKeyWord1 As String = "linkLabelOther1链接"
    Dim strOtherDefault1 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord2 As String = "linkLabelOther2网站名称"
    Dim strLinkKeyWord2 As String = "linkLabelOther2链接"
    Dim strOtherDefault2 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord3 As String = "linkLabelOther3网站名称"
    Dim strLinkKeyWord3 As String = "linkLabelOther3链接"
    Dim strOtherDefault3 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord4 As String = "linkLabelOther4网站名称"
    Dim strLinkKeyWord4 As String = "linkLabelOther4链接"
    Dim strOtherDefault4 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord5 As String = "linkLabelOther5网站名称"
    Dim strLinkKeyWord5 As String = "linkLabelOther5链接"
    Dim strOtherDefault5 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord6 As String = "linkLabelOther6网站名称"
    Dim strLinkKeyWord6 As String = "linkLabelOther6链接"
    Dim strOtherDefault6 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord7 As String = "linkLabelOther7网站名称"
    Dim strLinkKeyWord7 As String = "linkLabelOther7链接"
    Dim strOtherDefault7 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord8 As String = "linkLabelOther8网站名称"
    Dim strLinkKeyWord8 As String = "linkLabelOther8链接"
    Dim strOtherDefault8 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord9 As String = "linkLabelOther9网站名称"
    Dim strLinkKeyWord9 As String = "linkLabelOther9链接"
    Dim strOtherDefault9 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord10 As String = "linkLabelOther10网站名称"
    Dim strLinkKeyWord10 As String = "linkLabelOther10链接"
    Dim strOtherDefault10 As String = "http://www.serialtool.example/"
    Dim strOtherKeyWord11 As String = "显示说明"
    Dim th1 As New Thread(AddressOf updateIn)
    Dim ssocketDelegate As New MyDelegate(AddressOf MyStringProcessing)
    Dim boolServerIpFail As Boolean = False
    ''' <summary>
    ''' Set when data or a TCP client arrives; in TCP mode it also drives the per-client receive
    ''' loop, which stops when it turns False.
    ''' </summary>
    Dim boolUdpConnectSuccess As Boolean = False
    Dim boolTcpConnectBreak As Boolean = False
    ''' <summary>
    ''' Hand-off between threads: udpSendData sets it, and the UDP receive loop sends udpSendBytes
    ''' and clears it.
    ''' </summary>
    Dim udpSendFlag As Boolean = False
    ''' <summary>
    ''' Indexes passed to displayOption to choose the two renderings of each received block.
    ''' </summary>
    Dim intCbxOption As Integer = 0
    Friend intCbxOption2 As Integer = 0
    Dim intLineNumPrintf As UInteger = 0
    Dim intNumDataGrid1 As UInteger = 0
    Dim boolUpdateFlag As Boolean = False
    Dim intAutoFind As Integer = 0
    Dim intXYSeries As Integer = 0
    Friend untXYCount As UInteger = 0
    Dim intFindNext As Integer = 0
    Dim intBackColorLoopCount As Integer = 0
    Dim intAutoCheckOptionSend1 As Integer = 0
    Dim intAutoCheckOptionSend2 As Integer = 0
    Dim intAutoCheckOptionSend3 As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "字符编码转化"
    ''' <summary>
    ''' Decodes the first len bytes as ASCII, UTF-16 ("Unicode"), GB2312, UTF-8, UTF-7 and UTF-32
    ''' text, and builds hex, decimal, octal and binary listings, all into shared fields that
    ''' displayOption reads afterwards.
    ''' </summary>
    Private Sub characterEncoding(ByVal bs As Byte(), ByVal len As Integer)
        Try
            Dim i As Integer

            '数据转化
            strASCII = Nothing
            strASCII = System.Text.Encoding.ASCII.GetString(bs, 0, len)
            strUnicode = Nothing
            strUnicode = System.Text.Encoding.GetEncoding("Unicode").GetString(bs, 0, len)
            strGB2312 = Nothing
            strGB2312 = System.Text.Encoding.GetEncoding("GB2312").GetString(bs, 0, len)
            strUTF8 = Nothing
            strUTF8 = System.Text.Encoding.GetEncoding("UTF-8").GetString(bs, 0, len)
            strUTF7 = Nothing
            strUTF7 = System.Text.Encoding.GetEncoding("UTF-7").GetString(bs, 0, len)
            strUTF32 = Nothing
            strUTF32 = System.Text.Encoding.GetEncoding("UTF-32").GetString(bs, 0, len)
            strHexhex = Nothing
            strDec = Nothing
            strOct = Nothing
            strBin = Nothing
            ' Each byte gets a fixed-width entry followed by a space; byte 0x41 gives "41 ", "065
            ' ", "101 " and "01000001 ". When len is 0 the loop never runs and the four listings
            ' stay Nothing.
            For i = 0 To len - 1
                strHexhex &= Convert.ToString(bs(i), 16).PadLeft(2, "0"c).ToUpper & " "
                strDec &= Convert.ToString(bs(i), 10).PadLeft(3, "0"c) & " "
                strOct &= Convert.ToString(bs(i), 8).PadLeft(3, "0"c) & " "
                strBin &= Convert.ToString(bs(i), 2).PadLeft(8, "0"c) & " "
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Maps Op 0–5 to the six decoded texts and 6–9 to the hex, decimal, octal and binary listings.
    ''' It returns whatever the last characterEncoding call left in those fields.
    ''' </summary>
    Private Function displayOption(ByVal Op As Integer)
        Dim strtemp As String = Nothing

        Select Case Op
            Case 0
                strtemp = strASCII
            Case 1
                strtemp = strUnicode
            Case 2
                strtemp = strGB2312
            Case 3
                strtemp = strUTF8
            Case 4
                strtemp = strUTF7
            Case 5
                strtemp = strUTF32
            Case 6
                strtemp = strHexhex
            Case 7
                strtemp = strDec
            Case 8
                strtemp = strOct
            Case 9
                strtemp = strBin
            ' An out-of-range index, such as -1 when nothing is selected, resets cbxDisplayOption
            ' to its first item and falls back to the ASCII text.
            Case Else
                cbxDisplayOption.SelectedIndex = 0
                strtemp = strASCII
        End Select
        Return strtemp
    End Function


#End Region

#Region "Tcp通信"
    ''' <summary>
    ''' Binds a TCP listener to the address and port in lblServerIP and lblPort and serves one
    ''' client at a time. Accept blocks until a client connects; the inner loop then reads until
    ''' that client closes, and then the next Accept runs. Clients that connect in the meantime wait
    ''' in the listen backlog.
    ''' </summary>
    Public Sub TcpListenData()  '' tCP 通信
        Try
            ssocketTcp = New Socket(AddressFamily.InterNetwork, SocketType.Stream, ProtocolType.Tcp)
            Dim epNew As IPEndPoint

            epNew = New IPEndPoint(IPAddress.Parse(lblServerIP.Text), Val(lblPort.Text))    ' 本机的IP地址 端口
            Try
                ssocketTcp.Bind(epNew)
            Catch ex As Exception
                ' As in UDPWaitData, a failed bind (such as a port already in use) is reported
                ' before the thread ends.
                MessageBox.Show("本地服务器IP设置无效", "Error")
                Exit Sub
            End Try
            ssocketTcp.Listen(100)
            Dim nrecv As Integer = 0
            Dim strtemp As String = Nothing
            Dim strtemp1 As String = Nothing
            boolTcpConnectBreak = False
            ' The caption is checked only between clients, because Accept and Receive block.
            ' Stopping therefore relies on btnTcpUdpStart_Click aborting the thread and closing
            ' the sockets.
            While btnTcpUdpStart.Text = "正在监听"
                '' 已经相应 交给主线程
                sSocketNew = ssocketTcp.Accept()
                Dim ipNew As String = CType(sSocketNew.RemoteEndPoint, IPEndPoint).Address.ToString()
                Dim portNew As String = CType(sSocketNew.RemoteEndPoint, IPEndPoint).Port.ToString()
                ' Reports the new connection as the same text on both displays.
                Me.Invoke(udpTcpDelegate, ipNew + ":" + portNew + " 已连接..", ipNew + ":" + portNew + " 已连接..")
                '点击开始的时候初始化  客户端主动断开  标志变量
                boolUdpConnectSuccess = True

                While boolUdpConnectSuccess
                    ' A VB upper bound of 2048 gives 2049 bytes. A larger block from the peer
                    ' arrives over several Receive calls and is counted and shown as several
                    ' frames.
                    Dim bs(2048) As Byte ''这是收到的。
                    Try
                        nrecv = sSocketNew.Receive(bs)
                    Catch ex As SocketException
                        ' A reset connection ends this client like a normal close.
                        nrecv = 0
                    End Try
                    ' These shared fields record the current peer; udpIpportFilter and
                    ' clientListUpdate take the address and port from them.
                    udpClientIp = ipNew
                    udpClientPort = portNew

                    ' Receive returning 0 means the peer closed or reset the connection. That
                    ' ends this client and reports the disconnect. Any other exception ends the
                    ' whole listener, because the Catch sits outside both loops.
                    If nrecv > 0 Then
                        uintReceiveFramesCount += 1
                        uintReceiveBytesCount = uintReceiveBytesCount + nrecv

                        lblServerStatus.ForeColor = Color.Red
                        strtemp = Nothing
                        strtemp1 = Nothing

                        characterEncoding(bs, nrecv)

                        strtemp1 = displayOption(intCbxOption)
                        strtemp = displayOption(intCbxOption2)

                        ' The tag is the address, a colon, the port and a colon. It is put in
                        ' front of both renderings, after a space, unless only-data display is
                        ' checked.
                        udpIpportFilter = udpClientIp + ":" + udpClientPort + ":"
                        If chxOnlyDataDisplay.Checked = False Then
                            strtemp = udpIpportFilter + " " + strtemp
                            strtemp1 = udpIpportFilter + " " + strtemp1
                        End If

                        Me.Invoke(udpTcpDelegate, strtemp1, strtemp)   ' 另外一个线程创建时候Invoke 然后执行这里的数据
                    Else
                        boolUdpConnectSuccess = False
                    End If
                End While
                ' Reports the disconnect and closes the client socket before the outer loop waits
                ' for the next Accept.
                Me.Invoke(udpTcpDelegate, ipNew + ":" + portNew + " 断开连接", ipNew + ":" + portNew + " 断开连接")
                sSocketNew.Close()
            End While
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "UDP通信"
    ''' <summary>
    ''' Binds a UDP socket to lblServerIP and lblPort, then on each pass waits up to 100 ms for a
    ''' datagram, sends any pending reply, and shows what arrived. On a bind failure it sets
    ''' boolServerIpFail, shows a message and ends the thread.
    ''' </summary>
    Public Sub UDPWaitData() ''' UDP 通信不中断，异常中断
        Dim myEndPoint As IPEndPoint
        myEndPoint = New IPEndPoint(IPAddress.Parse(lblServerIP.Text), Val(lblPort.Text))
        ssocket = New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
        ' The upper bound 1024 gives a buffer of 1025 bytes.
        Dim Receivebuffer(1024) As Byte
        Dim RXflag As Boolean = False
        Dim nrecv As Integer = 0

        Dim strtemp2 As String = Nothing
        Dim strtemp As String = Nothing
        Dim sender As IPEndPoint = New IPEndPoint(IPAddress.Any, 0)
        ' With the timeout, ReceiveFrom throws about every 100 ms when idle. This lets the loop
        ' recheck the caption and send a pending reply even when no datagram arrives.
        ssocket.ReceiveTimeout = 100

        boolServerIpFail = False
        Try
            ssocket.Bind(myEndPoint)  ' 这里绑定了一个IP地址，为敏感函数，
        Catch ex As Exception
            boolServerIpFail = True
            MessageBox.Show("本地服务器IP设置无效", "Error")
            Exit Sub
        End Try
        While btnTcpUdpStart.Text = "正在监听"
            Try
                ' ReceiveFrom overwrites sender with the datagram's source, which then becomes the
                ' shared client address and port.
                nrecv = ssocket.ReceiveFrom(Receivebuffer, sender)
                udpClientIp = sender.Address.ToString
                udpClientPort = sender.Port.ToString

                RXflag = True
                boolUdpConnectSuccess = True
            Catch ex As Exception
                RXflag = False
            End Try
            Try ''启动UDP数据发送，利于远程监测
                ' The flag is cleared before sending, so a failing send is not retried on the next
                ' pass. The target comes from the txtUdpMuBiaoIp and txtUdpMuBiaoPort boxes, not
                ' from the last sender.
                If udpSendFlag Then
                    udpSendFlag = False
                    Dim muBiaoIPtcp As New IPEndPoint(IPAddress.Parse(txtUdpMuBiaoIp.Text), Val(txtUdpMuBiaoPort.Text))
                    ssocket.SendTo(udpSendBytes, 0, udpSendBytes.Length, SocketFlags.None, muBiaoIPtcp)
                End If
            Catch ex As Exception
            End Try
            ' RXflag is needed because nrecv and the buffer keep their old contents after a
            ' timeout. Testing nrecv alone would show the last datagram again on every idle pass.
            If (RXflag And nrecv > 0) Then  ' 有数据来的时候再刷新
                uintReceiveFramesCount += 1
                uintReceiveBytesCount = uintReceiveBytesCount + nrecv

                lblServerStatus.ForeColor = Color.Red
                strtemp2 = Nothing
                strtemp = Nothing
                characterEncoding(Receivebuffer, nrecv)
                strtemp = displayOption(intCbxOption)
                strtemp2 = displayOption(intCbxOption2)
                udpIpportFilter = udpClientIp + ":" + udpClientPort + ":"
                If chxOnlyDataDisplay.Checked = False Then
                    strtemp2 = udpIpportFilter + " " + strtemp2
                    strtemp = udpIpportFilter + " " + strtemp
                End If

                Me.Invoke(udpTcpDelegate, strtemp, strtemp2)   ' 另外一个线程创建时候Invoke 然后执行这里的数据
            End If
        End While
    End Sub
    ''正常通信中，UDP启动发送数据  
    Public Sub udpSendData(ByVal bs As Byte())
        ' Copies the outgoing bytes into the shared udpSendBytes, sized exactly to bs; an empty
        ' input gives an empty array. It then marks a reply as pending.
        ReDim udpSendBytes(bs.Length - 1)
        Dim i As Integer
        For i = 0 To bs.Length - 1
            udpSendBytes(i) = bs(i)
        Next
        udpSendFlag = True
        Try
            ' In TCP mode (set by btnTcpUdpStart_Click) the reply goes out at once on the accepted
            ' client socket and the flag is cleared. In UDP mode the flag stays set, so
            ' UDPWaitData sends the reply on its next pass.
            If udpSendFlag And chxUdpSend.Text = "TCP回复" Then
                udpSendFlag = False
                Dim muBiaoIPtcp As New IPEndPoint(IPAddress.Parse(txtUdpMuBiaoIp.Text), Val(txtUdpMuBiaoPort.Text))
                sSocketNew.SendTo(udpSendBytes, 0, udpSendBytes.Length, SocketFlags.None, muBiaoIPtcp)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Adds the current udpIpportFilter to the client list if it is new, and selects it either way.
    ''' The first client also fills the reply target boxes.
    ''' </summary>
    Public Sub clientListUpdate()
        If cbxClientList.Items.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To cbxClientList.Items.Count - 1
                If udpIpportFilter = cbxClientList.Items(i) Then
                    cbxClientList.Text = udpIpportFilter
                    Exit For
                End If
            Next
            ' When no item matched, the For counter ends one past the last index, equal to Count.
            ' For example, with 3 items and no match, i is 3 and the entry is added.
            If i = cbxClientList.Items.Count Then
                cbxClientList.Items.Add(udpIpportFilter)
                cbxClientList.Text = udpIpportFilter
            End If
        Else
            cbxClientList.Items.Add(udpIpportFilter)
            cbxClientList.SelectedIndex = 0
            txtUdpMuBiaoIp.Text = udpClientIp
            txtUdpMuBiaoPort.Text = udpClientPort
        End If
    End Sub

    ''' <summary>
    ''' Appends str to txtDisplay, plus a line break when auto-CR is checked; a Nothing string adds
    ''' nothing, not even the line break.
    ''' </summary>
    Public Sub txtDisplayPrintf(ByRef str As String)
        If str IsNot Nothing Then
            txtDisplay.AppendText(str)
            If chxAutoCr.Checked Then
                txtDisplay.AppendText(vbCrLf)
            End If
        End If
    End Sub

    Private Sub btnTcpUdpStart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTcpUdpStart.Click
        If btnTcpUdpStart.Text = "创建服务器" Then
            Dim ipAddresses() As IPAddress = Dns.GetHostEntry(Dns.GetHostName()).AddressList
            ' UBound of an empty address list is -1, so the loop is skipped and ipFound stays
            ' False.
            Dim ipCount As Short = UBound(ipAddresses, 1)
            Dim ipFound As Boolean = False
            txtDisplayPrintf("本地IP检测:")
            If ipCount >= 0 Then
                For ipIndex As Short = 0 To ipCount
                    ' The typed server IP counts only if, after trimming, it matches one of this
                    ' host's addresses exactly; every local address is printed either way.
                    If ipAddresses(ipIndex).ToString() = Trim(cbxServerIp.Text) Then
                        ipFound = True
                    End If
                    txtDisplayPrintf(ipAddresses(ipIndex).ToString())
                Next
            End If
            If ipFound Then
                ipFound = False
                ' Selected index 0 means UDP; any other index means TCP. The reply checkbox
                ' caption set here is what udpSendData tests to choose the immediate TCP send.
                If cbxUdpOrTcp.SelectedIndex = 0 Then
                    chxUdpSend.Text = "UDP回复"
                    thsocket = New Thread(AddressOf UDPWaitData)
                Else
                    chxUdpSend.Text = "TCP回复"
                    thsocket = New Thread(AddressOf TcpListenData)
                End If
                ' The caption must be set before thsocket.Start, because both listener loops run
                ' only while it equals the listening caption.
                btnTcpUdpStart.Text = "正在监听"
                lblServerStatus.ForeColor = Color.Orange
                btnTcpUdpStart.BackColor = Color.Green
                cbxUdpOrTcp.Enabled = False
                cbxServerIp.Enabled = False
                cbxPort.Enabled = False
                Label7.Visible = True
                cbxClientList.Visible = True
                chxUdpSend.Visible = True
                ' Prefills the reply target with the last known client address and port.
                txtUdpMuBiaoIp.Text = udpClientIp
                txtUdpMuBiaoPort.Text = udpClientPort
                ' Remembers the server IP in the combo history using the same search-then-add
                ' pattern as clientListUpdate; the port is handled the same way below.
                If cbxServerIp.Items.Count > 0 Then
                    Dim i As Integer = 0
                    For i = 0 To cbxServerIp.Items.Count - 1
                        If cbxServerIp.Text = cbxServerIp.Items(i) Then
                            Exit For
                        End If
                    Next
                    If i = cbxServerIp.Items.Count Then
                        cbxServerIp.Items.Add(cbxServerIp.Text)
                    End If
                Else
                    cbxServerIp.Items.Add(cbxServerIp.Text)
                    cbxServerIp.SelectedIndex = 0
                End If
                If cbxPort.Items.Count > 0 Then
                    Dim j As Integer = 0
                    For j = 0 To cbxPort.Items.Count - 1
                        If cbxPort.Text = cbxPort.Items(j) Then
                            Exit For
                        End If
                    Next
                    If j = cbxPort.Items.Count Then
                        cbxPort.Items.Add(cbxPort.Text)
                    End If
                Else
                    cbxPort.Items.Add(cbxPort.Text)
                    cbxPort.SelectedIndex = 0
                End If
                thsocket.Start()
            Else
                MessageBox.Show("本地服务器IP设置无效,请检查网线是否连接或者设置的服务器IP和本地IP是否一致", "创建失败提示")
            End If
        Else
            Try
                ' Stops the listener thread, clears the per-client flag and closes the sockets of
                ' the active mode before the controls return to the idle state.
                thsocket.Abort()
                boolUdpConnectSuccess = False
                If cbxUdpOrTcp.SelectedIndex = 0 Then
                    ssocket.Close()
                Else
                    ssocketTcp.Close()
                    sSocketNew.Close()
                End If
                btnTcpUdpStart.Text = "创建服务器"
                btnTcpUdpStart.BackColor = Color.WhiteSmoke
                btnTcpUdpStart.ForeColor = Color.Black
                lblServerStatus.ForeColor = Color.Black
                cbxUdpOrTcp.Enabled = True
                cbxServerIp.Enabled = True
                cbxPort.Enabled = True
                Label7.Visible = False
                cbxClientList.Visible = False
                chxUdpSend.Visible = False
                Label28.Visible = False
                Label27.Visible = False
                txtUdpMuBiaoIp.Visible = False
                txtUdpMuBiaoPort.Visible = False
                chxUdpSend.Checked = False
            Catch ex As Exception
            Finally
                btnTcpUdpStart.Text = "创建服务器"
                btnTcpUdpStart.BackColor = Color.WhiteSmoke
                btnTcpUdpStart.ForeColor = Color.Black
                lblServerStatus.ForeColor = Color.Black
                cbxUdpOrTcp.Enabled = True
                cbxServerIp.Enabled = True
                cbxPort.Enabled = True
                Label7.Visible = False
                cbxClientList.Visible = False
                chxUdpSend.Visible = False
                Label28.Visible = False
                Label27.Visible = False
                txtUdpMuBiaoIp.Visible = False
                txtUdpMuBiaoPort.Visible = False
                chxUdpSend.Checked = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the receive-side line prefix: Nothing when only data is displayed, otherwise
    ''' strDisPlay1, the current time in strDisplayDateTimeFormat, then strDisPlay2.
    ''' </summary>
    Private Function strDisplayFormatRx(ByVal strFormat As String)
        Dim strtemp As String = Nothing
        If chxOnlyDataDisplay.Checked Then
            strtemp = Nothing
        ElseIf strDisplayDateTimeFormat = Nothing Then
            strtemp = strDisPlay1 + strDisPlay2
        Else
            strtemp = strDisPlay1 + DateTime.Now.ToString(strDisplayDateTimeFormat) + strDisPlay2
        End If
        ' The RXD label is added even in only-data mode; "RXD: " + Nothing gives just "RXD: ".
        If chxReciveSendAdd.Checked Then
            strtemp = "RXD: " + strtemp
        End If
        Return strtemp
    End Function

    ''' <summary>
    ''' The send-side counterpart of strDisplayFormatRx, using StrDisPlay3 and a "TXD: " label.
    ''' </summary>
    Private Function strDisplayFormatTx(ByVal strFormat As String)
        Dim strtemp As String = Nothing
        If chxOnlyDataDisplay.Checked Then
            strtemp = Nothing
        ElseIf strDisplayDateTimeFormat = Nothing Then
            strtemp = strDisPlay1 + StrDisPlay3
        Else
            strtemp = strDisPlay1 + DateTime.Now.ToString(strDisplayDateTimeFormat) + StrDisPlay3
        End If
        If chxReciveSendAdd.Checked Then
            strtemp = "TXD: " + strtemp
        End If
        Return strtemp
    End Function

    Public Sub MySerialPorts_DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs) Handles MySerialPorts.DataReceived
        Try
            ' Switches the status label between green and orange on each event, so it flickers
            ' while data is arriving.
            If lblComStatus.ForeColor = Color.Green Then
                lblComStatus.ForeColor = Color.Orange
            Else
                lblComStatus.ForeColor = Color.Green
            End If
            ' The pause lets the rest of a frame arrive before the read. For example, at 9600 baud
            ' with 10 bits per byte, about 19 bytes arrive in the default 20 ms.
            Thread.Sleep(intSerialReceiveDelayMs)
            intReceiveBytesNum = MySerialPorts.BytesToRead
            Dim nrecv As Integer
            ' The buffer is sized exactly to BytesToRead. If the read reports zero bytes, the
            ' handler returns before touching the counters or the display.
            Dim bs(intReceiveBytesNum - 1) As Byte
            nrecv = MySerialPorts.Read(bs, 0, intReceiveBytesNum)
            If nrecv = 0 Then
                Exit Sub
            End If
            strReceiveAscii = Nothing
            strReceiveHex = Nothing
            characterEncoding(bs, nrecv)
            strReceiveHex = displayOption(intCbxOption)
            strReceiveAscii = displayOption(intCbxOption2)
            ' The counters use the BytesToRead figure taken before the read, not the nrecv value
            ' that Read returned.
            If intReceiveBytesNum > 0 Then
                uintReceiveFramesCount += 1
                uintReceiveBytesCount = uintReceiveBytesCount + intReceiveBytesNum
            End If
            Me.Invoke(MyReceiveDelegate, strReceiveHex, strReceiveAscii)
        Catch ex As Exception
        End Try
    End Sub

End Class
