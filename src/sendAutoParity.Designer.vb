Partial Class sendAutoParity
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sendAutoParity))
        Me.cbxComName = New System.Windows.Forms.ComboBox()
        Me.cbxBoudRate = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbxDataBits = New System.Windows.Forms.ComboBox()
        Me.cbxParityBits = New System.Windows.Forms.ComboBox()
        Me.cbxStopBits = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnOpenSerialPort = New System.Windows.Forms.Button()
        Me.lblComStatus = New System.Windows.Forms.Label()
        Me.txtSendData1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.全选ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.粘贴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.剪切ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SUM校验ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRC8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRC16ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRC32ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCC校验ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LRC单字节ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CRCCCITTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnSendData1 = New System.Windows.Forms.Button()
        Me.btnSendData2 = New System.Windows.Forms.Button()
        Me.btnSendData3 = New System.Windows.Forms.Button()
        Me.txtSendData2 = New System.Windows.Forms.TextBox()
        Me.txtSendData3 = New System.Windows.Forms.TextBox()
        Me.btnClear1 = New System.Windows.Forms.Button()
        Me.chxHexSend1 = New System.Windows.Forms.CheckBox()
        Me.chxTimerSend1 = New System.Windows.Forms.CheckBox()
        Me.txtTimerSend1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTimerSend2 = New System.Windows.Forms.TextBox()
        Me.chxTimerSend2 = New System.Windows.Forms.CheckBox()
        Me.chxHexSend2 = New System.Windows.Forms.CheckBox()
        Me.btnClear2 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTimerSend3 = New System.Windows.Forms.TextBox()
        Me.chxTimerSend3 = New System.Windows.Forms.CheckBox()
        Me.chxHexSend3 = New System.Windows.Forms.CheckBox()
        Me.btnClear3 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btnParitySum3 = New System.Windows.Forms.Button()
        Me.btnParitySum2 = New System.Windows.Forms.Button()
        Me.btnParitySum1 = New System.Windows.Forms.Button()
        Me.btnSendPause = New System.Windows.Forms.Button()
        Me.btnParity3Crc8 = New System.Windows.Forms.RadioButton()
        Me.btnParity3Crc32 = New System.Windows.Forms.RadioButton()
        Me.btnParity3Crc16 = New System.Windows.Forms.RadioButton()
        Me.btnParity3Sum = New System.Windows.Forms.RadioButton()
        Me.btnParity2Crc8 = New System.Windows.Forms.RadioButton()
        Me.btnParity2Crc32 = New System.Windows.Forms.RadioButton()
        Me.btnParity2Crc16 = New System.Windows.Forms.RadioButton()
        Me.btnParity2Sum = New System.Windows.Forms.RadioButton()
        Me.btnParity1Crc8 = New System.Windows.Forms.RadioButton()
        Me.btnParity1Crc32 = New System.Windows.Forms.RadioButton()
        Me.btnParity1Crc16 = New System.Windows.Forms.RadioButton()
        Me.btnParity1Sum = New System.Windows.Forms.RadioButton()
        Me.rabtnParitySumHL = New System.Windows.Forms.RadioButton()
        Me.rabtnParitySumHLByte = New System.Windows.Forms.RadioButton()
        Me.rabtnParityLowByte = New System.Windows.Forms.RadioButton()
        Me.chxSendDisplay = New System.Windows.Forms.CheckBox()
        Me.txtDisplay = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.字体设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.清空ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.全选ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.复制ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.粘贴ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.剪切ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.chxCloseTime = New System.Windows.Forms.CheckBox()
        Me.chxCloseDate = New System.Windows.Forms.CheckBox()
        Me.chxOnlyDataDisplay = New System.Windows.Forms.CheckBox()
        Me.chxAutoAdd1 = New System.Windows.Forms.CheckBox()
        Me.txtAutoAddByteNum1 = New System.Windows.Forms.TextBox()
        Me.txtAutoAddValue1 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.rdbAddCycle2 = New System.Windows.Forms.RadioButton()
        Me.rdbAddCycle1 = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAutoAddByteNum3 = New System.Windows.Forms.TextBox()
        Me.rdbAddCycle3 = New System.Windows.Forms.RadioButton()
        Me.rdbAddCycle4 = New System.Windows.Forms.RadioButton()
        Me.chxAutoParity = New System.Windows.Forms.CheckBox()
        Me.txtAutoAddByteNum2 = New System.Windows.Forms.TextBox()
        Me.txtAutoAddValue3 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rabAutoAddHL = New System.Windows.Forms.RadioButton()
        Me.rabAutoAddLH = New System.Windows.Forms.RadioButton()
        Me.txtAutoAddValue2 = New System.Windows.Forms.TextBox()
        Me.chxAutoAdd3 = New System.Windows.Forms.CheckBox()
        Me.chxAutoAdd2 = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.timerClock = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.timerUpdate = New System.Windows.Forms.Timer(Me.components)
        Me.linkLabelOther1 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther2 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther3 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther4 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther5 = New System.Windows.Forms.LinkLabel()
        Me.btnTopMost = New System.Windows.Forms.Button()
        Me.chxAutoCr = New System.Windows.Forms.CheckBox()
        Me.lblShuoming = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblServerStatus = New System.Windows.Forms.Label()
        Me.btnTcpUdpStart = New System.Windows.Forms.Button()
        Me.cbxPort = New System.Windows.Forms.ComboBox()
        Me.cbxServerIp = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.cbxUdpOrTcp = New System.Windows.Forms.ComboBox()
        Me.lblServerIP = New System.Windows.Forms.Label()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.lblUdpipport = New System.Windows.Forms.Label()
        Me.cbxClientList = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSelectTCPUDP = New System.Windows.Forms.Label()
        Me.chxUdpSend = New System.Windows.Forms.CheckBox()
        Me.txtUdpMuBiaoIp = New System.Windows.Forms.TextBox()
        Me.txtUdpMuBiaoPort = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.chxReciveSendAdd = New System.Windows.Forms.CheckBox()
        Me.linkLabelOther6 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther7 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther9 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther10 = New System.Windows.Forms.LinkLabel()
        Me.linkLabelOther8 = New System.Windows.Forms.LinkLabel()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.txtAnLogInf = New System.Windows.Forms.TextBox()
        Me.chxWord1 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btnPauseWordAn = New System.Windows.Forms.Button()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.rdbWord1XiaoDuan = New System.Windows.Forms.RadioButton()
        Me.rdbWord1DaDuan = New System.Windows.Forms.RadioButton()
        Me.txtWord1StartByte = New System.Windows.Forms.TextBox()
        Me.txtWord1Step = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtFrameHeader = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chxFrameHeader = New System.Windows.Forms.CheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.菜单ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.高级设置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.导出配置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.载入配置ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.部分使用说明ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.支持ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.关于ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.检测更新ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.工具ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.发送扩展ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自动回复ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.对比窗口ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ASCII码表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.字符统计ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.参考时钟ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cbxDisplayOption = New System.Windows.Forms.ComboBox()
        Me.btnPauseDisplay = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFrameCount = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnClearData = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblSendFrames = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnChangeSavePath = New System.Windows.Forms.Button()
        Me.lblBytesCount = New System.Windows.Forms.Label()
        Me.lblSendBytes = New System.Windows.Forms.Label()
        Me.txtFilter = New System.Windows.Forms.TextBox()
        Me.txtDisplaySavePath = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.chxSyncHighLight = New System.Windows.Forms.CheckBox()
        Me.chxAutoClear = New System.Windows.Forms.CheckBox()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.FontDialog2 = New System.Windows.Forms.FontDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rdbWord2XiaoDuan = New System.Windows.Forms.RadioButton()
        Me.rdbWord2DaDuan = New System.Windows.Forms.RadioButton()
        Me.txtWord2StartByte = New System.Windows.Forms.TextBox()
        Me.txtWord2Step = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtFrameHeader2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chxFrameHeader2 = New System.Windows.Forms.CheckBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.rdbWord3XiaoDuan = New System.Windows.Forms.RadioButton()
        Me.rdbWord3DaDuan = New System.Windows.Forms.RadioButton()
        Me.txtWord3StartByte = New System.Windows.Forms.TextBox()
        Me.txtWord3Step = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtFrameHeader3 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.chxFrameHeader3 = New System.Windows.Forms.CheckBox()
        Me.chxWord2 = New System.Windows.Forms.CheckBox()
        Me.chxWord3 = New System.Windows.Forms.CheckBox()
        Me.chxAutoCLearDebug = New System.Windows.Forms.CheckBox()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxComName
        '
        Me.cbxComName.AccessibleDescription = ""
        Me.cbxComName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxComName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxComName.FormattingEnabled = True
        Me.cbxComName.Location = New System.Drawing.Point(48, 6)
        Me.cbxComName.Name = "cbxComName"
        Me.cbxComName.Size = New System.Drawing.Size(73, 20)
        Me.cbxComName.TabIndex = 0
        '
        'cbxBoudRate
        '
        Me.cbxBoudRate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxBoudRate.FormattingEnabled = True
        Me.cbxBoudRate.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.cbxBoudRate.Items.AddRange(New Object() {"110", "300", "600", "1200", "2400", "4800", "9600", "14400", "28800", "19200", "38400", "56000", "57600", "115200", "230400", "460800", "921600"})
        Me.cbxBoudRate.Location = New System.Drawing.Point(48, 28)
        Me.cbxBoudRate.Name = "cbxBoudRate"
        Me.cbxBoudRate.Size = New System.Drawing.Size(73, 20)
        Me.cbxBoudRate.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "COM口"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "波特率"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "数据位"
        '
        'cbxDataBits
        '
        Me.cbxDataBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDataBits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxDataBits.FormattingEnabled = True
        Me.cbxDataBits.Items.AddRange(New Object() {"8", "7", "6", "5"})
        Me.cbxDataBits.Location = New System.Drawing.Point(48, 50)
        Me.cbxDataBits.Name = "cbxDataBits"
        Me.cbxDataBits.Size = New System.Drawing.Size(73, 20)
        Me.cbxDataBits.TabIndex = 5
        '
        'cbxParityBits
        '
        Me.cbxParityBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxParityBits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxParityBits.FormattingEnabled = True
        Me.cbxParityBits.Items.AddRange(New Object() {"None", "Odd", "Even", "Mark", "Space"})
        Me.cbxParityBits.Location = New System.Drawing.Point(48, 72)
        Me.cbxParityBits.Name = "cbxParityBits"
        Me.cbxParityBits.Size = New System.Drawing.Size(73, 20)
        Me.cbxParityBits.TabIndex = 6
        '
        'cbxStopBits
        '
        Me.cbxStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxStopBits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbxStopBits.FormattingEnabled = True
        Me.cbxStopBits.Items.AddRange(New Object() {"1", "2", "1.5"})
        Me.cbxStopBits.Location = New System.Drawing.Point(48, 94)
        Me.cbxStopBits.Name = "cbxStopBits"
        Me.cbxStopBits.Size = New System.Drawing.Size(73, 20)
        Me.cbxStopBits.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "校验位"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 99)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "停止位"
        '
        'btnOpenSerialPort
        '
        Me.btnOpenSerialPort.BackColor = System.Drawing.SystemColors.Menu
        Me.btnOpenSerialPort.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOpenSerialPort.Location = New System.Drawing.Point(47, 120)
        Me.btnOpenSerialPort.Name = "btnOpenSerialPort"
        Me.btnOpenSerialPort.Size = New System.Drawing.Size(74, 27)
        Me.btnOpenSerialPort.TabIndex = 10
        Me.btnOpenSerialPort.Text = "打开串口"
        Me.btnOpenSerialPort.UseVisualStyleBackColor = False
        '
        'lblComStatus
        '
        Me.lblComStatus.AutoSize = True
        Me.lblComStatus.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblComStatus.Location = New System.Drawing.Point(3, 113)
        Me.lblComStatus.Name = "lblComStatus"
        Me.lblComStatus.Size = New System.Drawing.Size(39, 41)
        Me.lblComStatus.TabIndex = 11
        Me.lblComStatus.Text = "●"
        '
        'txtSendData1
        '
        Me.txtSendData1.AllowDrop = True
        Me.txtSendData1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSendData1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSendData1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSendData1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtSendData1.Location = New System.Drawing.Point(236, 420)
        Me.txtSendData1.Multiline = True
        Me.txtSendData1.Name = "txtSendData1"
        Me.txtSendData1.Size = New System.Drawing.Size(394, 31)
        Me.txtSendData1.TabIndex = 12
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.全选ToolStripMenuItem, Me.复制ToolStripMenuItem, Me.粘贴ToolStripMenuItem, Me.剪切ToolStripMenuItem, Me.SUM校验ToolStripMenuItem, Me.CRC8ToolStripMenuItem, Me.CRC16ToolStripMenuItem, Me.CRC32ToolStripMenuItem, Me.BCC校验ToolStripMenuItem, Me.LRC单字节ToolStripMenuItem, Me.CRCCCITTToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(350, 246)
        '
        '全选ToolStripMenuItem
        '
        Me.全选ToolStripMenuItem.Name = "全选ToolStripMenuItem"
        Me.全选ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.全选ToolStripMenuItem.Text = "全选"
        '
        '复制ToolStripMenuItem
        '
        Me.复制ToolStripMenuItem.Name = "复制ToolStripMenuItem"
        Me.复制ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.复制ToolStripMenuItem.Text = "复制"
        '
        '粘贴ToolStripMenuItem
        '
        Me.粘贴ToolStripMenuItem.Name = "粘贴ToolStripMenuItem"
        Me.粘贴ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.粘贴ToolStripMenuItem.Text = "粘贴"
        '
        '剪切ToolStripMenuItem
        '
        Me.剪切ToolStripMenuItem.Name = "剪切ToolStripMenuItem"
        Me.剪切ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.剪切ToolStripMenuItem.Text = "剪切"
        '
        'SUM校验ToolStripMenuItem
        '
        Me.SUM校验ToolStripMenuItem.Name = "SUM校验ToolStripMenuItem"
        Me.SUM校验ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.SUM校验ToolStripMenuItem.Text = "SUM和校验"
        '
        'CRC8ToolStripMenuItem
        '
        Me.CRC8ToolStripMenuItem.Name = "CRC8ToolStripMenuItem"
        Me.CRC8ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CRC8ToolStripMenuItem.Text = "CRC8,Poly 0x07:(X8+X2+X1+1)"
        '
        'CRC16ToolStripMenuItem
        '
        Me.CRC16ToolStripMenuItem.Name = "CRC16ToolStripMenuItem"
        Me.CRC16ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CRC16ToolStripMenuItem.Text = "CRC-16/MODBUS,Poly 0x8005:(x16+x15+x2+1)"
        '
        'CRC32ToolStripMenuItem
        '
        Me.CRC32ToolStripMenuItem.Name = "CRC32ToolStripMenuItem"
        Me.CRC32ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CRC32ToolStripMenuItem.Text = "CRC-32,Poly 0x4C11DB7"
        '
        'BCC校验ToolStripMenuItem
        '
        Me.BCC校验ToolStripMenuItem.Name = "BCC校验ToolStripMenuItem"
        Me.BCC校验ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.BCC校验ToolStripMenuItem.Text = "BCC校验(异或校验)"
        '
        'LRC单字节ToolStripMenuItem
        '
        Me.LRC单字节ToolStripMenuItem.Name = "LRC单字节ToolStripMenuItem"
        Me.LRC单字节ToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.LRC单字节ToolStripMenuItem.Text = "LRC校验(纵向冗余校验)"
        '
        'CRCCCITTToolStripMenuItem
        '
        Me.CRCCCITTToolStripMenuItem.Name = "CRCCCITTToolStripMenuItem"
        Me.CRCCCITTToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.CRCCCITTToolStripMenuItem.Text = "CRC16/XMODEM x16+x15+x2+1"
        '
        'btnSendData1
        '
        Me.btnSendData1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendData1.BackColor = System.Drawing.SystemColors.Menu
        Me.btnSendData1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendData1.Location = New System.Drawing.Point(183, 32)
        Me.btnSendData1.Name = "btnSendData1"
        Me.btnSendData1.Size = New System.Drawing.Size(41, 28)
        Me.btnSendData1.TabIndex = 14
        Me.btnSendData1.Text = "发送1"
        Me.btnSendData1.UseVisualStyleBackColor = False
        '
        'btnSendData2
        '
        Me.btnSendData2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendData2.BackColor = System.Drawing.SystemColors.Menu
        Me.btnSendData2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendData2.Location = New System.Drawing.Point(183, 66)
        Me.btnSendData2.Name = "btnSendData2"
        Me.btnSendData2.Size = New System.Drawing.Size(41, 28)
        Me.btnSendData2.TabIndex = 16
        Me.btnSendData2.Text = "发送2"
        Me.btnSendData2.UseVisualStyleBackColor = False
        '
        'btnSendData3
        '
        Me.btnSendData3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSendData3.BackColor = System.Drawing.SystemColors.Menu
        Me.btnSendData3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendData3.Location = New System.Drawing.Point(183, 97)
        Me.btnSendData3.Name = "btnSendData3"
        Me.btnSendData3.Size = New System.Drawing.Size(41, 26)
        Me.btnSendData3.TabIndex = 17
        Me.btnSendData3.Text = "发送3"
        Me.btnSendData3.UseVisualStyleBackColor = False
        '
        'txtSendData2
        '
        Me.txtSendData2.AllowDrop = True
        Me.txtSendData2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSendData2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSendData2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtSendData2.Location = New System.Drawing.Point(236, 452)
        Me.txtSendData2.Multiline = True
        Me.txtSendData2.Name = "txtSendData2"
        Me.txtSendData2.Size = New System.Drawing.Size(394, 31)
        Me.txtSendData2.TabIndex = 18
        '
        'txtSendData3
        '
        Me.txtSendData3.AllowDrop = True
        Me.txtSendData3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSendData3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSendData3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.txtSendData3.Location = New System.Drawing.Point(236, 484)
        Me.txtSendData3.Multiline = True
        Me.txtSendData3.Name = "txtSendData3"
        Me.txtSendData3.Size = New System.Drawing.Size(394, 31)
        Me.txtSendData3.TabIndex = 19
        '
        'btnClear1
        '
        Me.btnClear1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear1.BackColor = System.Drawing.SystemColors.Menu
        Me.btnClear1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear1.Location = New System.Drawing.Point(142, 32)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.Size = New System.Drawing.Size(39, 28)
        Me.btnClear1.TabIndex = 25
        Me.btnClear1.Text = "清空"
        Me.btnClear1.UseVisualStyleBackColor = False
        '
        'chxHexSend1
        '
        Me.chxHexSend1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxHexSend1.AutoSize = True
        Me.chxHexSend1.Checked = True
        Me.chxHexSend1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxHexSend1.Location = New System.Drawing.Point(100, 39)
        Me.chxHexSend1.Name = "chxHexSend1"
        Me.chxHexSend1.Size = New System.Drawing.Size(42, 16)
        Me.chxHexSend1.TabIndex = 26
        Me.chxHexSend1.Text = "HEX"
        Me.chxHexSend1.UseVisualStyleBackColor = True
        '
        'chxTimerSend1
        '
        Me.chxTimerSend1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxTimerSend1.AutoSize = True
        Me.chxTimerSend1.Location = New System.Drawing.Point(3, 39)
        Me.chxTimerSend1.Name = "chxTimerSend1"
        Me.chxTimerSend1.Size = New System.Drawing.Size(48, 16)
        Me.chxTimerSend1.TabIndex = 37
        Me.chxTimerSend1.Text = "定时"
        Me.chxTimerSend1.UseVisualStyleBackColor = True
        '
        'txtTimerSend1
        '
        Me.txtTimerSend1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTimerSend1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimerSend1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTimerSend1.Location = New System.Drawing.Point(44, 38)
        Me.txtTimerSend1.Multiline = True
        Me.txtTimerSend1.Name = "txtTimerSend1"
        Me.txtTimerSend1.Size = New System.Drawing.Size(40, 16)
        Me.txtTimerSend1.TabIndex = 40
        Me.txtTimerSend1.Text = "1000"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(84, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 41
        Me.Label12.Text = "ms"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(83, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(17, 12)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "ms"
        '
        'txtTimerSend2
        '
        Me.txtTimerSend2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTimerSend2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimerSend2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTimerSend2.Location = New System.Drawing.Point(44, 71)
        Me.txtTimerSend2.Multiline = True
        Me.txtTimerSend2.Name = "txtTimerSend2"
        Me.txtTimerSend2.Size = New System.Drawing.Size(40, 16)
        Me.txtTimerSend2.TabIndex = 46
        Me.txtTimerSend2.Text = "500"
        '
        'chxTimerSend2
        '
        Me.chxTimerSend2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxTimerSend2.AutoSize = True
        Me.chxTimerSend2.Location = New System.Drawing.Point(3, 72)
        Me.chxTimerSend2.Name = "chxTimerSend2"
        Me.chxTimerSend2.Size = New System.Drawing.Size(48, 16)
        Me.chxTimerSend2.TabIndex = 44
        Me.chxTimerSend2.Text = "定时"
        Me.chxTimerSend2.UseVisualStyleBackColor = True
        '
        'chxHexSend2
        '
        Me.chxHexSend2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxHexSend2.AutoSize = True
        Me.chxHexSend2.Checked = True
        Me.chxHexSend2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxHexSend2.Location = New System.Drawing.Point(100, 74)
        Me.chxHexSend2.Name = "chxHexSend2"
        Me.chxHexSend2.Size = New System.Drawing.Size(42, 16)
        Me.chxHexSend2.TabIndex = 43
        Me.chxHexSend2.Text = "HEX"
        Me.chxHexSend2.UseVisualStyleBackColor = True
        '
        'btnClear2
        '
        Me.btnClear2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear2.BackColor = System.Drawing.SystemColors.Menu
        Me.btnClear2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear2.Location = New System.Drawing.Point(142, 66)
        Me.btnClear2.Name = "btnClear2"
        Me.btnClear2.Size = New System.Drawing.Size(39, 28)
        Me.btnClear2.TabIndex = 42
        Me.btnClear2.Text = "清空"
        Me.btnClear2.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(84, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 53
        Me.Label15.Text = "ms"
        '
        'txtTimerSend3
        '
        Me.txtTimerSend3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtTimerSend3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTimerSend3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTimerSend3.Location = New System.Drawing.Point(44, 104)
        Me.txtTimerSend3.Multiline = True
        Me.txtTimerSend3.Name = "txtTimerSend3"
        Me.txtTimerSend3.Size = New System.Drawing.Size(40, 16)
        Me.txtTimerSend3.TabIndex = 52
        Me.txtTimerSend3.Text = "1000"
        '
        'chxTimerSend3
        '
        Me.chxTimerSend3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxTimerSend3.AutoSize = True
        Me.chxTimerSend3.Location = New System.Drawing.Point(3, 106)
        Me.chxTimerSend3.Name = "chxTimerSend3"
        Me.chxTimerSend3.Size = New System.Drawing.Size(48, 16)
        Me.chxTimerSend3.TabIndex = 50
        Me.chxTimerSend3.Text = "定时"
        Me.chxTimerSend3.UseVisualStyleBackColor = True
        '
        'chxHexSend3
        '
        Me.chxHexSend3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxHexSend3.AutoSize = True
        Me.chxHexSend3.Checked = True
        Me.chxHexSend3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxHexSend3.Location = New System.Drawing.Point(101, 104)
        Me.chxHexSend3.Name = "chxHexSend3"
        Me.chxHexSend3.Size = New System.Drawing.Size(42, 16)
        Me.chxHexSend3.TabIndex = 49
        Me.chxHexSend3.Text = "HEX"
        Me.chxHexSend3.UseVisualStyleBackColor = True
        '
        'btnClear3
        '
        Me.btnClear3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClear3.BackColor = System.Drawing.SystemColors.Menu
        Me.btnClear3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClear3.Location = New System.Drawing.Point(142, 97)
        Me.btnClear3.Name = "btnClear3"
        Me.btnClear3.Size = New System.Drawing.Size(39, 26)
        Me.btnClear3.TabIndex = 48
        Me.btnClear3.Text = "清空"
        Me.btnClear3.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnParitySum3
        '
        Me.btnParitySum3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnParitySum3.BackColor = System.Drawing.SystemColors.Menu
        Me.btnParitySum3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnParitySum3.Location = New System.Drawing.Point(172, -3)
        Me.btnParitySum3.Name = "btnParitySum3"
        Me.btnParitySum3.Size = New System.Drawing.Size(41, 28)
        Me.btnParitySum3.TabIndex = 70
        Me.btnParitySum3.Text = "校验"
        Me.btnParitySum3.UseVisualStyleBackColor = False
        Me.btnParitySum3.Visible = False
        '
        'btnParitySum2
        '
        Me.btnParitySum2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnParitySum2.BackColor = System.Drawing.SystemColors.Menu
        Me.btnParitySum2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnParitySum2.Location = New System.Drawing.Point(120, -2)
        Me.btnParitySum2.Name = "btnParitySum2"
        Me.btnParitySum2.Size = New System.Drawing.Size(41, 28)
        Me.btnParitySum2.TabIndex = 69
        Me.btnParitySum2.Text = "校验"
        Me.btnParitySum2.UseVisualStyleBackColor = False
        Me.btnParitySum2.Visible = False
        '
        'btnParitySum1
        '
        Me.btnParitySum1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnParitySum1.BackColor = System.Drawing.SystemColors.Menu
        Me.btnParitySum1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnParitySum1.Location = New System.Drawing.Point(23, -8)
        Me.btnParitySum1.Name = "btnParitySum1"
        Me.btnParitySum1.Size = New System.Drawing.Size(41, 28)
        Me.btnParitySum1.TabIndex = 68
        Me.btnParitySum1.Tag = "1"
        Me.btnParitySum1.Text = "校验"
        Me.btnParitySum1.UseVisualStyleBackColor = False
        Me.btnParitySum1.Visible = False
        '
        'btnSendPause
        '
        Me.btnSendPause.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSendPause.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSendPause.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSendPause.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSendPause.Location = New System.Drawing.Point(2, 336)
        Me.btnSendPause.Name = "btnSendPause"
        Me.btnSendPause.Size = New System.Drawing.Size(122, 29)
        Me.btnSendPause.TabIndex = 54
        Me.btnSendPause.Text = "暂停发送"
        Me.btnSendPause.UseVisualStyleBackColor = False
        '
        'btnParity3Crc8
        '
        Me.btnParity3Crc8.AutoSize = True
        Me.btnParity3Crc8.Location = New System.Drawing.Point(52, 15)
        Me.btnParity3Crc8.Name = "btnParity3Crc8"
        Me.btnParity3Crc8.Size = New System.Drawing.Size(47, 16)
        Me.btnParity3Crc8.TabIndex = 69
        Me.btnParity3Crc8.Text = "crc8"
        Me.btnParity3Crc8.UseVisualStyleBackColor = True
        '
        'btnParity3Crc32
        '
        Me.btnParity3Crc32.AutoSize = True
        Me.btnParity3Crc32.Location = New System.Drawing.Point(162, 16)
        Me.btnParity3Crc32.Name = "btnParity3Crc32"
        Me.btnParity3Crc32.Size = New System.Drawing.Size(53, 16)
        Me.btnParity3Crc32.TabIndex = 69
        Me.btnParity3Crc32.Text = "crc32"
        Me.btnParity3Crc32.UseVisualStyleBackColor = True
        '
        'btnParity3Crc16
        '
        Me.btnParity3Crc16.AutoSize = True
        Me.btnParity3Crc16.Location = New System.Drawing.Point(105, 16)
        Me.btnParity3Crc16.Name = "btnParity3Crc16"
        Me.btnParity3Crc16.Size = New System.Drawing.Size(53, 16)
        Me.btnParity3Crc16.TabIndex = 69
        Me.btnParity3Crc16.Text = "crc16"
        Me.btnParity3Crc16.UseVisualStyleBackColor = True
        '
        'btnParity3Sum
        '
        Me.btnParity3Sum.AutoSize = True
        Me.btnParity3Sum.Checked = True
        Me.btnParity3Sum.Location = New System.Drawing.Point(6, 15)
        Me.btnParity3Sum.Name = "btnParity3Sum"
        Me.btnParity3Sum.Size = New System.Drawing.Size(41, 16)
        Me.btnParity3Sum.TabIndex = 69
        Me.btnParity3Sum.TabStop = True
        Me.btnParity3Sum.Text = "sum"
        Me.btnParity3Sum.UseVisualStyleBackColor = True
        '
        'btnParity2Crc8
        '
        Me.btnParity2Crc8.AutoSize = True
        Me.btnParity2Crc8.Location = New System.Drawing.Point(52, 15)
        Me.btnParity2Crc8.Name = "btnParity2Crc8"
        Me.btnParity2Crc8.Size = New System.Drawing.Size(47, 16)
        Me.btnParity2Crc8.TabIndex = 69
        Me.btnParity2Crc8.Text = "crc8"
        Me.btnParity2Crc8.UseVisualStyleBackColor = True
        '
        'btnParity2Crc32
        '
        Me.btnParity2Crc32.AutoSize = True
        Me.btnParity2Crc32.Location = New System.Drawing.Point(162, 15)
        Me.btnParity2Crc32.Name = "btnParity2Crc32"
        Me.btnParity2Crc32.Size = New System.Drawing.Size(53, 16)
        Me.btnParity2Crc32.TabIndex = 69
        Me.btnParity2Crc32.Text = "crc32"
        Me.btnParity2Crc32.UseVisualStyleBackColor = True
        '
        'btnParity2Crc16
        '
        Me.btnParity2Crc16.AutoSize = True
        Me.btnParity2Crc16.Location = New System.Drawing.Point(105, 15)
        Me.btnParity2Crc16.Name = "btnParity2Crc16"
        Me.btnParity2Crc16.Size = New System.Drawing.Size(53, 16)
        Me.btnParity2Crc16.TabIndex = 69
        Me.btnParity2Crc16.Text = "crc16"
        Me.btnParity2Crc16.UseVisualStyleBackColor = True
        '
        'btnParity2Sum
        '
        Me.btnParity2Sum.AutoSize = True
        Me.btnParity2Sum.Checked = True
        Me.btnParity2Sum.Location = New System.Drawing.Point(6, 15)
        Me.btnParity2Sum.Name = "btnParity2Sum"
        Me.btnParity2Sum.Size = New System.Drawing.Size(41, 16)
        Me.btnParity2Sum.TabIndex = 69
        Me.btnParity2Sum.TabStop = True
        Me.btnParity2Sum.Text = "sum"
        Me.btnParity2Sum.UseVisualStyleBackColor = True
        '
        'btnParity1Crc8
        '
        Me.btnParity1Crc8.AutoSize = True
        Me.btnParity1Crc8.Location = New System.Drawing.Point(52, 14)
        Me.btnParity1Crc8.Name = "btnParity1Crc8"
        Me.btnParity1Crc8.Size = New System.Drawing.Size(47, 16)
        Me.btnParity1Crc8.TabIndex = 69
        Me.btnParity1Crc8.Text = "crc8"
        Me.btnParity1Crc8.UseVisualStyleBackColor = True
        '
        'btnParity1Crc32
        '
        Me.btnParity1Crc32.AutoSize = True
        Me.btnParity1Crc32.Location = New System.Drawing.Point(161, 14)
        Me.btnParity1Crc32.Name = "btnParity1Crc32"
        Me.btnParity1Crc32.Size = New System.Drawing.Size(53, 16)
        Me.btnParity1Crc32.TabIndex = 69
        Me.btnParity1Crc32.Text = "crc32"
        Me.btnParity1Crc32.UseVisualStyleBackColor = True
        '
        'btnParity1Crc16
        '
        Me.btnParity1Crc16.AutoSize = True
        Me.btnParity1Crc16.Location = New System.Drawing.Point(104, 14)
        Me.btnParity1Crc16.Name = "btnParity1Crc16"
        Me.btnParity1Crc16.Size = New System.Drawing.Size(53, 16)
        Me.btnParity1Crc16.TabIndex = 69
        Me.btnParity1Crc16.Text = "crc16"
        Me.btnParity1Crc16.UseVisualStyleBackColor = True
        '
        'btnParity1Sum
        '
        Me.btnParity1Sum.AutoSize = True
        Me.btnParity1Sum.Checked = True
        Me.btnParity1Sum.Location = New System.Drawing.Point(5, 14)
        Me.btnParity1Sum.Name = "btnParity1Sum"
        Me.btnParity1Sum.Size = New System.Drawing.Size(41, 16)
        Me.btnParity1Sum.TabIndex = 69
        Me.btnParity1Sum.TabStop = True
        Me.btnParity1Sum.Text = "sum"
        Me.btnParity1Sum.UseVisualStyleBackColor = True
        '
        'rabtnParitySumHL
        '
        Me.rabtnParitySumHL.AutoSize = True
        Me.rabtnParitySumHL.Location = New System.Drawing.Point(130, 10)
        Me.rabtnParitySumHL.Name = "rabtnParitySumHL"
        Me.rabtnParitySumHL.Size = New System.Drawing.Size(47, 16)
        Me.rabtnParitySumHL.TabIndex = 73
        Me.rabtnParitySumHL.Text = "高低"
        Me.rabtnParitySumHL.UseVisualStyleBackColor = True
        '
        'rabtnParitySumHLByte
        '
        Me.rabtnParitySumHLByte.AutoSize = True
        Me.rabtnParitySumHLByte.Location = New System.Drawing.Point(177, 10)
        Me.rabtnParitySumHLByte.Name = "rabtnParitySumHLByte"
        Me.rabtnParitySumHLByte.Size = New System.Drawing.Size(47, 16)
        Me.rabtnParitySumHLByte.TabIndex = 73
        Me.rabtnParitySumHLByte.Text = "低高"
        Me.rabtnParitySumHLByte.UseVisualStyleBackColor = True
        '
        'rabtnParityLowByte
        '
        Me.rabtnParityLowByte.AutoSize = True
        Me.rabtnParityLowByte.Checked = True
        Me.rabtnParityLowByte.Location = New System.Drawing.Point(59, 10)
        Me.rabtnParityLowByte.Name = "rabtnParityLowByte"
        Me.rabtnParityLowByte.Size = New System.Drawing.Size(71, 16)
        Me.rabtnParityLowByte.TabIndex = 71
        Me.rabtnParityLowByte.TabStop = True
        Me.rabtnParityLowByte.Text = "仅低字节"
        Me.rabtnParityLowByte.UseVisualStyleBackColor = True
        '
        'chxSendDisplay
        '
        Me.chxSendDisplay.AutoSize = True
        Me.chxSendDisplay.Checked = True
        Me.chxSendDisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxSendDisplay.Location = New System.Drawing.Point(6, 35)
        Me.chxSendDisplay.Name = "chxSendDisplay"
        Me.chxSendDisplay.Size = New System.Drawing.Size(72, 16)
        Me.chxSendDisplay.TabIndex = 74
        Me.chxSendDisplay.Text = "显示发送"
        Me.chxSendDisplay.UseVisualStyleBackColor = True
        '
        'txtDisplay
        '
        Me.txtDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDisplay.ContextMenuStrip = Me.ContextMenuStrip2
        Me.txtDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDisplay.ForeColor = System.Drawing.Color.Blue
        Me.txtDisplay.HideSelection = False
        Me.txtDisplay.Location = New System.Drawing.Point(3, 3)
        Me.txtDisplay.Name = "txtDisplay"
        Me.txtDisplay.Size = New System.Drawing.Size(574, 336)
        Me.txtDisplay.TabIndex = 76
        Me.txtDisplay.Text = ""
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.字体设置ToolStripMenuItem, Me.清空ToolStripMenuItem, Me.全选ToolStripMenuItem1, Me.复制ToolStripMenuItem1, Me.粘贴ToolStripMenuItem1, Me.剪切ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(125, 136)
        '
        '字体设置ToolStripMenuItem
        '
        Me.字体设置ToolStripMenuItem.Name = "字体设置ToolStripMenuItem"
        Me.字体设置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.字体设置ToolStripMenuItem.Text = "字体设置"
        '
        '清空ToolStripMenuItem
        '
        Me.清空ToolStripMenuItem.Name = "清空ToolStripMenuItem"
        Me.清空ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.清空ToolStripMenuItem.Text = "清空"
        '
        '全选ToolStripMenuItem1
        '
        Me.全选ToolStripMenuItem1.Name = "全选ToolStripMenuItem1"
        Me.全选ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.全选ToolStripMenuItem1.Text = "全选"
        '
        '复制ToolStripMenuItem1
        '
        Me.复制ToolStripMenuItem1.Name = "复制ToolStripMenuItem1"
        Me.复制ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.复制ToolStripMenuItem1.Text = "复制"
        '
        '粘贴ToolStripMenuItem1
        '
        Me.粘贴ToolStripMenuItem1.Name = "粘贴ToolStripMenuItem1"
        Me.粘贴ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.粘贴ToolStripMenuItem1.Text = "粘贴"
        '
        '剪切ToolStripMenuItem1
        '
        Me.剪切ToolStripMenuItem1.Name = "剪切ToolStripMenuItem1"
        Me.剪切ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.剪切ToolStripMenuItem1.Text = "剪切"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel1.Location = New System.Drawing.Point(127, 4)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(167, 12)
        Me.LinkLabel1.TabIndex = 77
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.serialtool.example下载最新版本"
        '
        'chxCloseTime
        '
        Me.chxCloseTime.AutoSize = True
        Me.chxCloseTime.Checked = True
        Me.chxCloseTime.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxCloseTime.Location = New System.Drawing.Point(6, 57)
        Me.chxCloseTime.Name = "chxCloseTime"
        Me.chxCloseTime.Size = New System.Drawing.Size(48, 16)
        Me.chxCloseTime.TabIndex = 74
        Me.chxCloseTime.Text = "时间"
        Me.chxCloseTime.UseVisualStyleBackColor = True
        '
        'chxCloseDate
        '
        Me.chxCloseDate.AutoSize = True
        Me.chxCloseDate.Checked = True
        Me.chxCloseDate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxCloseDate.ForeColor = System.Drawing.Color.Black
        Me.chxCloseDate.Location = New System.Drawing.Point(56, 57)
        Me.chxCloseDate.Name = "chxCloseDate"
        Me.chxCloseDate.Size = New System.Drawing.Size(48, 16)
        Me.chxCloseDate.TabIndex = 74
        Me.chxCloseDate.Text = "日期"
        Me.chxCloseDate.UseVisualStyleBackColor = True
        '
        'chxOnlyDataDisplay
        '
        Me.chxOnlyDataDisplay.AutoSize = True
        Me.chxOnlyDataDisplay.Checked = True
        Me.chxOnlyDataDisplay.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxOnlyDataDisplay.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chxOnlyDataDisplay.ForeColor = System.Drawing.Color.White
        Me.chxOnlyDataDisplay.Location = New System.Drawing.Point(6, 78)
        Me.chxOnlyDataDisplay.Name = "chxOnlyDataDisplay"
        Me.chxOnlyDataDisplay.Size = New System.Drawing.Size(63, 16)
        Me.chxOnlyDataDisplay.TabIndex = 74
        Me.chxOnlyDataDisplay.Text = "仅数据"
        Me.chxOnlyDataDisplay.UseVisualStyleBackColor = True
        '
        'chxAutoAdd1
        '
        Me.chxAutoAdd1.AutoSize = True
        Me.chxAutoAdd1.Location = New System.Drawing.Point(5, 32)
        Me.chxAutoAdd1.Name = "chxAutoAdd1"
        Me.chxAutoAdd1.Size = New System.Drawing.Size(60, 16)
        Me.chxAutoAdd1.TabIndex = 79
        Me.chxAutoAdd1.Text = "步长值"
        Me.chxAutoAdd1.UseVisualStyleBackColor = True
        '
        'txtAutoAddByteNum1
        '
        Me.txtAutoAddByteNum1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoAddByteNum1.BackColor = System.Drawing.Color.Black
        Me.txtAutoAddByteNum1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoAddByteNum1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAutoAddByteNum1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAutoAddByteNum1.Location = New System.Drawing.Point(62, 14)
        Me.txtAutoAddByteNum1.Multiline = True
        Me.txtAutoAddByteNum1.Name = "txtAutoAddByteNum1"
        Me.txtAutoAddByteNum1.Size = New System.Drawing.Size(23, 16)
        Me.txtAutoAddByteNum1.TabIndex = 40
        Me.txtAutoAddByteNum1.Text = "1"
        '
        'txtAutoAddValue1
        '
        Me.txtAutoAddValue1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoAddValue1.BackColor = System.Drawing.Color.Black
        Me.txtAutoAddValue1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoAddValue1.Enabled = False
        Me.txtAutoAddValue1.ForeColor = System.Drawing.Color.Red
        Me.txtAutoAddValue1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAutoAddValue1.Location = New System.Drawing.Point(62, 30)
        Me.txtAutoAddValue1.Multiline = True
        Me.txtAutoAddValue1.Name = "txtAutoAddValue1"
        Me.txtAutoAddValue1.Size = New System.Drawing.Size(23, 16)
        Me.txtAutoAddValue1.TabIndex = 40
        Me.txtAutoAddValue1.Text = "1"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.rdbAddCycle2)
        Me.GroupBox4.Controls.Add(Me.rdbAddCycle1)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.txtAutoAddByteNum3)
        Me.GroupBox4.Controls.Add(Me.rdbAddCycle3)
        Me.GroupBox4.Controls.Add(Me.rdbAddCycle4)
        Me.GroupBox4.Controls.Add(Me.chxAutoParity)
        Me.GroupBox4.Controls.Add(Me.txtAutoAddByteNum2)
        Me.GroupBox4.Controls.Add(Me.txtAutoAddByteNum1)
        Me.GroupBox4.Controls.Add(Me.txtAutoAddValue3)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.txtAutoAddValue2)
        Me.GroupBox4.Controls.Add(Me.txtAutoAddValue1)
        Me.GroupBox4.Controls.Add(Me.chxAutoAdd3)
        Me.GroupBox4.Controls.Add(Me.chxAutoAdd2)
        Me.GroupBox4.Controls.Add(Me.chxAutoAdd1)
        Me.GroupBox4.Controls.Add(Me.Label21)
        Me.GroupBox4.Location = New System.Drawing.Point(632, 391)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(200, 126)
        Me.GroupBox4.TabIndex = 81
        Me.GroupBox4.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(2, 88)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 12)
        Me.Label23.TabIndex = 80
        Me.Label23.Text = "起始字节n"
        '
        'rdbAddCycle2
        '
        Me.rdbAddCycle2.AutoSize = True
        Me.rdbAddCycle2.ForeColor = System.Drawing.Color.DarkRed
        Me.rdbAddCycle2.Location = New System.Drawing.Point(145, 83)
        Me.rdbAddCycle2.Name = "rdbAddCycle2"
        Me.rdbAddCycle2.Size = New System.Drawing.Size(53, 16)
        Me.rdbAddCycle2.TabIndex = 82
        Me.rdbAddCycle2.Text = "2byte"
        Me.rdbAddCycle2.UseVisualStyleBackColor = True
        '
        'rdbAddCycle1
        '
        Me.rdbAddCycle1.AutoSize = True
        Me.rdbAddCycle1.Checked = True
        Me.rdbAddCycle1.ForeColor = System.Drawing.Color.DarkRed
        Me.rdbAddCycle1.Location = New System.Drawing.Point(88, 82)
        Me.rdbAddCycle1.Name = "rdbAddCycle1"
        Me.rdbAddCycle1.Size = New System.Drawing.Size(53, 16)
        Me.rdbAddCycle1.TabIndex = 82
        Me.rdbAddCycle1.TabStop = True
        Me.rdbAddCycle1.Text = "1byte"
        Me.rdbAddCycle1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(2, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "起始字节n"
        '
        'txtAutoAddByteNum3
        '
        Me.txtAutoAddByteNum3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoAddByteNum3.BackColor = System.Drawing.Color.Black
        Me.txtAutoAddByteNum3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoAddByteNum3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAutoAddByteNum3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAutoAddByteNum3.Location = New System.Drawing.Point(62, 84)
        Me.txtAutoAddByteNum3.Multiline = True
        Me.txtAutoAddByteNum3.Name = "txtAutoAddByteNum3"
        Me.txtAutoAddByteNum3.Size = New System.Drawing.Size(23, 16)
        Me.txtAutoAddByteNum3.TabIndex = 40
        Me.txtAutoAddByteNum3.Text = "1"
        '
        'rdbAddCycle3
        '
        Me.rdbAddCycle3.AutoSize = True
        Me.rdbAddCycle3.ForeColor = System.Drawing.Color.DarkRed
        Me.rdbAddCycle3.Location = New System.Drawing.Point(88, 100)
        Me.rdbAddCycle3.Name = "rdbAddCycle3"
        Me.rdbAddCycle3.Size = New System.Drawing.Size(53, 16)
        Me.rdbAddCycle3.TabIndex = 82
        Me.rdbAddCycle3.Text = "3byte"
        Me.rdbAddCycle3.UseVisualStyleBackColor = True
        '
        'rdbAddCycle4
        '
        Me.rdbAddCycle4.AutoSize = True
        Me.rdbAddCycle4.ForeColor = System.Drawing.Color.DarkRed
        Me.rdbAddCycle4.Location = New System.Drawing.Point(145, 101)
        Me.rdbAddCycle4.Name = "rdbAddCycle4"
        Me.rdbAddCycle4.Size = New System.Drawing.Size(53, 16)
        Me.rdbAddCycle4.TabIndex = 82
        Me.rdbAddCycle4.Text = "4byte"
        Me.rdbAddCycle4.UseVisualStyleBackColor = True
        '
        'chxAutoParity
        '
        Me.chxAutoParity.AutoSize = True
        Me.chxAutoParity.Location = New System.Drawing.Point(91, 12)
        Me.chxAutoParity.Name = "chxAutoParity"
        Me.chxAutoParity.Size = New System.Drawing.Size(96, 16)
        Me.chxAutoParity.TabIndex = 90
        Me.chxAutoParity.Text = "自增自动校验"
        Me.chxAutoParity.UseVisualStyleBackColor = True
        '
        'txtAutoAddByteNum2
        '
        Me.txtAutoAddByteNum2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoAddByteNum2.BackColor = System.Drawing.Color.Black
        Me.txtAutoAddByteNum2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoAddByteNum2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAutoAddByteNum2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAutoAddByteNum2.Location = New System.Drawing.Point(62, 49)
        Me.txtAutoAddByteNum2.Multiline = True
        Me.txtAutoAddByteNum2.Name = "txtAutoAddByteNum2"
        Me.txtAutoAddByteNum2.Size = New System.Drawing.Size(23, 16)
        Me.txtAutoAddByteNum2.TabIndex = 40
        Me.txtAutoAddByteNum2.Text = "1"
        '
        'txtAutoAddValue3
        '
        Me.txtAutoAddValue3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoAddValue3.BackColor = System.Drawing.Color.Black
        Me.txtAutoAddValue3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoAddValue3.Enabled = False
        Me.txtAutoAddValue3.ForeColor = System.Drawing.Color.Red
        Me.txtAutoAddValue3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAutoAddValue3.Location = New System.Drawing.Point(62, 101)
        Me.txtAutoAddValue3.Multiline = True
        Me.txtAutoAddValue3.Name = "txtAutoAddValue3"
        Me.txtAutoAddValue3.Size = New System.Drawing.Size(23, 16)
        Me.txtAutoAddValue3.TabIndex = 40
        Me.txtAutoAddValue3.Text = "1"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rabAutoAddHL)
        Me.GroupBox5.Controls.Add(Me.rabAutoAddLH)
        Me.GroupBox5.Location = New System.Drawing.Point(88, 28)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(107, 53)
        Me.GroupBox5.TabIndex = 93
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "自增周期"
        '
        'rabAutoAddHL
        '
        Me.rabAutoAddHL.AutoSize = True
        Me.rabAutoAddHL.Location = New System.Drawing.Point(4, 36)
        Me.rabAutoAddHL.Name = "rabAutoAddHL"
        Me.rabAutoAddHL.Size = New System.Drawing.Size(71, 16)
        Me.rabAutoAddHL.TabIndex = 0
        Me.rabAutoAddHL.Text = "高前低后"
        Me.rabAutoAddHL.UseVisualStyleBackColor = True
        '
        'rabAutoAddLH
        '
        Me.rabAutoAddLH.AutoSize = True
        Me.rabAutoAddLH.Checked = True
        Me.rabAutoAddLH.Location = New System.Drawing.Point(4, 18)
        Me.rabAutoAddLH.Name = "rabAutoAddLH"
        Me.rabAutoAddLH.Size = New System.Drawing.Size(71, 16)
        Me.rabAutoAddLH.TabIndex = 0
        Me.rabAutoAddLH.TabStop = True
        Me.rabAutoAddLH.Text = "低前高后"
        Me.rabAutoAddLH.UseVisualStyleBackColor = True
        '
        'txtAutoAddValue2
        '
        Me.txtAutoAddValue2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoAddValue2.BackColor = System.Drawing.Color.Black
        Me.txtAutoAddValue2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutoAddValue2.Enabled = False
        Me.txtAutoAddValue2.ForeColor = System.Drawing.Color.Red
        Me.txtAutoAddValue2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtAutoAddValue2.Location = New System.Drawing.Point(62, 66)
        Me.txtAutoAddValue2.Multiline = True
        Me.txtAutoAddValue2.Name = "txtAutoAddValue2"
        Me.txtAutoAddValue2.Size = New System.Drawing.Size(23, 16)
        Me.txtAutoAddValue2.TabIndex = 40
        Me.txtAutoAddValue2.Text = "1"
        '
        'chxAutoAdd3
        '
        Me.chxAutoAdd3.AutoSize = True
        Me.chxAutoAdd3.Location = New System.Drawing.Point(5, 102)
        Me.chxAutoAdd3.Name = "chxAutoAdd3"
        Me.chxAutoAdd3.Size = New System.Drawing.Size(60, 16)
        Me.chxAutoAdd3.TabIndex = 79
        Me.chxAutoAdd3.Text = "步长值"
        Me.chxAutoAdd3.UseVisualStyleBackColor = True
        '
        'chxAutoAdd2
        '
        Me.chxAutoAdd2.AutoSize = True
        Me.chxAutoAdd2.Location = New System.Drawing.Point(5, 68)
        Me.chxAutoAdd2.Name = "chxAutoAdd2"
        Me.chxAutoAdd2.Size = New System.Drawing.Size(60, 16)
        Me.chxAutoAdd2.TabIndex = 79
        Me.chxAutoAdd2.Text = "步长值"
        Me.chxAutoAdd2.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(2, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(59, 12)
        Me.Label21.TabIndex = 80
        Me.Label21.Text = "起始字节n"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.LinkLabel2.LinkColor = System.Drawing.Color.Black
        Me.LinkLabel2.Location = New System.Drawing.Point(382, 5)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(53, 12)
        Me.LinkLabel2.TabIndex = 84
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "使用教程"
        '
        'timerUpdate
        '
        Me.timerUpdate.Interval = 3000
        '
        'linkLabelOther1
        '
        Me.linkLabelOther1.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther1.AutoSize = True
        Me.linkLabelOther1.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther1.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther1.Location = New System.Drawing.Point(31, 526)
        Me.linkLabelOther1.Name = "linkLabelOther1"
        Me.linkLabelOther1.Size = New System.Drawing.Size(173, 12)
        Me.linkLabelOther1.TabIndex = 87
        Me.linkLabelOther1.TabStop = True
        Me.linkLabelOther1.Text = "串口工具定制开发合作联系小林"
        '
        'linkLabelOther2
        '
        Me.linkLabelOther2.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther2.AutoSize = True
        Me.linkLabelOther2.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther2.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther2.Location = New System.Drawing.Point(200, 521)
        Me.linkLabelOther2.Name = "linkLabelOther2"
        Me.linkLabelOther2.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther2.TabIndex = 87
        '
        'linkLabelOther3
        '
        Me.linkLabelOther3.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther3.AutoSize = True
        Me.linkLabelOther3.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther3.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther3.Location = New System.Drawing.Point(252, 526)
        Me.linkLabelOther3.Name = "linkLabelOther3"
        Me.linkLabelOther3.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther3.TabIndex = 87
        '
        'linkLabelOther4
        '
        Me.linkLabelOther4.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther4.AutoSize = True
        Me.linkLabelOther4.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther4.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther4.Location = New System.Drawing.Point(312, 526)
        Me.linkLabelOther4.Name = "linkLabelOther4"
        Me.linkLabelOther4.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther4.TabIndex = 87
        '
        'linkLabelOther5
        '
        Me.linkLabelOther5.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther5.AutoSize = True
        Me.linkLabelOther5.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther5.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther5.Location = New System.Drawing.Point(382, 526)
        Me.linkLabelOther5.Name = "linkLabelOther5"
        Me.linkLabelOther5.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther5.TabIndex = 87
        '
        'btnTopMost
        '
        Me.btnTopMost.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTopMost.BackColor = System.Drawing.Color.Yellow
        Me.btnTopMost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTopMost.ForeColor = System.Drawing.Color.Black
        Me.btnTopMost.Location = New System.Drawing.Point(2, 521)
        Me.btnTopMost.Name = "btnTopMost"
        Me.btnTopMost.Size = New System.Drawing.Size(24, 21)
        Me.btnTopMost.TabIndex = 88
        Me.btnTopMost.Text = "顶"
        Me.btnTopMost.UseVisualStyleBackColor = False
        '
        'chxAutoCr
        '
        Me.chxAutoCr.AutoSize = True
        Me.chxAutoCr.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chxAutoCr.ForeColor = System.Drawing.Color.White
        Me.chxAutoCr.Location = New System.Drawing.Point(6, 14)
        Me.chxAutoCr.Name = "chxAutoCr"
        Me.chxAutoCr.Size = New System.Drawing.Size(72, 16)
        Me.chxAutoCr.TabIndex = 91
        Me.chxAutoCr.Text = "自动换行"
        Me.chxAutoCr.UseVisualStyleBackColor = True
        '
        'lblShuoming
        '
        Me.lblShuoming.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblShuoming.AutoSize = True
        Me.lblShuoming.ForeColor = System.Drawing.Color.Red
        Me.lblShuoming.Location = New System.Drawing.Point(554, 358)
        Me.lblShuoming.Name = "lblShuoming"
        Me.lblShuoming.Size = New System.Drawing.Size(0, 12)
        Me.lblShuoming.TabIndex = 98
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(1, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(132, 180)
        Me.TabControl1.TabIndex = 100
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.cbxBoudRate)
        Me.TabPage1.Controls.Add(Me.cbxComName)
        Me.TabPage1.Controls.Add(Me.lblComStatus)
        Me.TabPage1.Controls.Add(Me.btnOpenSerialPort)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.cbxDataBits)
        Me.TabPage1.Controls.Add(Me.cbxStopBits)
        Me.TabPage1.Controls.Add(Me.cbxParityBits)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(124, 154)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "COM串口"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage2.Controls.Add(Me.lblServerStatus)
        Me.TabPage2.Controls.Add(Me.btnTcpUdpStart)
        Me.TabPage2.Controls.Add(Me.cbxPort)
        Me.TabPage2.Controls.Add(Me.cbxServerIp)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.cbxUdpOrTcp)
        Me.TabPage2.ForeColor = System.Drawing.Color.Black
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(124, 154)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "服务器"
        '
        'lblServerStatus
        '
        Me.lblServerStatus.AutoSize = True
        Me.lblServerStatus.Font = New System.Drawing.Font("微软雅黑", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblServerStatus.Location = New System.Drawing.Point(95, 81)
        Me.lblServerStatus.Name = "lblServerStatus"
        Me.lblServerStatus.Size = New System.Drawing.Size(39, 41)
        Me.lblServerStatus.TabIndex = 12
        Me.lblServerStatus.Text = "●"
        '
        'btnTcpUdpStart
        '
        Me.btnTcpUdpStart.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTcpUdpStart.Location = New System.Drawing.Point(4, 122)
        Me.btnTcpUdpStart.Name = "btnTcpUdpStart"
        Me.btnTcpUdpStart.Size = New System.Drawing.Size(114, 30)
        Me.btnTcpUdpStart.TabIndex = 5
        Me.btnTcpUdpStart.Text = "创建服务器"
        Me.btnTcpUdpStart.UseVisualStyleBackColor = False
        '
        'cbxPort
        '
        Me.cbxPort.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbxPort.FormattingEnabled = True
        Me.cbxPort.Location = New System.Drawing.Point(5, 96)
        Me.cbxPort.MaxLength = 5
        Me.cbxPort.Name = "cbxPort"
        Me.cbxPort.Size = New System.Drawing.Size(90, 20)
        Me.cbxPort.TabIndex = 4
        Me.cbxPort.Text = "6666"
        '
        'cbxServerIp
        '
        Me.cbxServerIp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbxServerIp.FormattingEnabled = True
        Me.cbxServerIp.Location = New System.Drawing.Point(4, 55)
        Me.cbxServerIp.MaxLength = 15
        Me.cbxServerIp.Name = "cbxServerIp"
        Me.cbxServerIp.Size = New System.Drawing.Size(119, 20)
        Me.cbxServerIp.TabIndex = 3
        Me.cbxServerIp.Text = "127.0.0.1"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(2, 82)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(65, 12)
        Me.Label26.TabIndex = 2
        Me.Label26.Text = "本地端口号"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(2, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "服务器 IP"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(2, 4)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(65, 12)
        Me.Label24.TabIndex = 2
        Me.Label24.Text = "服务器类型"
        '
        'cbxUdpOrTcp
        '
        Me.cbxUdpOrTcp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxUdpOrTcp.FormattingEnabled = True
        Me.cbxUdpOrTcp.Items.AddRange(New Object() {"UDP", "TCP Server"})
        Me.cbxUdpOrTcp.Location = New System.Drawing.Point(4, 18)
        Me.cbxUdpOrTcp.Name = "cbxUdpOrTcp"
        Me.cbxUdpOrTcp.Size = New System.Drawing.Size(119, 20)
        Me.cbxUdpOrTcp.TabIndex = 1
        '
        'lblServerIP
        '
        Me.lblServerIP.AutoSize = True
        Me.lblServerIP.Location = New System.Drawing.Point(4, 236)
        Me.lblServerIP.Name = "lblServerIP"
        Me.lblServerIP.Size = New System.Drawing.Size(11, 12)
        Me.lblServerIP.TabIndex = 101
        Me.lblServerIP.Text = "1"
        Me.lblServerIP.Visible = False
        '
        'lblPort
        '
        Me.lblPort.AutoSize = True
        Me.lblPort.Location = New System.Drawing.Point(13, 236)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(11, 12)
        Me.lblPort.TabIndex = 101
        Me.lblPort.Text = "1"
        Me.lblPort.Visible = False
        '
        'lblUdpipport
        '
        Me.lblUdpipport.AutoSize = True
        Me.lblUdpipport.Location = New System.Drawing.Point(22, 236)
        Me.lblUdpipport.Name = "lblUdpipport"
        Me.lblUdpipport.Size = New System.Drawing.Size(0, 12)
        Me.lblUdpipport.TabIndex = 101
        Me.lblUdpipport.Visible = False
        '
        'cbxClientList
        '
        Me.cbxClientList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbxClientList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxClientList.FormattingEnabled = True
        Me.cbxClientList.Items.AddRange(New Object() {"192.168.1.1:43887", "232.2323.55.666:1213"})
        Me.cbxClientList.Location = New System.Drawing.Point(236, 396)
        Me.cbxClientList.Name = "cbxClientList"
        Me.cbxClientList.Size = New System.Drawing.Size(126, 20)
        Me.cbxClientList.TabIndex = 102
        Me.cbxClientList.Visible = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(737, 343)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 12)
        Me.Label7.TabIndex = 103
        Me.Label7.Visible = False
        '
        'lblSelectTCPUDP
        '
        Me.lblSelectTCPUDP.AutoSize = True
        Me.lblSelectTCPUDP.Location = New System.Drawing.Point(20, 236)
        Me.lblSelectTCPUDP.Name = "lblSelectTCPUDP"
        Me.lblSelectTCPUDP.Size = New System.Drawing.Size(11, 12)
        Me.lblSelectTCPUDP.TabIndex = 101
        Me.lblSelectTCPUDP.Text = "1"
        Me.lblSelectTCPUDP.Visible = False
        '
        'chxUdpSend
        '
        Me.chxUdpSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxUdpSend.AutoSize = True
        Me.chxUdpSend.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chxUdpSend.Location = New System.Drawing.Point(366, 398)
        Me.chxUdpSend.Name = "chxUdpSend"
        Me.chxUdpSend.Size = New System.Drawing.Size(66, 16)
        Me.chxUdpSend.TabIndex = 104
        Me.chxUdpSend.Text = "UDP回复"
        Me.chxUdpSend.UseVisualStyleBackColor = True
        Me.chxUdpSend.Visible = False
        '
        'txtUdpMuBiaoIp
        '
        Me.txtUdpMuBiaoIp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUdpMuBiaoIp.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtUdpMuBiaoIp.Location = New System.Drawing.Point(433, 396)
        Me.txtUdpMuBiaoIp.MaxLength = 15
        Me.txtUdpMuBiaoIp.Multiline = True
        Me.txtUdpMuBiaoIp.Name = "txtUdpMuBiaoIp"
        Me.txtUdpMuBiaoIp.Size = New System.Drawing.Size(112, 20)
        Me.txtUdpMuBiaoIp.TabIndex = 105
        Me.txtUdpMuBiaoIp.Text = "192.168.127.125"
        Me.txtUdpMuBiaoIp.Visible = False
        '
        'txtUdpMuBiaoPort
        '
        Me.txtUdpMuBiaoPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUdpMuBiaoPort.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtUdpMuBiaoPort.Location = New System.Drawing.Point(550, 396)
        Me.txtUdpMuBiaoPort.MaxLength = 5
        Me.txtUdpMuBiaoPort.Multiline = True
        Me.txtUdpMuBiaoPort.Name = "txtUdpMuBiaoPort"
        Me.txtUdpMuBiaoPort.Size = New System.Drawing.Size(56, 20)
        Me.txtUdpMuBiaoPort.TabIndex = 105
        Me.txtUdpMuBiaoPort.Text = "9999"
        Me.txtUdpMuBiaoPort.Visible = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(2, 230)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(35, 12)
        Me.Label27.TabIndex = 103
        Me.Label27.Text = "端口:"
        Me.Label27.Visible = False
        '
        'Label28
        '
        Me.Label28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(760, 342)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(0, 12)
        Me.Label28.TabIndex = 103
        Me.Label28.Visible = False
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Controls.Add(Me.TabPage6)
        Me.TabControl3.Location = New System.Drawing.Point(2, 368)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(232, 150)
        Me.TabControl3.TabIndex = 107
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.rabtnParitySumHLByte)
        Me.TabPage5.Controls.Add(Me.chxHexSend1)
        Me.TabPage5.Controls.Add(Me.rabtnParitySumHL)
        Me.TabPage5.Controls.Add(Me.btnClear2)
        Me.TabPage5.Controls.Add(Me.rabtnParityLowByte)
        Me.TabPage5.Controls.Add(Me.btnSendData1)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.btnSendData2)
        Me.TabPage5.Controls.Add(Me.txtTimerSend1)
        Me.TabPage5.Controls.Add(Me.btnSendData3)
        Me.TabPage5.Controls.Add(Me.txtTimerSend2)
        Me.TabPage5.Controls.Add(Me.Label15)
        Me.TabPage5.Controls.Add(Me.btnClear3)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.chxTimerSend1)
        Me.TabPage5.Controls.Add(Me.txtTimerSend3)
        Me.TabPage5.Controls.Add(Me.btnClear1)
        Me.TabPage5.Controls.Add(Me.chxHexSend3)
        Me.TabPage5.Controls.Add(Me.chxTimerSend2)
        Me.TabPage5.Controls.Add(Me.chxHexSend2)
        Me.TabPage5.Controls.Add(Me.chxTimerSend3)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(224, 124)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "发送区"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(4, 12)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 74
        Me.Label8.Text = "校验结果"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Controls.Add(Me.GroupBox8)
        Me.TabPage6.Controls.Add(Me.GroupBox3)
        Me.TabPage6.Controls.Add(Me.GroupBox2)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(224, 124)
        Me.TabPage6.TabIndex = 1
        Me.TabPage6.Text = "校验方式设置"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(29, 16)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(173, 12)
        Me.Label11.TabIndex = 82
        Me.Label11.Text = "提示：发送区右键选择校验方式"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnParity3Crc32)
        Me.GroupBox8.Controls.Add(Me.btnParity3Sum)
        Me.GroupBox8.Controls.Add(Me.btnParity3Crc16)
        Me.GroupBox8.Controls.Add(Me.btnParitySum3)
        Me.GroupBox8.Controls.Add(Me.btnParity3Crc8)
        Me.GroupBox8.Location = New System.Drawing.Point(4, 87)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox8.Size = New System.Drawing.Size(218, 41)
        Me.GroupBox8.TabIndex = 81
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnParity2Crc32)
        Me.GroupBox3.Controls.Add(Me.btnParity2Sum)
        Me.GroupBox3.Controls.Add(Me.btnParity2Crc16)
        Me.GroupBox3.Controls.Add(Me.btnParity2Crc8)
        Me.GroupBox3.Controls.Add(Me.btnParitySum2)
        Me.GroupBox3.Location = New System.Drawing.Point(4, 55)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox3.Size = New System.Drawing.Size(218, 38)
        Me.GroupBox3.TabIndex = 81
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnParity1Crc32)
        Me.GroupBox2.Controls.Add(Me.btnParity1Sum)
        Me.GroupBox2.Controls.Add(Me.btnParity1Crc16)
        Me.GroupBox2.Controls.Add(Me.btnParity1Crc8)
        Me.GroupBox2.Controls.Add(Me.btnParitySum1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 22)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(218, 38)
        Me.GroupBox2.TabIndex = 80
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.chxReciveSendAdd)
        Me.GroupBox7.Controls.Add(Me.chxAutoCr)
        Me.GroupBox7.Controls.Add(Me.chxSendDisplay)
        Me.GroupBox7.Controls.Add(Me.chxCloseTime)
        Me.GroupBox7.Controls.Add(Me.chxOnlyDataDisplay)
        Me.GroupBox7.Controls.Add(Me.chxCloseDate)
        Me.GroupBox7.Location = New System.Drawing.Point(13, 214)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(109, 119)
        Me.GroupBox7.TabIndex = 108
        Me.GroupBox7.TabStop = False
        '
        'chxReciveSendAdd
        '
        Me.chxReciveSendAdd.AutoSize = True
        Me.chxReciveSendAdd.Location = New System.Drawing.Point(6, 98)
        Me.chxReciveSendAdd.Margin = New System.Windows.Forms.Padding(2)
        Me.chxReciveSendAdd.Name = "chxReciveSendAdd"
        Me.chxReciveSendAdd.Size = New System.Drawing.Size(78, 16)
        Me.chxReciveSendAdd.TabIndex = 92
        Me.chxReciveSendAdd.Text = "标记TX RX"
        Me.chxReciveSendAdd.UseVisualStyleBackColor = True
        '
        'linkLabelOther6
        '
        Me.linkLabelOther6.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther6.AutoSize = True
        Me.linkLabelOther6.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther6.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther6.Location = New System.Drawing.Point(451, 526)
        Me.linkLabelOther6.Name = "linkLabelOther6"
        Me.linkLabelOther6.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther6.TabIndex = 87
        '
        'linkLabelOther7
        '
        Me.linkLabelOther7.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther7.AutoSize = True
        Me.linkLabelOther7.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther7.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther7.Location = New System.Drawing.Point(517, 526)
        Me.linkLabelOther7.Name = "linkLabelOther7"
        Me.linkLabelOther7.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther7.TabIndex = 87
        '
        'linkLabelOther9
        '
        Me.linkLabelOther9.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther9.AutoSize = True
        Me.linkLabelOther9.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther9.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther9.Location = New System.Drawing.Point(656, 526)
        Me.linkLabelOther9.Name = "linkLabelOther9"
        Me.linkLabelOther9.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther9.TabIndex = 87
        '
        'linkLabelOther10
        '
        Me.linkLabelOther10.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther10.AutoSize = True
        Me.linkLabelOther10.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther10.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther10.Location = New System.Drawing.Point(714, 526)
        Me.linkLabelOther10.Name = "linkLabelOther10"
        Me.linkLabelOther10.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther10.TabIndex = 87
        '
        'linkLabelOther8
        '
        Me.linkLabelOther8.ActiveLinkColor = System.Drawing.Color.Red
        Me.linkLabelOther8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.linkLabelOther8.AutoSize = True
        Me.linkLabelOther8.ForeColor = System.Drawing.Color.White
        Me.linkLabelOther8.LinkColor = System.Drawing.Color.Black
        Me.linkLabelOther8.Location = New System.Drawing.Point(582, 526)
        Me.linkLabelOther8.Name = "linkLabelOther8"
        Me.linkLabelOther8.Size = New System.Drawing.Size(0, 12)
        Me.linkLabelOther8.TabIndex = 87
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage7)
        Me.TabControl4.Controls.Add(Me.TabPage8)
        Me.TabControl4.Location = New System.Drawing.Point(129, 20)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(588, 368)
        Me.TabControl4.TabIndex = 109
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage7.Controls.Add(Me.Splitter1)
        Me.TabPage7.Controls.Add(Me.txtDisplay)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(580, 342)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "数据接收"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(3, 3)
        Me.Splitter1.Margin = New System.Windows.Forms.Padding(2)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(2, 336)
        Me.Splitter1.TabIndex = 77
        Me.Splitter1.TabStop = False
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TabPage8.Controls.Add(Me.chxAutoCLearDebug)
        Me.TabPage8.Controls.Add(Me.chxWord3)
        Me.TabPage8.Controls.Add(Me.chxWord2)
        Me.TabPage8.Controls.Add(Me.GroupBox6)
        Me.TabPage8.Controls.Add(Me.GroupBox1)
        Me.TabPage8.Controls.Add(Me.txtAnLogInf)
        Me.TabPage8.Controls.Add(Me.chxWord1)
        Me.TabPage8.Controls.Add(Me.Button4)
        Me.TabPage8.Controls.Add(Me.Button5)
        Me.TabPage8.Controls.Add(Me.btnPauseWordAn)
        Me.TabPage8.Controls.Add(Me.Label36)
        Me.TabPage8.Controls.Add(Me.Label35)
        Me.TabPage8.Controls.Add(Me.GroupBox11)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(580, 342)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "三通道字段解析-波形"
        '
        'txtAnLogInf
        '
        Me.txtAnLogInf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnLogInf.BackColor = System.Drawing.Color.Black
        Me.txtAnLogInf.ForeColor = System.Drawing.Color.Lime
        Me.txtAnLogInf.Location = New System.Drawing.Point(345, 27)
        Me.txtAnLogInf.Multiline = True
        Me.txtAnLogInf.Name = "txtAnLogInf"
        Me.txtAnLogInf.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtAnLogInf.Size = New System.Drawing.Size(230, 309)
        Me.txtAnLogInf.TabIndex = 4
        '
        'chxWord1
        '
        Me.chxWord1.AutoSize = True
        Me.chxWord1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chxWord1.ForeColor = System.Drawing.Color.White
        Me.chxWord1.Location = New System.Drawing.Point(8, 6)
        Me.chxWord1.Name = "chxWord1"
        Me.chxWord1.Size = New System.Drawing.Size(83, 16)
        Me.chxWord1.TabIndex = 45
        Me.chxWord1.Text = "字段1解析"
        Me.chxWord1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Location = New System.Drawing.Point(233, 261)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(107, 48)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "清空调试信息"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Location = New System.Drawing.Point(119, 261)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(108, 48)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "字段波形"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'btnPauseWordAn
        '
        Me.btnPauseWordAn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPauseWordAn.BackColor = System.Drawing.Color.Chartreuse
        Me.btnPauseWordAn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPauseWordAn.Location = New System.Drawing.Point(233, 207)
        Me.btnPauseWordAn.Name = "btnPauseWordAn"
        Me.btnPauseWordAn.Size = New System.Drawing.Size(107, 46)
        Me.btnPauseWordAn.TabIndex = 5
        Me.btnPauseWordAn.Text = "暂停分析"
        Me.btnPauseWordAn.UseVisualStyleBackColor = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(6, 210)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(187, 12)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "字段解析功能十六进制接收有效"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(341, 7)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(233, 12)
        Me.Label35.TabIndex = 0
        Me.Label35.Text = "在数据包中根据起始位置和步长值提取字段"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.rdbWord1XiaoDuan)
        Me.GroupBox11.Controls.Add(Me.rdbWord1DaDuan)
        Me.GroupBox11.Controls.Add(Me.txtWord1StartByte)
        Me.GroupBox11.Controls.Add(Me.txtWord1Step)
        Me.GroupBox11.Controls.Add(Me.Label37)
        Me.GroupBox11.Controls.Add(Me.txtFrameHeader)
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.Label22)
        Me.GroupBox11.Controls.Add(Me.chxFrameHeader)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 28)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(108, 170)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "字段1设置"
        '
        'rdbWord1XiaoDuan
        '
        Me.rdbWord1XiaoDuan.AutoSize = True
        Me.rdbWord1XiaoDuan.Location = New System.Drawing.Point(56, 146)
        Me.rdbWord1XiaoDuan.Name = "rdbWord1XiaoDuan"
        Me.rdbWord1XiaoDuan.Size = New System.Drawing.Size(47, 16)
        Me.rdbWord1XiaoDuan.TabIndex = 44
        Me.rdbWord1XiaoDuan.Text = "小端"
        Me.rdbWord1XiaoDuan.UseVisualStyleBackColor = True
        '
        'rdbWord1DaDuan
        '
        Me.rdbWord1DaDuan.AutoSize = True
        Me.rdbWord1DaDuan.Checked = True
        Me.rdbWord1DaDuan.Location = New System.Drawing.Point(8, 146)
        Me.rdbWord1DaDuan.Name = "rdbWord1DaDuan"
        Me.rdbWord1DaDuan.Size = New System.Drawing.Size(47, 16)
        Me.rdbWord1DaDuan.TabIndex = 44
        Me.rdbWord1DaDuan.TabStop = True
        Me.rdbWord1DaDuan.Text = "大端"
        Me.rdbWord1DaDuan.UseVisualStyleBackColor = True
        '
        'txtWord1StartByte
        '
        Me.txtWord1StartByte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWord1StartByte.BackColor = System.Drawing.Color.Black
        Me.txtWord1StartByte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWord1StartByte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWord1StartByte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWord1StartByte.Location = New System.Drawing.Point(8, 76)
        Me.txtWord1StartByte.Multiline = True
        Me.txtWord1StartByte.Name = "txtWord1StartByte"
        Me.txtWord1StartByte.Size = New System.Drawing.Size(24, 16)
        Me.txtWord1StartByte.TabIndex = 42
        Me.txtWord1StartByte.Text = "1"
        '
        'txtWord1Step
        '
        Me.txtWord1Step.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWord1Step.BackColor = System.Drawing.Color.Black
        Me.txtWord1Step.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWord1Step.ForeColor = System.Drawing.Color.Red
        Me.txtWord1Step.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWord1Step.Location = New System.Drawing.Point(8, 111)
        Me.txtWord1Step.Multiline = True
        Me.txtWord1Step.Name = "txtWord1Step"
        Me.txtWord1Step.Size = New System.Drawing.Size(24, 16)
        Me.txtWord1Step.TabIndex = 41
        Me.txtWord1Step.Text = "1"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(5, 132)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(89, 12)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "字段大小端设置"
        '
        'txtFrameHeader
        '
        Me.txtFrameHeader.Location = New System.Drawing.Point(6, 37)
        Me.txtFrameHeader.Name = "txtFrameHeader"
        Me.txtFrameHeader.Size = New System.Drawing.Size(97, 21)
        Me.txtFrameHeader.TabIndex = 2
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(5, 95)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(101, 12)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "字段总长度字节数"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(4, 62)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(101, 12)
        Me.Label22.TabIndex = 0
        Me.Label22.Text = "相对帧头起始位置"
        '
        'chxFrameHeader
        '
        Me.chxFrameHeader.AutoSize = True
        Me.chxFrameHeader.Location = New System.Drawing.Point(7, 19)
        Me.chxFrameHeader.Name = "chxFrameHeader"
        Me.chxFrameHeader.Size = New System.Drawing.Size(72, 16)
        Me.chxFrameHeader.TabIndex = 1
        Me.chxFrameHeader.Text = "过滤帧头"
        Me.chxFrameHeader.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.MenuStrip1)
        Me.Panel1.Location = New System.Drawing.Point(714, 2)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(114, 22)
        Me.Panel1.TabIndex = 111
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.菜单ToolStripMenuItem, Me.工具ToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(114, 25)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '菜单ToolStripMenuItem
        '
        Me.菜单ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.高级设置ToolStripMenuItem, Me.导出配置ToolStripMenuItem, Me.载入配置ToolStripMenuItem, Me.部分使用说明ToolStripMenuItem, Me.支持ToolStripMenuItem, Me.关于ToolStripMenuItem1, Me.检测更新ToolStripMenuItem})
        Me.菜单ToolStripMenuItem.Name = "菜单ToolStripMenuItem"
        Me.菜单ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.菜单ToolStripMenuItem.Text = "菜单"
        '
        '高级设置ToolStripMenuItem
        '
        Me.高级设置ToolStripMenuItem.Name = "高级设置ToolStripMenuItem"
        Me.高级设置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.高级设置ToolStripMenuItem.Text = "高级设置"
        '
        '导出配置ToolStripMenuItem
        '
        Me.导出配置ToolStripMenuItem.Name = "导出配置ToolStripMenuItem"
        Me.导出配置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.导出配置ToolStripMenuItem.Text = "导出配置"
        '
        '载入配置ToolStripMenuItem
        '
        Me.载入配置ToolStripMenuItem.Name = "载入配置ToolStripMenuItem"
        Me.载入配置ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.载入配置ToolStripMenuItem.Text = "载入配置"
        '
        '部分使用说明ToolStripMenuItem
        '
        Me.部分使用说明ToolStripMenuItem.Name = "部分使用说明ToolStripMenuItem"
        Me.部分使用说明ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.部分使用说明ToolStripMenuItem.Text = "使用说明"
        '
        '支持ToolStripMenuItem
        '
        Me.支持ToolStripMenuItem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.支持ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.支持ToolStripMenuItem.Name = "支持ToolStripMenuItem"
        Me.支持ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.支持ToolStripMenuItem.Text = "支持小林"
        '
        '关于ToolStripMenuItem1
        '
        Me.关于ToolStripMenuItem1.Name = "关于ToolStripMenuItem1"
        Me.关于ToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.关于ToolStripMenuItem1.Text = "关于"
        '
        '检测更新ToolStripMenuItem
        '
        Me.检测更新ToolStripMenuItem.Name = "检测更新ToolStripMenuItem"
        Me.检测更新ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.检测更新ToolStripMenuItem.Text = "检测更新"
        '
        '工具ToolStripMenuItem
        '
        Me.工具ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.发送扩展ToolStripMenuItem, Me.自动回复ToolStripMenuItem, Me.对比窗口ToolStripMenuItem, Me.ASCII码表ToolStripMenuItem, Me.字符统计ToolStripMenuItem, Me.参考时钟ToolStripMenuItem})
        Me.工具ToolStripMenuItem.Name = "工具ToolStripMenuItem"
        Me.工具ToolStripMenuItem.Size = New System.Drawing.Size(44, 21)
        Me.工具ToolStripMenuItem.Text = "工具"
        '
        '发送扩展ToolStripMenuItem
        '
        Me.发送扩展ToolStripMenuItem.Name = "发送扩展ToolStripMenuItem"
        Me.发送扩展ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.发送扩展ToolStripMenuItem.Text = "发送扩展"
        '
        '自动回复ToolStripMenuItem
        '
        Me.自动回复ToolStripMenuItem.Name = "自动回复ToolStripMenuItem"
        Me.自动回复ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.自动回复ToolStripMenuItem.Text = "自动回复"
        '
        '对比窗口ToolStripMenuItem
        '
        Me.对比窗口ToolStripMenuItem.Name = "对比窗口ToolStripMenuItem"
        Me.对比窗口ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.对比窗口ToolStripMenuItem.Text = "对比窗口"
        '
        'ASCII码表ToolStripMenuItem
        '
        Me.ASCII码表ToolStripMenuItem.Name = "ASCII码表ToolStripMenuItem"
        Me.ASCII码表ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.ASCII码表ToolStripMenuItem.Text = "ASCII码表"
        '
        '字符统计ToolStripMenuItem
        '
        Me.字符统计ToolStripMenuItem.Name = "字符统计ToolStripMenuItem"
        Me.字符统计ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.字符统计ToolStripMenuItem.Text = "字符统计"
        '
        '参考时钟ToolStripMenuItem
        '
        Me.参考时钟ToolStripMenuItem.Name = "参考时钟ToolStripMenuItem"
        Me.参考时钟ToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.参考时钟ToolStripMenuItem.Text = "参考时钟"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.TabPage3.Controls.Add(Me.cbxDisplayOption)
        Me.TabPage3.Controls.Add(Me.btnPauseDisplay)
        Me.TabPage3.Controls.Add(Me.Label6)
        Me.TabPage3.Controls.Add(Me.lblFrameCount)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label19)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.btnClearData)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.btnSave)
        Me.TabPage3.Controls.Add(Me.lblSendFrames)
        Me.TabPage3.Controls.Add(Me.Label18)
        Me.TabPage3.Controls.Add(Me.btnChangeSavePath)
        Me.TabPage3.Controls.Add(Me.lblBytesCount)
        Me.TabPage3.Controls.Add(Me.lblSendBytes)
        Me.TabPage3.Controls.Add(Me.txtFilter)
        Me.TabPage3.Controls.Add(Me.txtDisplaySavePath)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.chxSyncHighLight)
        Me.TabPage3.Controls.Add(Me.chxAutoClear)
        Me.TabPage3.Controls.Add(Me.btnFind)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(110, 324)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "接收控制"
        '
        'cbxDisplayOption
        '
        Me.cbxDisplayOption.BackColor = System.Drawing.Color.White
        Me.cbxDisplayOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxDisplayOption.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.cbxDisplayOption.ForeColor = System.Drawing.Color.Black
        Me.cbxDisplayOption.FormattingEnabled = True
        Me.cbxDisplayOption.Items.AddRange(New Object() {"ASCII", "Unicode", "GB2312", "UTF-8", "UTF-7", "UTF-32", "十六进制(Hex)", "十进制(Dec)", "八进制(Oct)", "二进制(Bin)"})
        Me.cbxDisplayOption.Location = New System.Drawing.Point(5, 291)
        Me.cbxDisplayOption.MaxLength = 5
        Me.cbxDisplayOption.Name = "cbxDisplayOption"
        Me.cbxDisplayOption.Size = New System.Drawing.Size(100, 20)
        Me.cbxDisplayOption.TabIndex = 81
        '
        'btnPauseDisplay
        '
        Me.btnPauseDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnPauseDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPauseDisplay.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnPauseDisplay.ForeColor = System.Drawing.Color.Black
        Me.btnPauseDisplay.Location = New System.Drawing.Point(47, 3)
        Me.btnPauseDisplay.Name = "btnPauseDisplay"
        Me.btnPauseDisplay.Size = New System.Drawing.Size(61, 28)
        Me.btnPauseDisplay.TabIndex = 8
        Me.btnPauseDisplay.Text = "暂停显示"
        Me.btnPauseDisplay.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "发帧数"
        '
        'lblFrameCount
        '
        Me.lblFrameCount.AutoSize = True
        Me.lblFrameCount.Location = New System.Drawing.Point(41, 38)
        Me.lblFrameCount.Name = "lblFrameCount"
        Me.lblFrameCount.Size = New System.Drawing.Size(11, 12)
        Me.lblFrameCount.TabIndex = 9
        Me.lblFrameCount.Text = "0"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(2, 276)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(89, 12)
        Me.Label32.TabIndex = 78
        Me.Label32.Text = "显示的编码格式"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1, 38)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "收帧数"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 12)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "发字节"
        '
        'btnClearData
        '
        Me.btnClearData.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnClearData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClearData.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnClearData.ForeColor = System.Drawing.Color.Black
        Me.btnClearData.Location = New System.Drawing.Point(3, 3)
        Me.btnClearData.Name = "btnClearData"
        Me.btnClearData.Size = New System.Drawing.Size(43, 28)
        Me.btnClearData.TabIndex = 8
        Me.btnClearData.Text = "清空"
        Me.btnClearData.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button9.Location = New System.Drawing.Point(81, 114)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(24, 20)
        Me.Button9.TabIndex = 21
        Me.Button9.Text = "清"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSave.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(4, 199)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 27)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "保存数据"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'lblSendFrames
        '
        Me.lblSendFrames.AutoSize = True
        Me.lblSendFrames.Location = New System.Drawing.Point(41, 68)
        Me.lblSendFrames.Name = "lblSendFrames"
        Me.lblSendFrames.Size = New System.Drawing.Size(11, 12)
        Me.lblSendFrames.TabIndex = 79
        Me.lblSendFrames.Text = "0"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(2, 54)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "收字节"
        '
        'btnChangeSavePath
        '
        Me.btnChangeSavePath.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnChangeSavePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnChangeSavePath.Location = New System.Drawing.Point(4, 227)
        Me.btnChangeSavePath.Name = "btnChangeSavePath"
        Me.btnChangeSavePath.Size = New System.Drawing.Size(100, 23)
        Me.btnChangeSavePath.TabIndex = 20
        Me.btnChangeSavePath.Text = "更改保存路径"
        Me.btnChangeSavePath.UseVisualStyleBackColor = False
        '
        'lblBytesCount
        '
        Me.lblBytesCount.AutoSize = True
        Me.lblBytesCount.Location = New System.Drawing.Point(41, 54)
        Me.lblBytesCount.Name = "lblBytesCount"
        Me.lblBytesCount.Size = New System.Drawing.Size(11, 12)
        Me.lblBytesCount.TabIndex = 10
        Me.lblBytesCount.Text = "0"
        '
        'lblSendBytes
        '
        Me.lblSendBytes.AutoSize = True
        Me.lblSendBytes.Location = New System.Drawing.Point(41, 82)
        Me.lblSendBytes.Name = "lblSendBytes"
        Me.lblSendBytes.Size = New System.Drawing.Size(11, 12)
        Me.lblSendBytes.TabIndex = 80
        Me.lblSendBytes.Text = "0"
        '
        'txtFilter
        '
        Me.txtFilter.Location = New System.Drawing.Point(5, 136)
        Me.txtFilter.Name = "txtFilter"
        Me.txtFilter.Size = New System.Drawing.Size(101, 21)
        Me.txtFilter.TabIndex = 13
        '
        'txtDisplaySavePath
        '
        Me.txtDisplaySavePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDisplaySavePath.Location = New System.Drawing.Point(4, 252)
        Me.txtDisplaySavePath.Name = "txtDisplaySavePath"
        Me.txtDisplaySavePath.Size = New System.Drawing.Size(101, 21)
        Me.txtDisplaySavePath.TabIndex = 19
        Me.txtDisplaySavePath.Text = "D:\obtaLiaDataLog.txt"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(2, 118)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(77, 12)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "过滤帧关键字"
        '
        'chxSyncHighLight
        '
        Me.chxSyncHighLight.AutoSize = True
        Me.chxSyncHighLight.Checked = True
        Me.chxSyncHighLight.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxSyncHighLight.ForeColor = System.Drawing.Color.Black
        Me.chxSyncHighLight.Location = New System.Drawing.Point(8, 158)
        Me.chxSyncHighLight.Name = "chxSyncHighLight"
        Me.chxSyncHighLight.Size = New System.Drawing.Size(108, 16)
        Me.chxSyncHighLight.TabIndex = 18
        Me.chxSyncHighLight.Text = "高亮接收关键字"
        Me.chxSyncHighLight.UseVisualStyleBackColor = True
        '
        'chxAutoClear
        '
        Me.chxAutoClear.AutoSize = True
        Me.chxAutoClear.Location = New System.Drawing.Point(4, 99)
        Me.chxAutoClear.Name = "chxAutoClear"
        Me.chxAutoClear.Size = New System.Drawing.Size(96, 16)
        Me.chxAutoClear.TabIndex = 16
        Me.chxAutoClear.Text = "自动清空接收"
        Me.chxAutoClear.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFind.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnFind.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.btnFind.ForeColor = System.Drawing.Color.White
        Me.btnFind.Location = New System.Drawing.Point(5, 174)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(99, 23)
        Me.btnFind.TabIndex = 17
        Me.btnFind.Text = "查找关键字"
        Me.btnFind.UseVisualStyleBackColor = False
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Location = New System.Drawing.Point(712, 38)
        Me.TabControl2.Multiline = True
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(118, 350)
        Me.TabControl2.TabIndex = 106
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rdbWord2XiaoDuan)
        Me.GroupBox1.Controls.Add(Me.rdbWord2DaDuan)
        Me.GroupBox1.Controls.Add(Me.txtWord2StartByte)
        Me.GroupBox1.Controls.Add(Me.txtWord2Step)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtFrameHeader2)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.chxFrameHeader2)
        Me.GroupBox1.Location = New System.Drawing.Point(119, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(108, 170)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "字段2设置"
        '
        'rdbWord2XiaoDuan
        '
        Me.rdbWord2XiaoDuan.AutoSize = True
        Me.rdbWord2XiaoDuan.Location = New System.Drawing.Point(56, 146)
        Me.rdbWord2XiaoDuan.Name = "rdbWord2XiaoDuan"
        Me.rdbWord2XiaoDuan.Size = New System.Drawing.Size(47, 16)
        Me.rdbWord2XiaoDuan.TabIndex = 44
        Me.rdbWord2XiaoDuan.Text = "小端"
        Me.rdbWord2XiaoDuan.UseVisualStyleBackColor = True
        '
        'rdbWord2DaDuan
        '
        Me.rdbWord2DaDuan.AutoSize = True
        Me.rdbWord2DaDuan.Checked = True
        Me.rdbWord2DaDuan.Location = New System.Drawing.Point(8, 146)
        Me.rdbWord2DaDuan.Name = "rdbWord2DaDuan"
        Me.rdbWord2DaDuan.Size = New System.Drawing.Size(47, 16)
        Me.rdbWord2DaDuan.TabIndex = 44
        Me.rdbWord2DaDuan.TabStop = True
        Me.rdbWord2DaDuan.Text = "大端"
        Me.rdbWord2DaDuan.UseVisualStyleBackColor = True
        '
        'txtWord2StartByte
        '
        Me.txtWord2StartByte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWord2StartByte.BackColor = System.Drawing.Color.Black
        Me.txtWord2StartByte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWord2StartByte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWord2StartByte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWord2StartByte.Location = New System.Drawing.Point(8, 76)
        Me.txtWord2StartByte.Multiline = True
        Me.txtWord2StartByte.Name = "txtWord2StartByte"
        Me.txtWord2StartByte.Size = New System.Drawing.Size(24, 16)
        Me.txtWord2StartByte.TabIndex = 42
        Me.txtWord2StartByte.Text = "1"
        '
        'txtWord2Step
        '
        Me.txtWord2Step.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWord2Step.BackColor = System.Drawing.Color.Black
        Me.txtWord2Step.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWord2Step.ForeColor = System.Drawing.Color.Red
        Me.txtWord2Step.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWord2Step.Location = New System.Drawing.Point(8, 111)
        Me.txtWord2Step.Multiline = True
        Me.txtWord2Step.Name = "txtWord2Step"
        Me.txtWord2Step.Size = New System.Drawing.Size(24, 16)
        Me.txtWord2Step.TabIndex = 41
        Me.txtWord2Step.Text = "1"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(5, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 12)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "字段大小端设置"
        '
        'txtFrameHeader2
        '
        Me.txtFrameHeader2.Location = New System.Drawing.Point(6, 37)
        Me.txtFrameHeader2.Name = "txtFrameHeader2"
        Me.txtFrameHeader2.Size = New System.Drawing.Size(97, 21)
        Me.txtFrameHeader2.TabIndex = 2
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(5, 95)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(101, 12)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "字段总长度字节数"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(4, 62)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 12)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "相对帧头起始位置"
        '
        'chxFrameHeader2
        '
        Me.chxFrameHeader2.AutoSize = True
        Me.chxFrameHeader2.Location = New System.Drawing.Point(7, 19)
        Me.chxFrameHeader2.Name = "chxFrameHeader2"
        Me.chxFrameHeader2.Size = New System.Drawing.Size(72, 16)
        Me.chxFrameHeader2.TabIndex = 1
        Me.chxFrameHeader2.Text = "过滤帧头"
        Me.chxFrameHeader2.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rdbWord3XiaoDuan)
        Me.GroupBox6.Controls.Add(Me.rdbWord3DaDuan)
        Me.GroupBox6.Controls.Add(Me.txtWord3StartByte)
        Me.GroupBox6.Controls.Add(Me.txtWord3Step)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.txtFrameHeader3)
        Me.GroupBox6.Controls.Add(Me.Label30)
        Me.GroupBox6.Controls.Add(Me.Label31)
        Me.GroupBox6.Controls.Add(Me.chxFrameHeader3)
        Me.GroupBox6.Location = New System.Drawing.Point(232, 28)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(108, 170)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "字段3设置"
        '
        'rdbWord3XiaoDuan
        '
        Me.rdbWord3XiaoDuan.AutoSize = True
        Me.rdbWord3XiaoDuan.Location = New System.Drawing.Point(56, 146)
        Me.rdbWord3XiaoDuan.Name = "rdbWord3XiaoDuan"
        Me.rdbWord3XiaoDuan.Size = New System.Drawing.Size(47, 16)
        Me.rdbWord3XiaoDuan.TabIndex = 44
        Me.rdbWord3XiaoDuan.Text = "小端"
        Me.rdbWord3XiaoDuan.UseVisualStyleBackColor = True
        '
        'rdbWord3DaDuan
        '
        Me.rdbWord3DaDuan.AutoSize = True
        Me.rdbWord3DaDuan.Checked = True
        Me.rdbWord3DaDuan.Location = New System.Drawing.Point(8, 146)
        Me.rdbWord3DaDuan.Name = "rdbWord3DaDuan"
        Me.rdbWord3DaDuan.Size = New System.Drawing.Size(47, 16)
        Me.rdbWord3DaDuan.TabIndex = 44
        Me.rdbWord3DaDuan.TabStop = True
        Me.rdbWord3DaDuan.Text = "大端"
        Me.rdbWord3DaDuan.UseVisualStyleBackColor = True
        '
        'txtWord3StartByte
        '
        Me.txtWord3StartByte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWord3StartByte.BackColor = System.Drawing.Color.Black
        Me.txtWord3StartByte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWord3StartByte.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtWord3StartByte.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWord3StartByte.Location = New System.Drawing.Point(8, 76)
        Me.txtWord3StartByte.Multiline = True
        Me.txtWord3StartByte.Name = "txtWord3StartByte"
        Me.txtWord3StartByte.Size = New System.Drawing.Size(24, 16)
        Me.txtWord3StartByte.TabIndex = 42
        Me.txtWord3StartByte.Text = "1"
        '
        'txtWord3Step
        '
        Me.txtWord3Step.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWord3Step.BackColor = System.Drawing.Color.Black
        Me.txtWord3Step.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWord3Step.ForeColor = System.Drawing.Color.Red
        Me.txtWord3Step.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtWord3Step.Location = New System.Drawing.Point(8, 111)
        Me.txtWord3Step.Multiline = True
        Me.txtWord3Step.Name = "txtWord3Step"
        Me.txtWord3Step.Size = New System.Drawing.Size(24, 16)
        Me.txtWord3Step.TabIndex = 41
        Me.txtWord3Step.Text = "1"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(5, 132)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(89, 12)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "字段大小端设置"
        '
        'txtFrameHeader3
        '
        Me.txtFrameHeader3.Location = New System.Drawing.Point(6, 37)
        Me.txtFrameHeader3.Name = "txtFrameHeader3"
        Me.txtFrameHeader3.Size = New System.Drawing.Size(97, 21)
        Me.txtFrameHeader3.TabIndex = 2
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 95)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(101, 12)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "字段总长度字节数"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(4, 62)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(101, 12)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "相对帧头起始位置"
        '
        'chxFrameHeader3
        '
        Me.chxFrameHeader3.AutoSize = True
        Me.chxFrameHeader3.Location = New System.Drawing.Point(7, 19)
        Me.chxFrameHeader3.Name = "chxFrameHeader3"
        Me.chxFrameHeader3.Size = New System.Drawing.Size(72, 16)
        Me.chxFrameHeader3.TabIndex = 1
        Me.chxFrameHeader3.Text = "过滤帧头"
        Me.chxFrameHeader3.UseVisualStyleBackColor = True
        '
        'chxWord2
        '
        Me.chxWord2.AutoSize = True
        Me.chxWord2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chxWord2.ForeColor = System.Drawing.Color.White
        Me.chxWord2.Location = New System.Drawing.Point(119, 6)
        Me.chxWord2.Name = "chxWord2"
        Me.chxWord2.Size = New System.Drawing.Size(83, 16)
        Me.chxWord2.TabIndex = 48
        Me.chxWord2.Text = "字段2解析"
        Me.chxWord2.UseVisualStyleBackColor = True
        '
        'chxWord3
        '
        Me.chxWord3.AutoSize = True
        Me.chxWord3.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.chxWord3.ForeColor = System.Drawing.Color.White
        Me.chxWord3.Location = New System.Drawing.Point(239, 6)
        Me.chxWord3.Name = "chxWord3"
        Me.chxWord3.Size = New System.Drawing.Size(83, 16)
        Me.chxWord3.TabIndex = 49
        Me.chxWord3.Text = "字段3解析"
        Me.chxWord3.UseVisualStyleBackColor = True
        '
        'chxAutoCLearDebug
        '
        Me.chxAutoCLearDebug.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chxAutoCLearDebug.AutoSize = True
        Me.chxAutoCLearDebug.Checked = True
        Me.chxAutoCLearDebug.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxAutoCLearDebug.Location = New System.Drawing.Point(235, 316)
        Me.chxAutoCLearDebug.Name = "chxAutoCLearDebug"
        Me.chxAutoCLearDebug.Size = New System.Drawing.Size(102, 16)
        Me.chxAutoCLearDebug.TabIndex = 50
        Me.chxAutoCLearDebug.Text = "500行自动清空"
        Me.chxAutoCLearDebug.UseVisualStyleBackColor = True
        '
        'sendAutoParity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.ClientSize = New System.Drawing.Size(836, 543)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.TabControl4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.btnSendPause)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.txtUdpMuBiaoPort)
        Me.Controls.Add(Me.txtUdpMuBiaoIp)
        Me.Controls.Add(Me.chxUdpSend)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cbxClientList)
        Me.Controls.Add(Me.lblUdpipport)
        Me.Controls.Add(Me.lblSelectTCPUDP)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.lblServerIP)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblShuoming)
        Me.Controls.Add(Me.btnTopMost)
        Me.Controls.Add(Me.linkLabelOther5)
        Me.Controls.Add(Me.linkLabelOther4)
        Me.Controls.Add(Me.linkLabelOther3)
        Me.Controls.Add(Me.linkLabelOther10)
        Me.Controls.Add(Me.linkLabelOther8)
        Me.Controls.Add(Me.linkLabelOther9)
        Me.Controls.Add(Me.linkLabelOther7)
        Me.Controls.Add(Me.linkLabelOther6)
        Me.Controls.Add(Me.linkLabelOther2)
        Me.Controls.Add(Me.linkLabelOther1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtSendData3)
        Me.Controls.Add(Me.txtSendData2)
        Me.Controls.Add(Me.txtSendData1)
        Me.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(828, 567)
        Me.Name = "sendAutoParity"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "小林串口网络调试助手 V4.9 意见、BUG、改善、定制-联系小林:dev@mail.example. QQ交流群：123456789"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
