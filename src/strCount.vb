Public Class strCount

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Bytes are counted in GB2312, the encoding the send areas send text in.
        Label1.Text = "字符数:" & TextBox1.Text.Length.ToString & "    字节数(GB2312):" & System.Text.Encoding.GetEncoding("GB2312").GetByteCount(TextBox1.Text).ToString
    End Sub
End Class
