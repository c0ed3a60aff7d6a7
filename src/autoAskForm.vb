''' <summary>
''' Keeps a grid of auto-reply rules and answers incoming text with them. AutoAskFunction compares
''' the text against each enabled rule. On a match it sends that rule's reply and enter flag through
''' sendAutoParity, either at once or after a one-shot Timer1 delay. Rules are saved to and loaded
''' from a config file as records whose fields are joined by ":=" and which each end in ":=End";
''' loading runs when the form opens. Closing the form only hides it, so the grid and
''' boolAutoAskEnable, which mirrors the enable checkbox, stay alive.
''' </summary>
Public Class autoAskForm
    '自动应答
    Public boolAutoAskEnable As Boolean = False
    ''' <summary>
    ''' Index of the last matched row, kept so its highlight can be cleared on the next match.
    ''' </summary>
    Public iCountTemp As Integer = 0
    Dim boolWaitSend As Boolean = False
    ''' <summary>
    ''' These hold the reply that Timer1_Tick will send, so a later match before the tick replaces
    ''' it.
    ''' </summary>
    Dim strAutoSendValue As String = Nothing
    Dim strAutoSendEnter As String = Nothing

    Private Sub autoAskForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        autoAskFormConfigLoad((System.IO.Directory.GetCurrentDirectory + "\" + "obtaLiaConfig.ini"))
    End Sub
    Private Sub btnAddNewRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewRows.Click
        ' The first cell gets the current row count as text, so adding to a grid of 3 rows labels
        ' the new row "3".
        Me.DataGridView1.Rows.Add(New Object() {Me.DataGridView1.Rows.Count.ToString})
        Me.labNum.Text = Me.DataGridView1.RowCount
    End Sub
    Private Sub btnDeleteRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRows.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            Me.DataGridView1.Rows.RemoveAt(Me.DataGridView1.Rows.Count - 1)
            Me.labNum.Text = Me.DataGridView1.RowCount
        End If
    End Sub

    ''' <summary>
    ''' Writes a count record, then one record per row with columns 1 to 5. The count comes from
    ''' labNum.Text, so it must match the grid's rows. Any exception silently ends the save.
    ''' </summary>
    Sub autoAskFormConfigSave(ByVal path As String)
        Dim strTemp As String
        Dim i As Integer
        Try
            sendAutoParity.SaveDisplayDatas("自动应答行数:=" & labNum.Text & ":=" & "End", path)
            For i = 0 To labNum.Text - 1
                strTemp = "自动应答" & (i + 1).ToString & ":=" & Me.DataGridView1.Rows(i).Cells(1).EditedFormattedValue.ToString & ":=" & Me.DataGridView1.Rows(i).Cells(2).EditedFormattedValue.ToString & ":=" & Me.DataGridView1.Rows(i).Cells(3).EditedFormattedValue.ToString & ":=" & Me.DataGridView1.Rows(i).Cells(4).EditedFormattedValue.ToString & ":=" & Me.DataGridView1.Rows(i).Cells(5).EditedFormattedValue.ToString
                sendAutoParity.SaveDisplayDatas(strTemp & ":=" & "End", path)
            Next
        Catch ex As Exception

        End Try
    End Sub
    Sub autoAskFormConfigLoad(ByVal strPath As String)
        Dim strReadAll As String
        Dim strText() As String
        Dim strTemp() As String
        Dim i As Integer
        Dim m As Integer
        Dim iNum As Int16
        Try
            DataGridView1.Rows.Clear()
            Dim objInfo As New System.IO.FileInfo(strPath)
            If Not objInfo.Exists Then
                Exit Sub
            End If
            strReadAll = My.Computer.FileSystem.ReadAllText((strPath))
            ' Record 41 holds a number in its second field. The count record sits that many
            ' records past index 42: "3" puts the count at record 45 and the rows at 46 onward.
            strText = Split(strReadAll, ":=" & "End")
            strTemp = Split(strText(41), ":=")
            m = 42 + strTemp(1)
            Dim strTemp2() As String
            strTemp2 = Split(strText(m), ":=")
            labNum.Text = strTemp2(1)
            ' Rows are created first so the fill loop below can index them.
            For iNum = 0 To labNum.Text - 1
                Me.DataGridView1.Rows.Add(New Object() {iNum.ToString})
            Next
            For i = 0 To labNum.Text - 1
                Dim strTemp3() As String
                strTemp3 = Split(strText(m + 1 + i), ":=")

                ' Columns 1 and 4 hold Boolean text. A value CBool rejects throws, and the catch
                ' leaves the grid only partly filled.
                Me.DataGridView1.Rows(i).Cells(1).Value = CBool(strTemp3(1))
                Me.DataGridView1.Rows(i).Cells(2).Value = strTemp3(2)
                Me.DataGridView1.Rows(i).Cells(3).Value = strTemp3(3)
                Me.DataGridView1.Rows(i).Cells(4).Value = CBool(strTemp3(4))
                Me.DataGridView1.Rows(i).Cells(5).Value = strTemp3(5)
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub autoAskForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close and hiding keeps the form instance and its rules for reuse.
        e.Cancel = True
        Me.Hide()
    End Sub
    Sub AutoAskFunction(ByVal strDataContent As String)
        Dim i As Integer
        For i = 0 To labNum.Text - 1

            ' A row applies only when column 1 is checked and its match text is non-empty; a
            ' non-zero length converts to True.
            If (Me.DataGridView1.Rows(i).Cells(1).EditedFormattedValue = True) And (Me.DataGridView1.Rows(i).Cells(2).EditedFormattedValue.ToString.Length) Then
                strDataContent = strDataContent.Replace(vbNewLine, "")

                ' Trimmed, case-insensitive equality. Every matching row fires, so with a delay
                ' only the last match's reply survives the timer restart.
                If String.Compare(Trim(strDataContent), Trim((Me.DataGridView1.Rows(i).Cells(2).EditedFormattedValue.ToString)), True) = 0 Then

                    ' Guards against a stale index left over after rows were deleted.
                    If iCountTemp < Me.DataGridView1.Rows.Count Then
                        Me.DataGridView1.Rows(iCountTemp).Cells(2).Selected = False
                    End If
                    Me.DataGridView1.Rows(i).Cells(2).Selected = True
                    iCountTemp = i

                    strAutoSendValue = Me.DataGridView1.Rows(i).Cells(3).EditedFormattedValue.ToString
                    strAutoSendEnter = Me.DataGridView1.Rows(i).Cells(4).EditedFormattedValue.ToString
                    If chxDelayReplay.Checked = True Then
                        ' Val reads the delay in milliseconds from the text box.
                        Timer1.Interval = Val(txtDelaySend.Text)
                        Timer1.Start()
                    Else
                        sendAutoParity.autoAskSendFunction(strAutoSendValue, strAutoSendEnter)
                    End If


                End If
            End If
        Next
    End Sub

    Private Sub btnEnableAutoAsk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableAutoAsk.CheckedChanged
        If (btnEnableAutoAsk.Checked) Then
            boolAutoAskEnable = True
        Else
            boolAutoAskEnable = False
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        money.ShowDialog()
    End Sub

    Private Sub chxDelayReplay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chxDelayReplay.CheckedChanged
        If (chxDelayReplay.Checked = True) Then
            ' The delay must be positive to stay checked. Disabling the box keeps the validated
            ' value from being edited.
            If (Val(txtDelaySend.Text) > 0) Then
                txtDelaySend.Enabled = False
            Else
                MessageBox.Show("延时必须大于零")
                chxDelayReplay.Checked = False
            End If
        Else
            txtDelaySend.Enabled = True
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        sendAutoParity.autoAskSendFunction(strAutoSendValue, strAutoSendEnter)
        ' Stopping after the send makes the timer fire once per match.
        Timer1.Stop()
    End Sub
End Class
