''' <summary>
''' Opens the comparison window txtDisplay2 beside the main form and feeds it the bytes 41 42 once.
''' A single receive therefore shows in two forms: hex under main option 6 and text under comparison
''' option 0. Its Button1 must then empty both boxes. The option chosen there must still be selected
''' when the menu item opens the window again after Close.
''' </summary>
Public Class CompareWindowTests

    ''' <summary>While 对比窗口 is open received data also shows there in its own encoding, kept for next time; its button clears both boxes.</summary>
    <Fact>
    Public Sub ReceivedDataShowsInASecondEncoding()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   f.对比窗口ToolStripMenuItem.PerformClick()
                   Dim compare As txtDisplay2 = Global.obtaLia.My.MyProject.Forms.txtDisplay2
                   compare.cbxDisplayOption.SelectedIndex = 0
                   f.cbxDisplayOption.SelectedIndex = 6
                   Using device = Ui.OpenVirtualPort(f)
                       Ui.DeviceSends(f, device, &H41, &H42)
                   End Using
                   Assert.Contains("41 42", f.txtDisplay.Text)
                   Assert.Contains("AB", compare.TextBox1.Text)
                   compare.Button1.PerformClick()
                   Assert.Equal("", compare.TextBox1.Text)
                   Assert.Equal("", f.txtDisplay.Text)
                   compare.Close()
                   f.对比窗口ToolStripMenuItem.PerformClick()
                   Assert.Equal(0, Global.obtaLia.My.MyProject.Forms.txtDisplay2.cbxDisplayOption.SelectedIndex)
                   ' Option 6 is set again before closing, so the remembered choice is no longer
                   ' the 0 this test picked.
                   Global.obtaLia.My.MyProject.Forms.txtDisplay2.cbxDisplayOption.SelectedIndex = 6
                   Global.obtaLia.My.MyProject.Forms.txtDisplay2.Close()
               End Sub)
    End Sub
End Class
