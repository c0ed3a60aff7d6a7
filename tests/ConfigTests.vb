Imports System.Reflection

''' <summary>obtaLiaConfig.ini: written when the main window closes, read at the next start, and carried by 导出配置 and 载入配置.</summary>
Public Class ConfigTests

    <Fact>
    Public Sub SettingsSurviveCloseRestartExportAndLoad()
        Ui.Run(Sub()
                   Dim f As sendAutoParity = Ui.MainForm()
                   Dim forms = Global.obtaLia.My.MyProject.Forms
                   ' Every value set from here down to the waveform width reappears, in the same
                   ' order, in the saved string that restored is compared with.
                   f.chxHexSend1.Checked = True
                   f.txtSendData1.Text = "11 22"
                   f.txtAutoAddByteNum1.Text = "2"
                   f.txtTimerSend2.Text = "250"
                   ' The CRC16 choice is read back through the text of btnParitySum2, which is why
                   ' saved holds CRC16 rather than a checked flag.
                   f.btnParity2Crc16.Checked = True
                   f.rabtnParitySumHL.Checked = True
                   f.rabAutoAddHL.Checked = True
                   f.rdbAddCycle3.Checked = True
                   f.cbxPort.Text = "7777"
                   f.txtFrameHeader2.Text = "AB"
                   f.txtWord3Step.Text = "3"
                   f.rdbWord2DaDuan.Checked = True
                   f.cbxDisplayOption.SelectedIndex = 7
                   forms.wordWaveform.txtYWidth.Text = "77"
                   f.发送扩展ToolStripMenuItem.PerformClick()
                   f.自动回复ToolStripMenuItem.PerformClick()
                   ' The grid is cleared first so the single row added lands at index 0 and the
                   ' saved row count is 1.
                   forms.moreSendForm.DataGridView1.Rows.Clear()
                   forms.moreSendForm.btnAddNewRows.PerformClick()
                   forms.moreSendForm.DataGridView1.Rows(0).Cells(1).Value = True
                   forms.moreSendForm.DataGridView1.Rows(0).Cells(2).Value = "0A 0B"
                   forms.autoAskForm.DataGridView1.Rows.Clear()
                   forms.autoAskForm.btnAddNewRows.PerformClick()
                   ' These are the values for cells 1 to 5 of the auto-reply row, hence the i + 1
                   ' in the loop; cell 0 is left alone.
                   Dim rule() As Object = {True, "ask", "answer", True, "备注"}
                   For i As Integer = 0 To 4
                       forms.autoAskForm.DataGridView1.Rows(0).Cells(i + 1).Value = rule(i)
                   Next
                   ' A server tab used earlier in this test process leaves its thread, and closing
                   ' would then End the process: the test host must outlive the window.
                   GetType(sendAutoParity).GetField("thsocket", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, Nothing)
                   f.Close()
                   Dim path As String = IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "obtaLiaConfig.ini")
                   ' Records end with :=End, and Trim drops the line breaks around them. The grid
                   ' records sit at indexes 41 to 44, so these checks hold only while exactly 41
                   ' records are written before them.
                   Dim records() As String = Split(IO.File.ReadAllText(path), ":=End").Select(Function(r) r.Trim()).ToArray()
                   Assert.Equal("发送扩展行数:=1", records(41))
                   ' The row's cell 3 was never set and is written as False after the data.
                   Assert.Equal("发送扩展1:=True:=0A 0B:=False", records(42))
                   Assert.Equal("自动应答行数:=1", records(43))
                   Assert.Equal("自动应答1:=True:=ask:=answer:=True:=备注", records(44))

                   ' The next start: new windows load the file.
                   forms.moreSendForm.Dispose()
                   forms.autoAskForm.Dispose()
                   forms.wordWaveform.Dispose()
                   Dim g As sendAutoParity = Ui.MainForm()
                   Assert.NotSame(f, g)
                   ' This is a function rather than a string, so the same fields can be read again
                   ' after 载入配置.
                   Dim restored As Func(Of String) = Function() String.Join("|", g.txtSendData1.Text, g.txtAutoAddByteNum1.Text, g.txtTimerSend2.Text, g.btnParitySum2.Text, g.rabtnParitySumHL.Checked, g.rabAutoAddHL.Checked,
                                                                            g.rdbAddCycle3.Checked, g.cbxPort.Text, g.txtFrameHeader2.Text, g.txtWord3Step.Text, g.rdbWord2DaDuan.Checked,
                                                                            g.cbxDisplayOption.SelectedIndex, forms.wordWaveform.txtYWidth.Text)
                   Const saved As String = "11 22|2|250|CRC16|True|True|True|7777|AB|3|True|7|77"
                   Assert.Equal(saved, restored())
                   Assert.Equal("0A 0B", forms.moreSendForm.DataGridView1.Rows(0).Cells(2).Value)
                   Assert.Equal("answer", forms.autoAskForm.DataGridView1.Rows(0).Cells(3).Value)
                   ' Comparing with Boolean True requires the flag cells to come back as Boolean
                   ' values, not as the text True.
                   Assert.Equal({True, True}, {forms.autoAskForm.DataGridView1.Rows(0).Cells(1).Value, forms.autoAskForm.DataGridView1.Rows(0).Cells(4).Value})

                   ' 导出配置 writes the same records; 载入配置 brings them back.
                   Dim exported As String = IO.Path.Combine(IO.Path.GetTempPath(), "obtaLia-export.ini")
                   IO.File.Delete(exported)
                   Dim boxes As List(Of String) = Ui.Answering(DialogResult.OK, Sub() Ui.ChooseFile(g.SaveFileDialog1, exported, Sub() g.导出配置ToolStripMenuItem.PerformClick()))
                   Assert.Equal({"提示|导出配置成功"}, boxes)
                   ' The exported file must hold the same text as the one written on close.
                   Assert.Equal(IO.File.ReadAllText(path), IO.File.ReadAllText(exported))
                   ' The form is changed and both grids emptied first, so every value checked
                   ' after loading can only have come from the exported file.
                   g.txtSendData1.Text = "33"
                   g.btnParity2Sum.Checked = True
                   forms.moreSendForm.DataGridView1.Rows.Clear()
                   forms.autoAskForm.DataGridView1.Rows.Clear()
                   boxes = Ui.Answering(DialogResult.OK, Sub() Ui.ChooseFile(g.OpenFileDialog1, exported, Sub() g.载入配置ToolStripMenuItem.PerformClick()))
                   ' Unlike the export message, the load message is expected with an empty part
                   ' before the bar.
                   Assert.Equal({"|配置信息导入成功"}, boxes)
                   Assert.Equal(saved, restored())
                   ' The saved count of 1 rebuilds exactly one send-extension row in the emptied
                   ' grid.
                   Assert.Equal(1, forms.moreSendForm.DataGridView1.RowCount)
                   Assert.Equal("ask", forms.autoAskForm.DataGridView1.Rows(0).Cells(2).Value)

                   ' The rest removes the rows added above and moves the saved options to other
                   ' choices, so the windows and radio groups no longer hold this test's values.
                   g.发送扩展ToolStripMenuItem.PerformClick()
                   g.自动回复ToolStripMenuItem.PerformClick()
                   forms.moreSendForm.btnDeleteRows.PerformClick()
                   forms.autoAskForm.btnDeleteRows.PerformClick()
                   forms.moreSendForm.Close()
                   forms.autoAskForm.Close()
                   g.btnParity2Sum.Checked = True
                   g.rabtnParityLowByte.Checked = True
                   g.rabAutoAddLH.Checked = True
                   g.rdbAddCycle1.Checked = True
                   g.cbxDisplayOption.SelectedIndex = 6
               End Sub)
    End Sub
End Class
