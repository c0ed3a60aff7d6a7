<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class moreSendForm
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.btnDeleteRows = New System.Windows.Forms.Button()
        Me.btnAddNewRows = New System.Windows.Forms.Button()
        Me.labNum = New System.Windows.Forms.Label()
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
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5})
        Me.DataGridView1.Location = New System.Drawing.Point(9, 42)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 27
        Me.DataGridView1.Size = New System.Drawing.Size(671, 486)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "序号"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 60
        '
        'Column2
        '
        Me.Column2.HeaderText = "HEX"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 50
        '
        'Column3
        '
        Me.Column3.HeaderText = "字符串(利用""发送2""区格式发送)"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 350
        '
        'Column4
        '
        Me.Column4.HeaderText = "回车"
        Me.Column4.Name = "Column4"
        Me.Column4.Width = 50
        '
        'Column5
        '
        Me.Column5.HeaderText = "发送"
        Me.Column5.Name = "Column5"
        Me.Column5.Text = "发送"
        Me.Column5.UseColumnTextForButtonValue = True
        Me.Column5.Width = 80
        '
        'btnDeleteRows
        '
        Me.btnDeleteRows.Location = New System.Drawing.Point(136, 11)
        Me.btnDeleteRows.Margin = New System.Windows.Forms.Padding(2)
        Me.btnDeleteRows.Name = "btnDeleteRows"
        Me.btnDeleteRows.Size = New System.Drawing.Size(71, 27)
        Me.btnDeleteRows.TabIndex = 5
        Me.btnDeleteRows.Text = "删除一组"
        Me.btnDeleteRows.UseVisualStyleBackColor = True
        '
        'btnAddNewRows
        '
        Me.btnAddNewRows.Location = New System.Drawing.Point(60, 11)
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
        Me.labNum.Location = New System.Drawing.Point(9, 18)
        Me.labNum.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labNum.Name = "labNum"
        Me.labNum.Size = New System.Drawing.Size(11, 12)
        Me.labNum.TabIndex = 7
        Me.labNum.Text = "0"
        '
        'moreSendForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(689, 537)
        Me.Controls.Add(Me.labNum)
        Me.Controls.Add(Me.btnDeleteRows)
        Me.Controls.Add(Me.btnAddNewRows)
        Me.Controls.Add(Me.DataGridView1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "moreSendForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "发送扩展   利用""发送2""区格式发送"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnDeleteRows As System.Windows.Forms.Button
    Friend WithEvents btnAddNewRows As System.Windows.Forms.Button
    Friend WithEvents labNum As System.Windows.Forms.Label
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewButtonColumn
End Class
