Public Class formAdvancedSetting

    Private Sub formAdvancedSetting_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The dialog is reused, so the current value is read each time it is shown.
        If Me.Visible Then txtReceiveDelay.Text = sendAutoParity.intSerialReceiveDelayMs.ToString
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        sendAutoParity.intSerialReceiveDelayMs = CInt(Val(txtReceiveDelay.Text))
    End Sub
End Class
