Partial Class sendAutoParity
    Inherits System.Windows.Forms.Form

    Friend WithEvents 高级设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出配置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 载入配置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 工具ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 发送扩展ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 自动回复ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 对比窗口ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ASCII码表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 字符统计ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 参考时钟ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cbxDisplayOption As System.Windows.Forms.ComboBox
    Friend WithEvents btnPauseDisplay As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblFrameCount As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnClearData As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblSendFrames As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents btnChangeSavePath As System.Windows.Forms.Button
    Friend WithEvents lblBytesCount As System.Windows.Forms.Label
    Friend WithEvents lblSendBytes As System.Windows.Forms.Label
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents txtDisplaySavePath As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents chxSyncHighLight As System.Windows.Forms.CheckBox
    Friend WithEvents chxAutoClear As System.Windows.Forms.CheckBox
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents 部分使用说明ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 支持ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 关于ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BCC校验ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SUM校验ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CRC8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CRC16ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CRC32ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LRC单字节ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CRCCCITTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
