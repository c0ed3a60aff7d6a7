<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wordWaveform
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
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wordWaveform))
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.rbtnZhexiantu = New System.Windows.Forms.RadioButton()
        Me.rbtnQuxiantu = New System.Windows.Forms.RadioButton()
        Me.rbtnZhuzhuangtu = New System.Windows.Forms.RadioButton()
        Me.rbtnPoint = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnTest = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtXInterval = New System.Windows.Forms.TextBox()
        Me.txtYInterval = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtYWidth = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtYMinValue = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnResetChart = New System.Windows.Forms.Button()
        Me.chkValueAsLable = New System.Windows.Forms.CheckBox()
        Me.chxStopDraw = New System.Windows.Forms.CheckBox()
        Me.chxClearGrid = New System.Windows.Forms.CheckBox()
        Me.chxAutoZoom = New System.Windows.Forms.CheckBox()
        Me.btnAutoClear = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.chxDisplaySeries1 = New System.Windows.Forms.CheckBox()
        Me.chxDisplaySeries2 = New System.Windows.Forms.CheckBox()
        Me.chxDisplaySeries3 = New System.Windows.Forms.CheckBox()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ChartArea1.BackColor = System.Drawing.Color.White
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Legend1.Name = "Legend1"
        Me.Chart1.Legends.Add(Legend1)
        Me.Chart1.Location = New System.Drawing.Point(9, 124)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(2)
        Me.Chart1.Name = "Chart1"
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.IsValueShownAsLabel = True
        Series1.Legend = "Legend1"
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(799, 347)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Text = "Chart1"
        '
        'rbtnZhexiantu
        '
        Me.rbtnZhexiantu.AutoSize = True
        Me.rbtnZhexiantu.Location = New System.Drawing.Point(10, 23)
        Me.rbtnZhexiantu.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnZhexiantu.Name = "rbtnZhexiantu"
        Me.rbtnZhexiantu.Size = New System.Drawing.Size(59, 16)
        Me.rbtnZhexiantu.TabIndex = 1
        Me.rbtnZhexiantu.Text = "折线图"
        Me.rbtnZhexiantu.UseVisualStyleBackColor = True
        '
        'rbtnQuxiantu
        '
        Me.rbtnQuxiantu.AutoSize = True
        Me.rbtnQuxiantu.Location = New System.Drawing.Point(10, 43)
        Me.rbtnQuxiantu.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnQuxiantu.Name = "rbtnQuxiantu"
        Me.rbtnQuxiantu.Size = New System.Drawing.Size(59, 16)
        Me.rbtnQuxiantu.TabIndex = 1
        Me.rbtnQuxiantu.Text = "曲线图"
        Me.rbtnQuxiantu.UseVisualStyleBackColor = True
        '
        'rbtnZhuzhuangtu
        '
        Me.rbtnZhuzhuangtu.AutoSize = True
        Me.rbtnZhuzhuangtu.Location = New System.Drawing.Point(70, 24)
        Me.rbtnZhuzhuangtu.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnZhuzhuangtu.Name = "rbtnZhuzhuangtu"
        Me.rbtnZhuzhuangtu.Size = New System.Drawing.Size(59, 16)
        Me.rbtnZhuzhuangtu.TabIndex = 1
        Me.rbtnZhuzhuangtu.Text = "柱状图"
        Me.rbtnZhuzhuangtu.UseVisualStyleBackColor = True
        '
        'rbtnPoint
        '
        Me.rbtnPoint.AutoSize = True
        Me.rbtnPoint.Location = New System.Drawing.Point(70, 44)
        Me.rbtnPoint.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtnPoint.Name = "rbtnPoint"
        Me.rbtnPoint.Size = New System.Drawing.Size(59, 16)
        Me.rbtnPoint.TabIndex = 1
        Me.rbtnPoint.Text = "点阵图"
        Me.rbtnPoint.UseVisualStyleBackColor = True
        '
        'btnTest
        '
        Me.btnTest.Location = New System.Drawing.Point(9, 77)
        Me.btnTest.Margin = New System.Windows.Forms.Padding(2)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(116, 39)
        Me.btnTest.TabIndex = 2
        Me.btnTest.Text = "随机数波形测试"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 26)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 12)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "X轴:单元间隔"
        '
        'txtXInterval
        '
        Me.txtXInterval.Location = New System.Drawing.Point(83, 22)
        Me.txtXInterval.Margin = New System.Windows.Forms.Padding(2)
        Me.txtXInterval.Name = "txtXInterval"
        Me.txtXInterval.Size = New System.Drawing.Size(42, 21)
        Me.txtXInterval.TabIndex = 5
        Me.txtXInterval.Tag = "1"
        Me.txtXInterval.Text = "10"
        '
        'txtYInterval
        '
        Me.txtYInterval.Location = New System.Drawing.Point(83, 50)
        Me.txtYInterval.Margin = New System.Windows.Forms.Padding(2)
        Me.txtYInterval.Name = "txtYInterval"
        Me.txtYInterval.Size = New System.Drawing.Size(42, 21)
        Me.txtYInterval.TabIndex = 5
        Me.txtYInterval.Tag = "2"
        Me.txtYInterval.Text = "10"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 54)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Y轴:单元间距"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(234, 54)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "显示宽度"
        '
        'txtYWidth
        '
        Me.txtYWidth.Location = New System.Drawing.Point(289, 50)
        Me.txtYWidth.Margin = New System.Windows.Forms.Padding(2)
        Me.txtYWidth.Name = "txtYWidth"
        Me.txtYWidth.Size = New System.Drawing.Size(42, 21)
        Me.txtYWidth.TabIndex = 5
        Me.txtYWidth.Tag = "3"
        Me.txtYWidth.Text = "100"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(141, 54)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "最小值"
        '
        'txtYMinValue
        '
        Me.txtYMinValue.Location = New System.Drawing.Point(183, 50)
        Me.txtYMinValue.Margin = New System.Windows.Forms.Padding(2)
        Me.txtYMinValue.Name = "txtYMinValue"
        Me.txtYMinValue.Size = New System.Drawing.Size(42, 21)
        Me.txtYMinValue.TabIndex = 5
        Me.txtYMinValue.Tag = "4"
        Me.txtYMinValue.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtXInterval)
        Me.GroupBox1.Controls.Add(Me.btnResetChart)
        Me.GroupBox1.Controls.Add(Me.txtYMinValue)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtYWidth)
        Me.GroupBox1.Controls.Add(Me.txtYInterval)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(163, 10)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(433, 80)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "图表重绘设置 (参数定制请联系小林)"
        '
        'btnResetChart
        '
        Me.btnResetChart.Location = New System.Drawing.Point(345, 14)
        Me.btnResetChart.Margin = New System.Windows.Forms.Padding(2)
        Me.btnResetChart.Name = "btnResetChart"
        Me.btnResetChart.Size = New System.Drawing.Size(79, 57)
        Me.btnResetChart.TabIndex = 6
        Me.btnResetChart.Text = "重绘图表"
        Me.btnResetChart.UseVisualStyleBackColor = True
        '
        'chkValueAsLable
        '
        Me.chkValueAsLable.AutoSize = True
        Me.chkValueAsLable.Location = New System.Drawing.Point(246, 100)
        Me.chkValueAsLable.Margin = New System.Windows.Forms.Padding(2)
        Me.chkValueAsLable.Name = "chkValueAsLable"
        Me.chkValueAsLable.Size = New System.Drawing.Size(72, 16)
        Me.chkValueAsLable.TabIndex = 7
        Me.chkValueAsLable.Text = "显示点值"
        Me.chkValueAsLable.UseVisualStyleBackColor = True
        '
        'chxStopDraw
        '
        Me.chxStopDraw.AutoSize = True
        Me.chxStopDraw.Location = New System.Drawing.Point(163, 100)
        Me.chxStopDraw.Margin = New System.Windows.Forms.Padding(2)
        Me.chxStopDraw.Name = "chxStopDraw"
        Me.chxStopDraw.Size = New System.Drawing.Size(72, 16)
        Me.chxStopDraw.TabIndex = 7
        Me.chxStopDraw.Text = "暂停绘制"
        Me.chxStopDraw.UseVisualStyleBackColor = True
        '
        'chxClearGrid
        '
        Me.chxClearGrid.AutoSize = True
        Me.chxClearGrid.Location = New System.Drawing.Point(323, 100)
        Me.chxClearGrid.Margin = New System.Windows.Forms.Padding(2)
        Me.chxClearGrid.Name = "chxClearGrid"
        Me.chxClearGrid.Size = New System.Drawing.Size(72, 16)
        Me.chxClearGrid.TabIndex = 8
        Me.chxClearGrid.Text = "去除网格"
        Me.chxClearGrid.UseVisualStyleBackColor = True
        '
        'chxAutoZoom
        '
        Me.chxAutoZoom.AutoSize = True
        Me.chxAutoZoom.Checked = True
        Me.chxAutoZoom.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxAutoZoom.Location = New System.Drawing.Point(409, 100)
        Me.chxAutoZoom.Name = "chxAutoZoom"
        Me.chxAutoZoom.Size = New System.Drawing.Size(72, 16)
        Me.chxAutoZoom.TabIndex = 9
        Me.chxAutoZoom.Text = "自动缩放"
        Me.chxAutoZoom.UseVisualStyleBackColor = True
        '
        'btnAutoClear
        '
        Me.btnAutoClear.Location = New System.Drawing.Point(610, 24)
        Me.btnAutoClear.Name = "btnAutoClear"
        Me.btnAutoClear.Size = New System.Drawing.Size(72, 57)
        Me.btnAutoClear.TabIndex = 10
        Me.btnAutoClear.Text = "清空"
        Me.btnAutoClear.UseVisualStyleBackColor = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(611, 98)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(65, 12)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "点赞该功能"
        '
        'chxDisplaySeries1
        '
        Me.chxDisplaySeries1.AutoSize = True
        Me.chxDisplaySeries1.Checked = True
        Me.chxDisplaySeries1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxDisplaySeries1.ForeColor = System.Drawing.Color.Red
        Me.chxDisplaySeries1.Location = New System.Drawing.Point(713, 31)
        Me.chxDisplaySeries1.Name = "chxDisplaySeries1"
        Me.chxDisplaySeries1.Size = New System.Drawing.Size(72, 16)
        Me.chxDisplaySeries1.TabIndex = 12
        Me.chxDisplaySeries1.Text = "Series 1"
        Me.chxDisplaySeries1.UseVisualStyleBackColor = True
        '
        'chxDisplaySeries2
        '
        Me.chxDisplaySeries2.AutoSize = True
        Me.chxDisplaySeries2.Checked = True
        Me.chxDisplaySeries2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxDisplaySeries2.ForeColor = System.Drawing.Color.Blue
        Me.chxDisplaySeries2.Location = New System.Drawing.Point(713, 53)
        Me.chxDisplaySeries2.Name = "chxDisplaySeries2"
        Me.chxDisplaySeries2.Size = New System.Drawing.Size(72, 16)
        Me.chxDisplaySeries2.TabIndex = 12
        Me.chxDisplaySeries2.Text = "Series 2"
        Me.chxDisplaySeries2.UseVisualStyleBackColor = True
        '
        'chxDisplaySeries3
        '
        Me.chxDisplaySeries3.AutoSize = True
        Me.chxDisplaySeries3.Checked = True
        Me.chxDisplaySeries3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chxDisplaySeries3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chxDisplaySeries3.Location = New System.Drawing.Point(713, 76)
        Me.chxDisplaySeries3.Name = "chxDisplaySeries3"
        Me.chxDisplaySeries3.Size = New System.Drawing.Size(72, 16)
        Me.chxDisplaySeries3.TabIndex = 12
        Me.chxDisplaySeries3.Text = "Series 3"
        Me.chxDisplaySeries3.UseVisualStyleBackColor = True
        '
        'wordWaveform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 479)
        Me.Controls.Add(Me.chxDisplaySeries3)
        Me.Controls.Add(Me.chxDisplaySeries2)
        Me.Controls.Add(Me.chxDisplaySeries1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnAutoClear)
        Me.Controls.Add(Me.chxAutoZoom)
        Me.Controls.Add(Me.chxClearGrid)
        Me.Controls.Add(Me.chxStopDraw)
        Me.Controls.Add(Me.chkValueAsLable)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.rbtnPoint)
        Me.Controls.Add(Me.rbtnZhuzhuangtu)
        Me.Controls.Add(Me.rbtnQuxiantu)
        Me.Controls.Add(Me.rbtnZhexiantu)
        Me.Controls.Add(Me.Chart1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "wordWaveform"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "字段波形显示 需要""启用字节解析""功能        更新时间2018年12月31日03：42分"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents rbtnZhexiantu As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnQuxiantu As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnZhuzhuangtu As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPoint As System.Windows.Forms.RadioButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtXInterval As System.Windows.Forms.TextBox
    Friend WithEvents txtYInterval As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtYWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtYMinValue As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnResetChart As System.Windows.Forms.Button
    Friend WithEvents chkValueAsLable As System.Windows.Forms.CheckBox
    Friend WithEvents chxStopDraw As System.Windows.Forms.CheckBox
    Friend WithEvents chxClearGrid As System.Windows.Forms.CheckBox
    Friend WithEvents chxAutoZoom As System.Windows.Forms.CheckBox
    Friend WithEvents btnAutoClear As System.Windows.Forms.Button
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents chxDisplaySeries1 As System.Windows.Forms.CheckBox
    Friend WithEvents chxDisplaySeries2 As System.Windows.Forms.CheckBox
    Friend WithEvents chxDisplaySeries3 As System.Windows.Forms.CheckBox
End Class
