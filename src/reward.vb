''' <summary>
''' Shows a fixed help text of shortcut keys and checksum options in a text box when the form loads.
''' </summary>
Public Class reward

    Private Sub reward_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The lines are joined with vbCrLf, and nothing here reads settings or other state.
        TextBox1.Text = "快捷键:" & vbCrLf &
            "  Ctrl+1/2/3  发送第1/2/3区" & vbCrLf &
            "  Alt+1/2/3   清空第1/2/3发送区" & vbCrLf &
            "  Ctrl+S      保存接收区内容到文件" & vbCrLf &
            "  Alt+C       清空接收区和收发计数" & vbCrLf &
            "  F2          暂停/继续显示" & vbCrLf & vbCrLf &
            "校验: 勾选十六进制后，在发送区点右键可追加SUM、CRC8、CRC-16/MODBUS、CRC-32、BCC、LRC、CRC16/XMODEM校验。" & vbCrLf & vbCrLf &
            "字段解析: 只在接收显示编码为十六进制(Hex)时进行。"
    End Sub
End Class
