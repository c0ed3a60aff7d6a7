' Mirrors the cbxDisplayOption choice into sendAutoParity.intCbxOption2 and persists it with
' SaveSetting under SerialPort1/txtDisplay2, restoring it on load. boolHexAsciiBothDisplay is True
' only while the form is open.
Option Strict Off
Public Class txtDisplay2
    Public boolHexAsciiBothDisplay As Boolean = False
    Private boolAppendingCr As Boolean = False
    Private Sub txtDisplay2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        boolHexAsciiBothDisplay = False
        SaveSetting("SerialPort1", "txtDisplay2", "cbxDisplayOption", CStr(cbxDisplayOption.SelectedIndex))
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' AppendText raises TextChanged again, so this flag stops the appended line break from
        ' triggering another append without end.
        If boolAppendingCr Then Return
        If sendAutoParity.chxAutoCr.Checked = True Then
            boolAppendingCr = True
            TextBox1.AppendText(vbCrLf)
            boolAppendingCr = False
        End If
    End Sub

    Private Sub btnHex_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cbxDisplayOption_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxDisplayOption.SelectedIndexChanged
        sendAutoParity.intCbxOption2 = cbxDisplayOption.SelectedIndex
    End Sub

    Private Sub txtDisplay2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        boolHexAsciiBothDisplay = True
        ' With nothing stored, GetSetting returns "6", so index 6 is selected; setting it raises
        ' SelectedIndexChanged, which also copies the index.
        cbxDisplayOption.SelectedIndex = CInt(GetSetting("SerialPort1", "txtDisplay2", "cbxDisplayOption", "6"))
        sendAutoParity.intCbxOption2 = cbxDisplayOption.SelectedIndex
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Clear()
        ' Clears this box and sendAutoParity's display together.
        sendAutoParity.txtDisplay.Clear()
    End Sub
End Class
