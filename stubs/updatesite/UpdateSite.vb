' Stand-in for the author's update site (检测更新). It listens on 127.0.0.1 and answers every GET,
' whatever address it names, with update.html, so the program reaches it as its HTTP proxy
' (http_proxy=http://127.0.0.1:PORT). Usage: UpdateSite.exe [PORT], 18080 by default.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Module UpdateSite

    Sub Main(ByVal args() As String)
        Dim listener As TcpListener = Start(If(args.Length > 0, CInt(args(0)), 18080))
        Console.WriteLine("update site stand-in on " & listener.LocalEndpoint.ToString())
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>Starts serving on 127.0.0.1:port in the background; Stop the listener to end it.</summary>
    Public Function Start(ByVal port As Integer) As TcpListener
        Dim page As Byte() = File.ReadAllBytes(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "update.html"))
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim worker As New Thread(Sub() Serve(listener, page)) With {.IsBackground = True}
        worker.Start()
        Return listener
    End Function

    Private Sub Serve(ByVal listener As TcpListener, ByVal page As Byte())
        Try
            While True
                Using client As TcpClient = listener.AcceptTcpClient()
                    Dim stream As NetworkStream = client.GetStream()
                    Dim request As New StringBuilder()
                    Dim buffer(4095) As Byte
                    Do
                        Dim n As Integer = stream.Read(buffer, 0, buffer.Length)
                        If n <= 0 Then Exit Do
                        request.Append(Encoding.ASCII.GetString(buffer, 0, n))
                    Loop Until request.ToString().Contains(vbCrLf & vbCrLf)
                    If request.ToString().StartsWith("GET ") Then
                        Dim header As Byte() = Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Type: text/html; charset=utf-8" & vbCrLf & "Content-Length: " & page.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                        stream.Write(header, 0, header.Length)
                        stream.Write(page, 0, page.Length)
                    End If
                End Using
            End While
        Catch ex As SocketException
            ' The listener was stopped.
        Catch ex As ObjectDisposedException
        End Try
    End Sub
End Module
