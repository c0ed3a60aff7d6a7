''' <summary>The small windows, each opened from its menu item.</summary>
Public Class WindowTests

    <Fact>
    Public Sub AsciiTableListsCodesWithControlNames()
        Ui.Run(Sub()
                   Ui.MainForm().ASCII码表ToolStripMenuItem.PerformClick()
                   Dim table As ascii = Global.obtaLia.My.MyProject.Forms.ascii
                   Assert.True(table.Visible)
                   ' Runs of spaces are collapsed, so column padding doesn't matter: "65   41   A"
                   ' becomes "65 41 A".
                   Dim lines() As String = table.TextBox1.Lines.Select(Function(l) String.Join(" ", l.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries))).ToArray()
                   ' Each line gives the decimal code, the hex code and the name.
                   Assert.Contains("0 00 NUL", lines)
                   Assert.Contains("32 20 SP", lines)
                   Assert.Contains("65 41 A", lines)
                   Assert.Contains("127 7F DEL", lines)
                   table.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CharacterCountCountsGb2312Bytes()
        Ui.Run(Sub()
                   Ui.MainForm().字符统计ToolStripMenuItem.PerformClick()
                   Dim counter As strCount = Global.obtaLia.My.MyProject.Forms.strCount
                   counter.TextBox1.Text = "中a"
                   ' 中 takes two bytes in GB2312 and a takes one, so two characters count as 3
                   ' bytes.
                   Assert.Equal("字符数:2    字节数(GB2312):3", counter.Label1.Text)
                   counter.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AdvancedSettingSetsTheReceiveDelay()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Dim shown As String = Nothing
                   ' The handler runs from a timer while the modal dialog is open; clicking OK
                   ' closes the dialog, and only then does the trigger's menu click return.
                   Ui.OnDialog("formAdvancedSetting", Sub(dialog)
                                                          Dim setting As formAdvancedSetting = CType(dialog, formAdvancedSetting)
                                                          shown = setting.txtReceiveDelay.Text
                                                          setting.txtReceiveDelay.Text = "35"
                                                          setting.btnOK.PerformClick()
                                                      End Sub, Sub() f.高级设置ToolStripMenuItem.PerformClick())
                   ' The dialog shows the current delay, 20 ms by default.
                   Assert.Equal("20", shown)
                   Assert.Equal(35, f.intSerialReceiveDelayMs)
                   ' The main form is shared between tests, so its default delay is put back.
                   f.intSerialReceiveDelayMs = 20
               End Sub)
    End Sub

    <Fact>
    Public Sub UsageNotesListTheKeys()
        Ui.Run(Sub()
                   Ui.MainForm().部分使用说明ToolStripMenuItem.PerformClick()
                   Dim notes As reward = Global.obtaLia.My.MyProject.Forms.reward
                   ' Only key names are checked, not the full wording of the notes.
                   Assert.Contains("Ctrl+1/2/3", notes.TextBox1.Text)
                   Assert.Contains("F2", notes.TextBox1.Text)
                   notes.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SupportWindowShowsThePicture()
        Ui.Run(Sub()
                   Ui.MainForm().支持ToolStripMenuItem.PerformClick()
                   Dim support As money = Global.obtaLia.My.MyProject.Forms.money
                   Assert.True(support.Visible)
                   ' The picture must have loaded, not just the window.
                   Assert.NotNull(support.PictureBox1.Image)
                   support.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheProduct()
        Ui.Run(Sub()
                   Dim labels As String = Nothing
                   Ui.OnDialog("AboutBox1", Sub(dialog)
                                                Dim about As AboutBox1 = CType(dialog, AboutBox1)
                                                ' The four labels are joined with "|" so that one
                                                ' assertion compares them all.
                                                labels = String.Join("|", about.LabelProductName.Text, about.LabelVersion.Text, about.LabelCopyright.Text, about.LabelCompanyName.Text)
                                                about.OKButton.PerformClick()
                                            End Sub, Sub() Ui.MainForm().关于ToolStripMenuItem1.PerformClick())
                   Assert.Equal("obtaLia|版本 4.9|Copyright © 小林|小林", labels)
               End Sub)
    End Sub
End Class
