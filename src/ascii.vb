''' <summary>
''' Lists codes 0 to 127 in a text box when the form loads, one line per code with its decimal
''' value, its two-digit hex value and its name or character.
''' </summary>
Public Class ascii

    Private Sub ascii_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Codes 0 to 32 are shown by their names, 127 as DEL, the rest as the character itself.
        Dim strNames() As String = Split("NUL SOH STX ETX EOT ENQ ACK BEL BS HT LF VT FF CR SO SI DLE DC1 DC2 DC3 DC4 NAK SYN ETB CAN EM SUB ESC FS GS RS US SP", " ")
        Dim strTable As New System.Text.StringBuilder("十进制  十六进制  字符" & vbCrLf)
        Dim strChar As String
        For i As Integer = 0 To 127
            If i < strNames.Length Then
                strChar = strNames(i)
            ElseIf i = 127 Then
                strChar = "DEL"
            Else
                ' Only codes 33 to 126 reach this branch.
                strChar = ChrW(i)
            End If
            ' Hex gives no leading zero, so PadLeft turns 10 into 0A, and the decimal value is
            ' right-aligned to four columns.
            strTable.Append(i.ToString.PadLeft(4) & "      " & Hex(i).PadLeft(2, "0"c) & "        " & strChar & vbCrLf)
        Next
        TextBox1.Text = strTable.ToString
    End Sub
End Class
