Public Class moreSendForm
    '发送扩展

    Private Sub moreSendForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        moreSendFormConfigLoad((System.IO.Directory.GetCurrentDirectory + "\" + "obtaLiaConfig.ini"))
    End Sub
    Private Sub btnAddNewRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewRows.Click
        Me.DataGridView1.Rows.Add(New Object() {Me.DataGridView1.Rows.Count.ToString, False, "", False})
        Me.labNum.Text = Me.DataGridView1.RowCount
    End Sub
    Private Sub btnDeleteRows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRows.Click
        If Me.DataGridView1.Rows.Count > 0 Then
            Me.DataGridView1.Rows.RemoveAt(Me.DataGridView1.Rows.Count - 1)
            Me.labNum.Text = Me.DataGridView1.RowCount
        End If
    End Sub

    ''' <summary>
    ''' The 发送 button of a row puts its string into send area 2 with the row's HEX and 回车 flags.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex >= 0 And e.ColumnIndex = 4 Then
            Dim row As DataGridViewRow = Me.DataGridView1.Rows(e.RowIndex)
            sendAutoParity.sendAddFunction(row.Cells(2).EditedFormattedValue.ToString, row.Cells(1).EditedFormattedValue, row.Cells(3).EditedFormattedValue)
        End If
    End Sub

    ''' <summary>
    ''' Written after the main window's 41 records: record 41 holds the row count, one record per
    ''' row follows, and autoAskForm finds its own count after them.
    ''' </summary>
    Sub moreSendFormConfigSave(ByVal path As String)
        Dim strTemp As String
        Try
            sendAutoParity.SaveDisplayDatas("发送扩展行数:=" & labNum.Text & ":=" & "End", path)
            For i As Integer = 0 To labNum.Text - 1
                strTemp = "发送扩展" & (i + 1).ToString & ":=" & Me.DataGridView1.Rows(i).Cells(1).EditedFormattedValue.ToString & ":=" & Me.DataGridView1.Rows(i).Cells(2).EditedFormattedValue.ToString & ":=" & Me.DataGridView1.Rows(i).Cells(3).EditedFormattedValue.ToString
                sendAutoParity.SaveDisplayDatas(strTemp & ":=" & "End", path)
            Next
        Catch ex As Exception

        End Try
    End Sub
    Sub moreSendFormConfigLoad(ByVal strPath As String)
        Dim strText() As String
        Try
            DataGridView1.Rows.Clear()
            labNum.Text = "0"
            If Not (New System.IO.FileInfo(strPath)).Exists Then
                Exit Sub
            End If
            strText = Split(My.Computer.FileSystem.ReadAllText(strPath), ":=" & "End")
            labNum.Text = Split(strText(41), ":=")(1)
            For i As Integer = 0 To labNum.Text - 1
                Dim strTemp() As String = Split(strText(42 + i), ":=")
                Me.DataGridView1.Rows.Add(New Object() {i.ToString, CBool(strTemp(1)), strTemp(2), CBool(strTemp(3))})
            Next
        Catch ex As Exception

        End Try
    End Sub
    Private Sub moreSendForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hidden, not disposed, so the rows are still there when the main window saves at exit.
        e.Cancel = True
        Me.Hide()
    End Sub
End Class
