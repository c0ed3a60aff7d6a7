' Saves the no-help checkbox with SaveSetting under SerialPort1/help, both from the button and on
' every form close, so closing without the button still stores it.
Option Explicit On
Public Class help

     
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SaveSetting("SerialPort1", "help", "chxNoHelp", chxNoHelp.Checked)

        Me.Close()
    End Sub

   
    Private Sub help_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SaveSetting("SerialPort1", "help", "chxNoHelp", chxNoHelp.Checked)
    End Sub
End Class
