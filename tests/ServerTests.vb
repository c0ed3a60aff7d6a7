Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class ServerTests

    ''' <summary>
    ''' Binding to port 0 lets the OS choose an unused loopback port; the listener is stopped at
    ''' once so the server under test can bind that port.
    ''' </summary>
    Private Shared Function FreePort() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ''' <summary>
    ''' The kind argument is the index in cbxUdpOrTcp; the tests pass 0 for UDP and 1 for TCP. The
    ''' text checks in the tests assume display option 0 and full display, not data only.
    ''' </summary>
    Private Shared Sub StartServer(ByVal f As sendAutoParity, ByVal kind As Integer, ByVal port As Integer)
        f.cbxDisplayOption.SelectedIndex = 0
        f.chxOnlyDataDisplay.Checked = False
        f.cbxUdpOrTcp.SelectedIndex = kind
        f.cbxServerIp.Text = "127.0.0.1"
        f.cbxPort.Text = port.ToString
        Ui.Click(f.btnTcpUdpStart)
        ' Checking the caption here makes a failed start show up immediately rather than as a
        ' later timeout; Pump then gives the listener time to come up.
        Assert.Equal("正在监听", f.btnTcpUdpStart.Text)
        Ui.Pump(300)
    End Sub

    ''' <summary>Replies from send area 1 to the target address with UDP回复 or TCP回复 checked.</summary>
    Private Shared Sub ReplyFromArea1(ByVal f As sendAutoParity, ByVal port As Integer)
        f.chxUdpSend.Checked = True
        f.txtUdpMuBiaoIp.Text = "127.0.0.1"
        f.txtUdpMuBiaoPort.Text = port.ToString
        f.chxHexSend1.Checked = False
        f.txtSendData1.Text = "ok"
        Ui.Click(f.btnSendData1)
    End Sub

    <Fact>
    Public Sub UdpServerShowsSenderRepliesAndStops()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Dim port As Integer = FreePort()
                   StartServer(f, 0, port)
                   Using client As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
                       client.Client.ReceiveTimeout = 3000
                       Dim sender As String = "127.0.0.1:" & CType(client.Client.LocalEndPoint, IPEndPoint).Port & ":"
                       client.Send(Encoding.ASCII.GetBytes("hello"), 5, New IPEndPoint(IPAddress.Loopback, port))
                       ' WaitFor pumps messages while it polls, so the server's display updates
                       ' can run; the current text is the failure message.
                       Assert.True(Ui.WaitFor(Function() f.txtDisplay.Text.Contains(sender & " hello")), f.txtDisplay.Text)
                       Assert.Contains(sender, f.cbxClientList.Items.Cast(Of Object).Select(Function(x) x.ToString))
                       ReplyFromArea1(f, CType(client.Client.LocalEndPoint, IPEndPoint).Port)
                       Dim from As New IPEndPoint(IPAddress.Any, 0)
                       Dim reply As Byte() = Nothing
                       ' Receive blocks, so it runs on its own thread while the UI thread keeps
                       ' pumping and the program sends; ReceiveTimeout bounds the wait at 3 s.
                       Dim receiver As New Threading.Thread(Sub() reply = client.Receive(from))
                       receiver.Start()
                       Ui.WaitFor(Function() Not receiver.IsAlive)
                       Assert.Equal("ok", Encoding.ASCII.GetString(reply))
                       ' The reply must come from the server's own port, not from a new socket.
                       Assert.Equal(port, from.Port)
                   End Using
                   Ui.Click(f.btnTcpUdpStart)
                   Assert.Equal("创建服务器", f.btnTcpUdpStart.Text)
                   Assert.False(f.chxUdpSend.Checked)
                   ' The port can be bound again only if stopping the server released its socket;
                   ' otherwise the constructor throws and the test fails.
                   Using rebind As New UdpClient(New IPEndPoint(IPAddress.Loopback, port))
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub TcpServerShowsClientRepliesAndStops()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Dim port As Integer = FreePort()
                   StartServer(f, 1, port)
                   Using client As New TcpClient()
                       client.Connect(IPAddress.Loopback, port)
                       client.ReceiveTimeout = 3000
                       ' Unlike the UDP prefix, this one has no trailing colon; data lines add ":
                       ' ".
                       Dim sender As String = "127.0.0.1:" & CType(client.Client.LocalEndPoint, IPEndPoint).Port
                       Assert.True(Ui.WaitFor(Function() f.txtDisplay.Text.Contains(sender & " 已连接..")), f.txtDisplay.Text)
                       client.GetStream().Write(Encoding.ASCII.GetBytes("abc"), 0, 3)
                       Assert.True(Ui.WaitFor(Function() f.txtDisplay.Text.Contains(sender & ": abc")), f.txtDisplay.Text)
                       Assert.Contains(sender & ":", f.cbxClientList.Items.Cast(Of Object).Select(Function(x) x.ToString))
                       ReplyFromArea1(f, CType(client.Client.LocalEndPoint, IPEndPoint).Port)
                       ' reply(1) has upper bound 1, so it holds exactly the two bytes of "ok".
                       Dim reply(1) As Byte
                       Assert.Equal(2, client.GetStream().Read(reply, 0, 2))
                       Assert.Equal("ok", Encoding.ASCII.GetString(reply))
                       ' The server notices the close before it stops, not in a later test.
                       client.Close()
                       Assert.True(Ui.WaitFor(Function() f.txtDisplay.Text.Contains(sender & " 断开连接")), f.txtDisplay.Text)
                   End Using
                   Ui.Click(f.btnTcpUdpStart)
                   Assert.Equal("创建服务器", f.btnTcpUdpStart.Text)
                   ' Holding the port makes the next start fail.
                   Dim rebind As New TcpListener(IPAddress.Loopback, port)
                   rebind.Start()
                   ' With the port taken, the failed bind is reported.
                   Dim boxes As List(Of String) = Ui.Answering(DialogResult.OK, Sub() StartServer(f, 1, port))
                   rebind.Stop()
                   ' Exactly one box is expected.
                   Assert.Equal({"Error|本地服务器IP设置无效"}, boxes)
                   Ui.Click(f.btnTcpUdpStart)
               End Sub)
    End Sub
End Class
