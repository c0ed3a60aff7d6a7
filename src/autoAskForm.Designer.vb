<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class autoAskForm
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(autoAskForm))
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeleteRows = New System.Windows.Forms.Button()
        Me.btnAddNewRows = New System.Windows.Forms.Button()
        Me.labNum = New System.Windows.Forms.Label()
        Me.btnEnableAutoAsk = New System.Windows.Forms.CheckBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.txtDelaySend = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chxDelayReplay = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 42)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 27
        Me.DataGridView1.Size = New System.Drawing.Size(871, 486)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "序号"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "Enable"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 60
        '
        'Column3
        '
        Me.Column3.HeaderText = "if (判断去掉换行符后的内容是否相等,不是包含)"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 300
        '
        'Column4
        '
        Me.Column4.HeaderText = "then {回复内容}"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 200
        '
        'Column5
        '
        Me.Column5.HeaderText = "换行符"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 80
        '
        'Column6
        '
        Me.Column6.HeaderText = "备注"
        Me.Column6.Name = "Column6"
        '
        'btnDeleteRows
        '
        Me.btnDeleteRows.Location = New System.Drawing.Point(265, 11)
        Me.btnDeleteRows.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteRows.Name = "btnDeleteRows"
        Me.btnDeleteRows.Size = New System.Drawing.Size(71, 27)
        Me.btnDeleteRows.TabIndex = 5
        Me.btnDeleteRows.Text = "删除一组"
        Me.btnDeleteRows.UseVisualStyleBackColor = True
        '
        'btnAddNewRows
        '
        Me.btnAddNewRows.Location = New System.Drawing.Point(189, 10)
        Me.btnAddNewRows.Margin = New System.Windows.Forms.Padding(2)
        Me.btnAddNewRows.Name = "btnAddNewRows"
        Me.btnAddNewRows.Size = New System.Drawing.Size(72, 27)
        Me.btnAddNewRows.TabIndex = 6
        Me.btnAddNewRows.Text = "新增一组"
        Me.btnAddNewRows.UseVisualStyleBackColor = True
        '
        'labNum
        '
        Me.labNum.AutoSize = True
        Me.labNum.Location = New System.Drawing.Point(9, 24)
        Me.labNum.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labNum.Name = "labNum"
        Me.labNum.Size = New System.Drawing.Size(11, 12)
        Me.labNum.TabIndex = 7
        Me.labNum.Text = "0"
        '
        'btnEnableAutoAsk
        '
        Me.btnEnableAutoAsk.AutoSize = True
        Me.btnEnableAutoAsk.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnEnableAutoAsk.Location = New System.Drawing.Point(56, 20)
        Me.btnEnableAutoAsk.Margin = New System.Windows.Forms.Padding(2)
        Me.btnEnableAutoAsk.Name = "btnEnableAutoAsk"
        Me.btnEnableAutoAsk.Size = New System.Drawing.Size(120, 16)
        Me.btnEnableAutoAsk.TabIndex = 8
        Me.btnEnableAutoAsk.Text = "使能自动应答功能"
        Me.btnEnableAutoAsk.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(544, 22)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(65, 12)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "点赞该功能"
        '
        'txtDelaySend
        '
        Me.txtDelaySend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtDelaySend.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDelaySend.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtDelaySend.Location = New System.Drawing.Point(445, 20)
        Me.txtDelaySend.Multiline = True
        Me.txtDelaySend.Name = "txtDelaySend"
        Me.txtDelaySend.Size = New System.Drawing.Size(40, 16)
        Me.txtDelaySend.TabIndex = 42
        Me.txtDelaySend.Text = "100"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(486, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "ms"
        '
        'chxDelayReplay
        '
        Me.chxDelayReplay.AutoSize = True
        Me.chxDelayReplay.Location = New System.Drawing.Point(369, 21)
        Me.chxDelayReplay.Name = "chxDelayReplay"
        Me.chxDelayReplay.Size = New System.Drawing.Size(72, 16)
        Me.chxDelayReplay.TabIndex = 44
        Me.chxDelayReplay.Text = "延时回复"
        Me.chxDelayReplay.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        '
        'autoAskForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(889, 555)
        Me.Controls.Add(Me.chxDelayReplay)
        Me.Controls.Add(Me.txtDelaySend)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnEnableAutoAsk)
        Me.Controls.Add(Me.labNum)
        Me.Controls.Add(Me.btnDeleteRows)
        Me.Controls.Add(Me.btnAddNewRows)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "autoAskForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "自动应答   利用""发送3""区格式发送"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteRows As System.Windows.Forms.Button
    Friend WithEvents btnAddNewRows As System.Windows.Forms.Button
    Friend WithEvents labNum As System.Windows.Forms.Label
    Friend WithEvents btnEnableAutoAsk As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtDelaySend As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chxDelayReplay As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
