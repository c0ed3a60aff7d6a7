' Sets up a serial and network tool's window from a block of text passed in. Keyword lookups in
' that text fill a set of link labels and their target addresses. When a lookup throws, each label
' and address falls back to a fixed caption and a default address. The file also saves the display
' area to a text file and limits the numeric and address fields to digits as they are typed. It
' keeps the three send boxes in spaced hex pairs when hex mode is on, and turns the user's
' checksum choice into the shared codes intAutoCheckOptionSend1 and intAutoCheckOptionSend2.
Imports System.Text
Imports System.IO.Ports
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Drawing.Color
Imports obtaLia.telmerexPublic

Partial Public Class sendAutoParity
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks up both the caption and the target address for LinkLabel1 in strDatas with
    ''' strFindKeyWord. strMorenWeb keeps the address for later use. If either lookup throws, both
    ''' are reset to the fixed fallbacks, even when the caption lookup had already worked. The link
    ''' turns white only when both lookups succeed.
    ''' </summary>
    Private Sub upDate1(ByVal strDatas As String)

        Try

            LinkLabel1.Text = strFindKeyWord(strDatas, strVersionsKeyWord)
            strMorenWeb = strFindKeyWord(strDatas, strVersionsLinkKeyWord)
            LinkLabel1.LinkColor = Color.White
        Catch ex As Exception
            LinkLabel1.Text = "obtaLia最新版下载"
            strMorenWeb = "http://www.serialtool.example/"
        End Try


    End Sub

    ''' <summary>
    ''' Same lookup-or-fallback pattern as upDate1, filling LinkLabel2 and the address held in
    ''' strWebsiteMoren.
    ''' </summary>
    Private Sub upDate2(ByVal strDatas As String)
        Try
            LinkLabel2.Text = strFindKeyWord(strDatas, strWebsiteKeyWord)
            strWebsiteMoren = strFindKeyWord(strDatas, strLinkKeyWord)
            LinkLabel2.LinkColor = Color.White
        Catch ex As Exception
            LinkLabel2.Text = "联系作者:contact@serialtool.example"
            strWebsiteMoren = "http://www.serialtool.example/"
        End Try

    End Sub

    ''' <summary>
    ''' Fills linkLabelOther1 and strOtherDefault1. On failure the caption becomes empty, which
    ''' leaves the link with no visible text, while the address still gets the default.
    ''' </summary>
    Private Sub upDate3(ByVal strDatas As String)
        Try
            linkLabelOther1.Text = strFindKeyWord(strDatas, strOtherKeyWord1)
            strOtherDefault1 = strFindKeyWord(strDatas, strLinkKeyWord1)
            linkLabelOther1.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther1.Text = ""
            strOtherDefault1 = "http://www.serialtool.example/"
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for linkLabelOther2 and strOtherDefault2, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate4(ByVal strDatas As String)
        Try
            linkLabelOther2.Text = strFindKeyWord(strDatas, strOtherKeyWord2)
            strOtherDefault2 = strFindKeyWord(strDatas, strLinkKeyWord2)
            linkLabelOther2.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther2.Text = ""
            strOtherDefault2 = "http://www.serialtool.example/"
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for linkLabelOther3 and strOtherDefault3. Unlike its neighbours, this one falls
    ''' back to a fixed non-empty caption, so the link stays visible when the keyword is missing.
    ''' </summary>
    Private Sub upDate5(ByVal strDatas As String)
        Try
            linkLabelOther3.Text = strFindKeyWord(strDatas, strOtherKeyWord3)
            strOtherDefault3 = strFindKeyWord(strDatas, strLinkKeyWord3)
            linkLabelOther3.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther3.Text = "串口工具定制更新联系作者"
            strOtherDefault3 = "http://www.serialtool.example/"
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for linkLabelOther4 and strOtherDefault4, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate6(ByVal strDatas As String)
        Try
            linkLabelOther4.Text = strFindKeyWord(strDatas, strOtherKeyWord4)
            strOtherDefault4 = strFindKeyWord(strDatas, strLinkKeyWord4)
            linkLabelOther4.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther4.Text = ""
            strOtherDefault4 = "http://www.serialtool.example/"
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for linkLabelOther5. Its address, strOtherDefault5, is the one Button2_Click_1
    ''' opens.
    ''' </summary>
    Private Sub upDate7(ByVal strDatas As String)
        Try
            linkLabelOther5.Text = strFindKeyWord(strDatas, strOtherKeyWord5)
            strOtherDefault5 = strFindKeyWord(strDatas, strLinkKeyWord5)
            linkLabelOther5.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther5.Text = ""
            strOtherDefault5 = "http://www.serialtool.example/"
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern for linkLabelOther6 and strOtherDefault6, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate8(ByVal strDatas As String)
        Try
            linkLabelOther6.Text = strFindKeyWord(strDatas, strOtherKeyWord6)
            strOtherDefault6 = strFindKeyWord(strDatas, strLinkKeyWord6)
            linkLabelOther6.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther6.Text = ""
            strOtherDefault6 = "http://www.serialtool.example/"
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern for linkLabelOther7 and strOtherDefault7, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate9(ByVal strDatas As String)
        Try
            linkLabelOther7.Text = strFindKeyWord(strDatas, strOtherKeyWord7)
            strOtherDefault7 = strFindKeyWord(strDatas, strLinkKeyWord7)
            linkLabelOther7.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther7.Text = ""
            strOtherDefault7 = "http://www.serialtool.example/"
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern for linkLabelOther8 and strOtherDefault8, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate10(ByVal strDatas As String)
        Try
            linkLabelOther8.Text = strFindKeyWord(strDatas, strOtherKeyWord8)
            strOtherDefault8 = strFindKeyWord(strDatas, strLinkKeyWord8)
            linkLabelOther8.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther8.Text = ""
            strOtherDefault8 = "http://www.serialtool.example/"
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern for linkLabelOther9 and strOtherDefault9, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate11(ByVal strDatas As String)
        Try
            linkLabelOther9.Text = strFindKeyWord(strDatas, strOtherKeyWord9)
            strOtherDefault9 = strFindKeyWord(strDatas, strLinkKeyWord9)
            linkLabelOther9.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther9.Text = ""
            strOtherDefault9 = "http://www.serialtool.example/"
        End Try

    End Sub
    ''' <summary>
    ''' Same pattern for linkLabelOther10 and strOtherDefault10, with an empty caption as the
    ''' fallback.
    ''' </summary>
    Private Sub upDate12(ByVal strDatas As String)
        Try
            linkLabelOther10.Text = strFindKeyWord(strDatas, strOtherKeyWord10)
            strOtherDefault10 = strFindKeyWord(strDatas, strLinkKeyWord10)
            linkLabelOther10.LinkColor = Color.White
        Catch ex As Exception
            linkLabelOther10.Text = ""
            strOtherDefault10 = "http://www.serialtool.example/"
        End Try

    End Sub
    ''' <summary>
    ''' Sends the notes text found under strOtherKeyWord11 to the display through txtDisplayPrintf.
    ''' If the lookup or the print throws, it prints a timestamp line instead, so the display always
    ''' gets one entry.
    ''' </summary>
    Private Sub upDate13(ByVal strDatas As String)
        Dim strNotes As String
        Try
            strNotes = strFindKeyWord(strDatas, strOtherKeyWord11)

            txtDisplayPrintf(strNotes)
        Catch ex As Exception
            ' The timestamp uses a 24-hour clock, and CRLF is appended so the next output starts
            ' on a new line.
            strNotes = Date.Now.ToString("yyyy-MM-dd HH:mm:ss") + vbCrLf
            txtDisplayPrintf(strNotes)

        End Try

    End Sub
    ''' <summary>
    ''' Asks for a file name and writes the current contents of txtDisplay there. Nothing is written
    ''' unless the dialog returns OK.
    ''' </summary>
    Private Sub saveDisplayNow()
        With SaveFileDialog1
            .DefaultExt = ("txt")
            .FileName = strFileName1
            .Filter = " Text Decuments (*.txt) | *.txt|All files (*.*)|*.*"
            ' FilterIndex is 1-based, so 1 selects the text-document filter by default.
            .FilterIndex = 1
            .OverwritePrompt = True
            .Title = "保存当前接收发送区的数据"

            ' RestoreDirectory puts the process's current directory back after the dialog closes,
            ' so relative paths used elsewhere are not changed by browsing.
            .RestoreDirectory = True
        End With

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then

            Try
                SaveDisplayDatasNow(txtDisplay.Text, SaveFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes the text to strPath and reports any I/O error in a message box. Because it catches
    ''' its own exceptions, the caller's Catch does not see write failures.
    ''' </summary>
    Private Sub SaveDisplayDatasNow(ByVal str As String, ByVal strPath As String)

        Try
            ' Append is False, so an existing file is truncated. WriteLine adds one line break
            ' after the text, and the Using block flushes and closes the file even on error.
            Using sw As StreamWriter = New StreamWriter(strPath, False)
                sw.WriteLine(str)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The button's back colour is the only record of the state. Yellow means not on top, so a
    ''' click pins the window and turns the button red. Any other colour is treated as pinned and
    ''' switches it back off.
    ''' </summary>
    Private Sub btnTopMost_Click(sender As System.Object, e As System.EventArgs) Handles btnTopMost.Click
        If (btnTopMost.BackColor = System.Drawing.Color.Yellow) Then

            Me.TopMost = True
            btnTopMost.BackColor = System.Drawing.Color.Red
            btnTopMost.ForeColor = System.Drawing.Color.White

        Else

            Me.TopMost = False
            btnTopMost.BackColor = System.Drawing.Color.Yellow
            btnTopMost.ForeColor = System.Drawing.Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached to an event at run time. It opens the
    ''' address stored in strOtherDefault5.
    ''' </summary>
    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs)
        Process.Start(strOtherDefault5)
    End Sub

    ''' <summary>
    ''' Lets through only digits and Backspace. Every other character is marked handled, so it never
    ''' reaches the box.
    ''' </summary>
    Private Sub txtAutoAddByteNum2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoAddByteNum2.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Keeps the byte count no larger than the number of hex bytes in txtSendData2. That box holds
    ''' "XX " groups, so Length / 3 estimates the count, and CInt rounds it. For example, "01 02"
    ''' has length 5, 5/3 ≈ 1.67, so the limit is 2; "01" has length 2, 0.67, so the limit is 1.
    ''' Writing the limit back raises TextChanged again, but the value now equals the limit, so it
    ''' stops there.
    ''' </summary>
    Private Sub txtAutoAddByteNum2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAutoAddByteNum2.TextChanged
        If (Val(txtAutoAddByteNum2.Text) > CInt(txtSendData2.Text.Length / 3)) Then
            txtAutoAddByteNum2.Text = CInt(txtSendData2.Text.Length / 3).ToString
        End If
    End Sub

    ''' <summary>
    ''' Same digit-and-Backspace filter as the other byte-count box.
    ''' </summary>
    Private Sub txtAutoAddByteNum3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoAddByteNum3.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Same clamp as txtAutoAddByteNum2_TextChanged, measured against txtSendData3.
    ''' </summary>
    Private Sub txtAutoAddByteNum3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAutoAddByteNum3.TextChanged
        If (Val(txtAutoAddByteNum3.Text) > CInt(txtSendData3.Text.Length / 3)) Then
            txtAutoAddByteNum3.Text = CInt(txtSendData3.Text.Length / 3).ToString
        End If
    End Sub


    ''' <summary>
    ''' Opens the help window when automatic parity is switched on. The window is skipped if the
    ''' "chxNoHelp" value in the "help" section of the "SerialPort1" settings store is true. CBool
    ''' throws if that stored value is not a Boolean or numeric string.
    ''' </summary>
    Private Sub chxAutoParity_CheckedChanged(sender As Object, e As System.EventArgs) Handles chxAutoParity.CheckedChanged
        If chxAutoParity.Checked And Not CBool(GetSetting("SerialPort1", "help", "chxNoHelp", "False")) Then
            help.Show()
            ' Setting TopMost on and then off brings the window to the front without leaving it
            ' pinned above other windows.
            help.TopMost = True
            help.TopMost = False
        End If
    End Sub

    ''' <summary>
    ''' In hex mode, removes every non-hex character and regroups the digits into pairs separated by
    ''' single spaces. The caret stays after the same hex digit it followed before. Letter case is
    ''' kept as typed. An empty box is left alone.
    ''' </summary>
    Private Sub txtSendData1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSendData1.TextChanged
        If chxHexSend1.Checked Then
            Dim str As String = txtSendData1.Text
            Dim result As String = ""
            ' The optional quantifier makes the pattern also match empty strings at non-hex
            ' positions. Those empty matches are skipped below, so only single hex digits are
            ' collected.
            Dim strPattern As String = "[0-9a-fA-F]?"
            Dim start As Integer = txtSendData1.SelectionStart
            Dim UTxtIndex As Integer = 0
            If str = "" Then
                Return
            Else
                Dim Ms As MatchCollection = Regex.Matches(str, strPattern)
                Dim i As Integer
                For i = 0 To Ms.Count - 1
                    If Ms(i).Value = "" Then
                        Continue For
                    Else
                        ' UTxtIndex counts the hex digits to the left of the caret. This becomes
                        ' the caret position in the compacted string.
                        If (Ms(i).Index < start) Then
                            UTxtIndex += 1
                        End If
                        result += Ms(i).Value
                    End If
                Next i

                Dim j As UInteger
                j = 2
                ' Inserts a space after every second digit, at positions 2, 5, 8 and so on, and
                ' moves the caret right for each space inserted before it. Typing "0A1" with the
                ' caret at 3 gives "0A 1" with the caret at 4. No space is added after the last
                ' pair.
                While j < result.Length
                    result = result.Insert(j, " ")
                    If (j < UTxtIndex) Then
                        UTxtIndex += 1
                    End If
                    j += 3
                End While
                ' Assigning Text raises this handler again. The second pass finds the text already
                ' formatted and produces the same string and caret, so the recursion stops.
                txtSendData1.Text = result
                txtSendData1.SelectionStart = UTxtIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' When hex mode is turned on, applies the same pair formatting once to the text already in box
    ''' 1. Characters that are not hex digits are dropped, so plain text is lost. Turning hex mode
    ''' off leaves the text as it is.
    ''' </summary>
    Private Sub chxHexSend1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chxHexSend1.CheckedChanged
        If (chxHexSend1.Checked = True) Then
            Dim str As String = txtSendData1.Text
            Dim result As String = ""
            Dim strPattern As String = "[0-9a-fA-F]?"
            Dim start As Integer = txtSendData1.SelectionStart
            Dim UTxtIndex As Integer = 0
            If str = "" Then
                Return
            Else
                Dim Ms As MatchCollection = Regex.Matches(str, strPattern)
                Dim i As Integer
                For i = 0 To Ms.Count - 1
                    If Ms.Item(i).Value = "" Then
                        Continue For
                    Else
                        If (Ms.Item(i).Index < start) Then
                            UTxtIndex += 1
                        End If
                        result += Ms.Item(i).Value
                    End If
                Next i
                Dim j As UInteger
                j = 2
                While j < result.Length
                    result = result.Insert(j, " ")
                    If (j < UTxtIndex) Then
                        UTxtIndex += 1
                    End If
                    j += 3
                End While
                ' Setting Text here also triggers txtSendData1_TextChanged, which finds the text
                ' already formatted and leaves it unchanged.
                txtSendData1.Text = result
                txtSendData1.SelectionStart = UTxtIndex

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same hex normalisation as txtSendData1_TextChanged, for box 2. The "XX " spacing it produces
    ''' is what the Length / 3 byte-count limit relies on.
    ''' </summary>
    Private Sub txtSendData2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSendData2.TextChanged
        If chxHexSend2.Checked Then
            Dim str As String = txtSendData2.Text
            Dim result As String = ""
            Dim strPattern As String = "[0-9a-fA-F]?"
            Dim start As Integer = txtSendData2.SelectionStart
            Dim UTxtIndex As Integer = 0
            If str = "" Then
                Return
            Else
                Dim Ms As MatchCollection = Regex.Matches(str, strPattern)
                Dim i As Integer
                For i = 0 To Ms.Count - 1
                    If Ms(i).Value = "" Then
                        Continue For
                    Else
                        If (Ms(i).Index < start) Then
                            UTxtIndex += 1
                        End If
                        result += Ms(i).Value
                    End If
                Next i

                Dim j As UInteger
                j = 2
                While j < result.Length
                    result = result.Insert(j, " ")
                    If (j < UTxtIndex) Then
                        UTxtIndex += 1
                    End If
                    j += 3
                End While
                txtSendData2.Text = result
                txtSendData2.SelectionStart = UTxtIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reformats the existing text of box 2 once when its hex mode is switched on. Characters that
    ''' are not hex digits are discarded.
    ''' </summary>
    Private Sub chxHexSend2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chxHexSend2.CheckedChanged
        If (chxHexSend2.Checked = True) Then
            Dim str As String = txtSendData2.Text
            Dim result As String = ""
            Dim strPattern As String = "[0-9a-fA-F]?"
            Dim start As Integer = txtSendData2.SelectionStart
            Dim UTxtIndex As Integer = 0
            If str = "" Then
                Return
            Else
                Dim Ms As MatchCollection = Regex.Matches(str, strPattern)
                Dim i As Integer
                For i = 0 To Ms.Count - 1
                    If Ms.Item(i).Value = "" Then
                        Continue For
                    Else
                        If (Ms.Item(i).Index < start) Then
                            UTxtIndex += 1
                        End If
                        result += Ms.Item(i).Value
                    End If
                Next i
                Dim j As UInteger
                j = 2
                While j < result.Length
                    result = result.Insert(j, " ")
                    If (j < UTxtIndex) Then
                        UTxtIndex += 1
                    End If
                    j += 3
                End While
                txtSendData2.Text = result
                txtSendData2.SelectionStart = UTxtIndex

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same hex normalisation for box 3, which the txtAutoAddByteNum3 limit measures.
    ''' </summary>
    Private Sub txtSendData3_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtSendData3.TextChanged
        If chxHexSend3.Checked Then
            Dim str As String = txtSendData3.Text
            Dim result As String = ""
            Dim strPattern As String = "[0-9a-fA-F]?"
            Dim start As Integer = txtSendData3.SelectionStart
            Dim UTxtIndex As Integer = 0
            If str = "" Then
                Return
            Else
                Dim Ms As MatchCollection = Regex.Matches(str, strPattern)
                Dim i As Integer
                For i = 0 To Ms.Count - 1
                    If Ms(i).Value = "" Then
                        Continue For
                    Else
                        If (Ms(i).Index < start) Then
                            UTxtIndex += 1
                        End If
                        result += Ms(i).Value
                    End If
                Next i

                Dim j As UInteger
                j = 2
                While j < result.Length
                    result = result.Insert(j, " ")
                    If (j < UTxtIndex) Then
                        UTxtIndex += 1
                    End If
                    j += 3
                End While
                txtSendData3.Text = result
                txtSendData3.SelectionStart = UTxtIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reformats the existing text of box 3 once when its hex mode is switched on.
    ''' </summary>
    Private Sub chxHexSend3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chxHexSend3.CheckedChanged
        If (chxHexSend3.Checked = True) Then
            Dim str As String = txtSendData3.Text
            Dim result As String = ""
            Dim strPattern As String = "[0-9a-fA-F]?"
            Dim start As Integer = txtSendData3.SelectionStart
            Dim UTxtIndex As Integer = 0
            If str = "" Then
                Return
            Else
                Dim Ms As MatchCollection = Regex.Matches(str, strPattern)
                Dim i As Integer
                For i = 0 To Ms.Count - 1
                    If Ms.Item(i).Value = "" Then
                        Continue For
                    Else
                        If (Ms.Item(i).Index < start) Then
                            UTxtIndex += 1
                        End If
                        result += Ms.Item(i).Value
                    End If
                Next i
                Dim j As UInteger
                j = 2
                While j < result.Length
                    result = result.Insert(j, " ")
                    If (j < UTxtIndex) Then
                        UTxtIndex += 1
                    End If
                    j += 3
                End While
                txtSendData3.Text = result
                txtSendData3.SelectionStart = UTxtIndex

            End If
        End If
    End Sub

    ''' <summary>
    ''' Allows only digits and Backspace in the first add-value field.
    ''' </summary>
    Private Sub txtAutoAddValue1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoAddValue1.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty handler; changing this value has no immediate effect here.
    ''' </summary>
    Private Sub txtAutoAddValue1_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAutoAddValue1.TextChanged

    End Sub

    ''' <summary>
    ''' Allows only digits and Backspace in the second add-value field.
    ''' </summary>
    Private Sub txtAutoAddValue2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoAddValue2.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Empty handler.
    ''' </summary>
    Private Sub txtAutoAddValue2_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAutoAddValue2.TextChanged

    End Sub

    ''' <summary>
    ''' Allows only digits and Backspace in the third add-value field.
    ''' </summary>
    Private Sub txtAutoAddValue3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtAutoAddValue3.KeyPress
        If Char.IsDigit(e.KeyChar) Or e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The button caption doubles as the pause flag. While it shows the pause caption, a click
    ''' switches to the resume caption in orange-red. Any other caption is reset to pause, and only
    ''' that branch restores the black text colour.
    ''' </summary>
    Private Sub btnSendPause_Click(sender As System.Object, e As System.EventArgs) Handles btnSendPause.Click


        If (btnSendPause.Text = "暂停发送") Then
            btnSendPause.Text = "继续发送"
            btnSendPause.BackColor = Color.OrangeRed
        Else
            btnSendPause.Text = "暂停发送"
            btnSendPause.BackColor = Color.LightGray
            btnSendPause.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It shows the window and brings it to the front without pinning it.
    ''' </summary>
    Private Sub btnAscii_Click(sender As System.Object, e As System.EventArgs)
        ascii.Show()
        ascii.TopMost = True
        ascii.TopMost = False
    End Sub

    ''' <summary>
    ''' Turns off chxSendDisplay before showing the second display window and bringing it forward.
    ''' </summary>
    Private Sub btnDisplayBoth_Click(sender As System.Object, e As System.EventArgs)
        chxSendDisplay.Checked = False
        txtDisplay2.Show()
        txtDisplay2.TopMost = True
        txtDisplay2.TopMost = False
    End Sub

    ''' <summary>
    ''' Loads strMoreData into box 3, with a line break if requested, and sends it through
    ''' SendData3. If the serial port is closed and UDP sending is off, it shows an error instead.
    ''' enterCheck is a String that If converts to Boolean, so it must hold text such as "True",
    ''' "False" or a number.
    ''' </summary>
    Public Sub autoAskSendFunction(ByVal strMoreData As String, ByVal enterCheck As String)
        If enterCheck Then
            txtSendData3.Text = strMoreData + vbCrLf
        Else
            txtSendData3.Text = strMoreData

        End If
        ' Or evaluates both sides. Either an open serial port or UDP mode is enough to send.
        If (MySerialPorts.IsOpen Or chxUdpSend.Checked) Then
            SendData3()
        Else
            MessageBox.Show("串口未打开", "错误提示")
        End If
    End Sub

    ''' <summary>
    ''' Shows the character-count window and brings it to the front.
    ''' </summary>
    Private Sub btnStrCount_Click(sender As System.Object, e As System.EventArgs)
        strCount.Show()
        strCount.TopMost = True
        strCount.TopMost = False
    End Sub

    ''' <summary>
    ''' Hover hint shown while the pointer is over the hex button; MouseLeave clears it.
    ''' </summary>
    Private Sub btnHex_MouseEnter(sender As System.Object, e As System.EventArgs)
        lblShuoming.Text = "单击切换显示"
    End Sub

    Private Sub btnHex_MouseLeave(sender As System.Object, e As System.EventArgs)
        lblShuoming.Text = ""
    End Sub

    Private Sub btnMoney_Click(sender As System.Object, e As System.EventArgs)
        money.Show()
        money.TopMost = True
        money.TopMost = False
    End Sub

    ''' <summary>
    ''' Shared by the server IP box and the UDP target IP box. Only digits, dots and Backspace are
    ''' accepted. The dotted format itself is not checked.
    ''' </summary>
    Private Sub cbxServerIp_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cbxServerIp.KeyPress, txtUdpMuBiaoIp.KeyPress

        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ControlChars.Back OrElse (e.KeyChar = ".") Then

            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the chosen server IP into its label. The TextChanged handler does the same for typed
    ''' text.
    ''' </summary>
    Private Sub cbxServerIp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxServerIp.SelectedIndexChanged
        lblServerIP.Text = cbxServerIp.Text
    End Sub

    ''' <summary>
    ''' Shared by the port and baud-rate boxes, which accept only digits and Backspace.
    ''' </summary>
    Private Sub cbxPort_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cbxPort.KeyPress, cbxBoudRate.KeyPress
        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True

        End If
    End Sub

    Private Sub cbxPort_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxPort.SelectedIndexChanged
        lblPort.Text = cbxPort.Text
    End Sub

    ''' <summary>
    ''' Keeps lblServerIP in step with each edit, not only with list selections.
    ''' </summary>
    Private Sub cbxServerIp_TextChanged(sender As System.Object, e As System.EventArgs) Handles cbxServerIp.TextChanged
        lblServerIP.Text = cbxServerIp.Text
    End Sub

    ''' <summary>
    ''' Mirrors the chosen protocol name into its label.
    ''' </summary>
    Private Sub cbxUdpOrTcp_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxUdpOrTcp.SelectedIndexChanged
        lblSelectTCPUDP.Text = cbxUdpOrTcp.Text
    End Sub


    ''' <summary>
    ''' Shows the UDP target IP and port fields, pre-filled from udpClientIp and udpClientPort,
    ''' while UDP sending is on. Label27 is hidden in both states.
    ''' </summary>
    Private Sub chxUdpSend_CheckedChanged(sender As Object, e As System.EventArgs) Handles chxUdpSend.CheckedChanged
        If (chxUdpSend.Checked) Then
            Label28.Visible = True
            Label27.Visible = False
            txtUdpMuBiaoIp.Visible = True
            txtUdpMuBiaoPort.Visible = True
            txtUdpMuBiaoIp.Text = udpClientIp
            txtUdpMuBiaoPort.Text = udpClientPort

        Else
            Label28.Visible = False
            Label27.Visible = False
            txtUdpMuBiaoIp.Visible = False
            txtUdpMuBiaoPort.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It only ever sets udpSendFlag to True and never clears it.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs)

        If Not udpSendFlag Then
            udpSendFlag = True

        End If

    End Sub

    ''' <summary>
    ''' Keeps the port within range and the label in step. Any value above IPEndPoint.MaxPort
    ''' (65535) is replaced by it, so "70000" becomes 65535. A negative value, which Val returns for
    ''' text such as "-5", becomes 1. Writing Text re-raises this handler with a value already in
    ''' range.
    ''' </summary>
    Private Sub cbxPort_TextChanged(sender As System.Object, e As System.EventArgs) Handles cbxPort.TextChanged
        If (Val(cbxPort.Text) > Net.IPEndPoint.MaxPort) Then
            cbxPort.Text = Net.IPEndPoint.MaxPort
            lblPort.Text = cbxPort.Text
        Else
            lblPort.Text = cbxPort.Text
        End If

        If (Val(cbxPort.Text) < 0) Then
            cbxPort.Text = 1
            lblPort.Text = cbxPort.Text
        End If
    End Sub

    ''' <summary>
    ''' Saves the selected display option index, which is -1 when nothing is selected, into
    ''' intCbxOption.
    ''' </summary>
    Private Sub cbxDisplayOption_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxDisplayOption.SelectedIndexChanged
        intCbxOption = cbxDisplayOption.SelectedIndex
    End Sub


    ''' <summary>
    ''' Allows only digits and Backspace in the UDP target port field.
    ''' </summary>
    Private Sub txtUdpMuBiaoPort_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtUdpMuBiaoPort.KeyPress
        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True

        End If
    End Sub


    ''' <summary>
    ''' Allows only digits and Backspace in the start-byte field.
    ''' </summary>
    Private Sub txtWord1StartByte_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWord1StartByte.KeyPress
        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Allows only digits and Backspace in the step field.
    ''' </summary>
    Private Sub txtWord1Step_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtWord1Step.KeyPress
        If Char.IsDigit(e.KeyChar) OrElse e.KeyChar = ControlChars.Back Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets box 2's hex mode first, so its handlers format the incoming text for that mode. Then it
    ''' loads the text and sends it through SendData2 if the serial port is open or UDP is on.
    ''' Otherwise it returns without a message. In hex mode the appended CR and LF are not hex
    ''' digits, so normalisation strips them again.
    ''' </summary>
    Public Sub sendAddFunction(ByVal strMoreData As String, ByVal hexCheck As Boolean, ByVal enterCheck As Boolean)

        chxHexSend2.Checked = hexCheck

        If enterCheck Then
            txtSendData2.Text = strMoreData + vbCrLf
        Else
            txtSendData2.Text = strMoreData

        End If
        If (MySerialPorts.IsOpen Or chxUdpSend.Checked) Then
            SendData2()
        End If
    End Sub



    ''' <summary>
    ''' Scrolls the log to the caret on every change.
    ''' </summary>
    Private Sub txtAnLogInf_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtAnLogInf.TextChanged
        txtAnLogInf.ScrollToCaret()
    End Sub

    ''' <summary>
    ''' The caption is the analysis-pause state: the pause caption in chartreuse means running, and
    ''' the other caption in orange means paused.
    ''' </summary>
    Private Sub btnPauseWordAn_Click(sender As System.Object, e As System.EventArgs) Handles btnPauseWordAn.Click
        If (btnPauseWordAn.Text = "暂停分析") Then
            btnPauseWordAn.Text = "暂停中.."
            btnPauseWordAn.BackColor = Color.Orange
        Else
            btnPauseWordAn.Text = "暂停分析"
            btnPauseWordAn.BackColor = Color.Chartreuse
        End If

    End Sub

    ''' <summary>
    ''' Clears the log and resets intLineNumPrintf together, so the line numbering starts again from
    ''' zero.
    ''' </summary>
    Private Sub Button4_Click_1(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        txtAnLogInf.Clear()
        intLineNumPrintf = 0
    End Sub

    ''' <summary>
    ''' Brings the waveform window forward and clicks its reset button, so the chart starts empty
    ''' each time it is opened.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        wordWaveform.Show()
        wordWaveform.TopMost = True
        wordWaveform.TopMost = False
        wordWaveform.btnResetChart.PerformClick()
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It shows the reward window.
    ''' </summary>
    Private Sub Button2_Click_2(sender As System.Object, e As System.EventArgs)
        reward.Show()
    End Sub

    ''' <summary>
    ''' Runs when the pointer enters the checksum button and whenever one of the four checksum
    ''' options changes. It sets the button caption and the code in intAutoCheckOptionSend1: SUM 0,
    ''' CRC8 1, CRC16 2, CRC32 3. The checks are separate Ifs, so if several options were checked
    ''' the last one, CRC32, wins. If none is checked, both the caption and the code keep their old
    ''' values.
    ''' </summary>
    Private Sub btnParitySum1_MouseEnter(sender As Object, e As System.EventArgs) Handles btnParitySum1.MouseEnter, btnParity1Sum.CheckedChanged, btnParity1Crc32.CheckedChanged, btnParity1Crc16.CheckedChanged, btnParity1Crc8.CheckedChanged
        If btnParity1Sum.Checked Then
            btnParitySum1.Text = "SUM"
            intAutoCheckOptionSend1 = 0
        End If
        If btnParity1Crc16.Checked Then
            btnParitySum1.Text = "CRC16"
            intAutoCheckOptionSend1 = 2
        End If
        If btnParity1Crc8.Checked Then
            btnParitySum1.Text = "CRC8"
            intAutoCheckOptionSend1 = 1
        End If
        If btnParity1Crc32.Checked Then
            btnParitySum1.Text = "CRC32"
            intAutoCheckOptionSend1 = 3
        End If
    End Sub

    ''' <summary>
    ''' Same mapping for the second send box, written to intAutoCheckOptionSend2 and btnParitySum2.
    ''' </summary>
    Private Sub btnParitySum2_MouseEnter(sender As Object, e As System.EventArgs) Handles btnParitySum2.MouseEnter, btnParity2Sum.CheckedChanged, btnParity2Crc32.CheckedChanged, btnParity2Crc16.CheckedChanged, btnParity2Crc8.CheckedChanged
        If btnParity2Sum.Checked Then
            btnParitySum2.Text = "SUM"
            intAutoCheckOptionSend2 = 0
        End If
        If btnParity2Crc16.Checked Then
            btnParitySum2.Text = "CRC16"
            intAutoCheckOptionSend2 = 2
        End If
        If btnParity2Crc8.Checked Then
            btnParitySum2.Text = "CRC8"
            intAutoCheckOptionSend2 = 1
        End If
        If btnParity2Crc32.Checked Then
            btnParitySum2.Text = "CRC32"
            intAutoCheckOptionSend2 = 3
        End If
    End Sub
End Class
