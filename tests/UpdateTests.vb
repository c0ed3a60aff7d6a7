''' <summary>
''' Runs the update check twice on the shared UI thread. The first time, the local update site
''' answers through the http_proxy port, and the test expects the page's notes, links and a
''' new-version prompt. The second time the listener is stopped, so the links keep their defaults
''' and a dated line appears.
''' </summary>
Public Class UpdateTests

    ''' <summary>
    ''' 检测更新 through the update site's stand-in fills the links and notes and offers the newer
    ''' version; with nothing serving, the links keep their defaults and a time line is printed.
    ''' </summary>
    <Fact>
    Public Sub UpdateCheckFillsLinksOrKeepsDefaults()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   ' The site has to listen on the port that the program's proxy setting names. If
                   ' http_proxy is unset, the Uri constructor throws.
                   Dim site As Net.Sockets.TcpListener = UpdateSite.UpdateSite.Start(New Uri(Environment.GetEnvironmentVariable("http_proxy")).Port)
                   Dim boxes As List(Of String)
                   Try
                       boxes = Ui.Answering(DialogResult.No, Sub()
                                                                 f.检测更新ToolStripMenuItem.PerformClick()
                                                                 Assert.True(Ui.WaitFor(Function() f.txtDisplay.Text.Contains("V5.0已发布:修正若干问题,欢迎更新。"), 10000))
                                                             End Sub)
                   Finally
                       ' Stopping the site in Finally means the second check finds nothing
                       ' listening, even if the wait above failed.
                       site.Stop()
                   End Try
                   Assert.Equal({"更新后不再提示,建议更新|发现新版本,更好体验,是否现在更新？"}, boxes)
                   Assert.Equal("obtaLia新版下载V5.0", f.LinkLabel1.Text)
                   Assert.Equal("联系作者(更新站)", f.LinkLabel2.Text)
                   Assert.Equal({"使用教程", "常见问题", "定制服务", ""}, {f.linkLabelOther1.Text, f.linkLabelOther2.Text, f.linkLabelOther3.Text, f.linkLabelOther4.Text})

                   ' Clears the first check's text so it cannot satisfy the date wait below.
                   Ui.Click(f.btnClearData)
                   boxes = Ui.Answering(DialogResult.No, Sub()
                                                             f.检测更新ToolStripMenuItem.PerformClick()
                                                             Assert.True(Ui.WaitFor(Function() f.txtDisplay.Text.Contains(Date.Now.ToString("yyyy-MM-dd ")), 10000))
                                                         End Sub)
                   Assert.Empty(boxes)
                   Assert.Equal("obtaLia最新版下载", f.LinkLabel1.Text)
                   Assert.Equal("联系作者:contact@serialtool.example", f.LinkLabel2.Text)
                   Assert.Equal({"", "串口工具定制更新联系作者"}, {f.linkLabelOther1.Text, f.linkLabelOther3.Text})
               End Sub)
    End Sub
End Class
