Partial Class sendAutoParity
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbxClientList As System.Windows.Forms.ComboBox
    Friend WithEvents txtFrameHeader As System.Windows.Forms.TextBox
    Friend WithEvents chxFrameHeader As System.Windows.Forms.CheckBox
    Friend WithEvents lblSelectTCPUDP As System.Windows.Forms.Label
    Friend WithEvents linkLabelOther7 As System.Windows.Forms.LinkLabel
    Friend WithEvents linkLabelOther6 As System.Windows.Forms.LinkLabel
    Friend WithEvents linkLabelOther8 As System.Windows.Forms.LinkLabel
    Friend WithEvents linkLabelOther9 As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents linkLabelOther10 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtAnLogInf As System.Windows.Forms.TextBox
    Friend WithEvents rdbWord1DaDuan As System.Windows.Forms.RadioButton
    Friend WithEvents rdbWord1XiaoDuan As System.Windows.Forms.RadioButton
    Friend WithEvents txtWord1Step As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtWord1StartByte As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPauseWordAn As System.Windows.Forms.Button
    Friend WithEvents chxWord1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 菜单ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region " Windows窗体设计器生成的代码 "

    Friend WithEvents chxUdpSend As System.Windows.Forms.CheckBox
    Friend WithEvents txtUdpMuBiaoIp As System.Windows.Forms.TextBox
    Friend WithEvents lblUdpipport As System.Windows.Forms.Label
    Friend WithEvents txtUdpMuBiaoPort As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage

    Friend WithEvents btnParity1Crc8 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity1Crc32 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity1Crc16 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity1Sum As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity3Crc8 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity3Crc32 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity3Crc16 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity3Sum As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity2Crc8 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity2Crc32 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity2Crc16 As System.Windows.Forms.RadioButton
    Friend WithEvents btnParity2Sum As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
#End Region

End Class
