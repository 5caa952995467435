<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form5))
        Me.B2 = New System.Windows.Forms.Button()
        Me.B1 = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Q0DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q11DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q10DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q7DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShujuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DbDataSet = New 全能抽奖软件.dbDataSet()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ShujuTableAdapter = New 全能抽奖软件.dbDataSetTableAdapters.shujuTableAdapter()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShujuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'B2
        '
        Me.B2.Location = New System.Drawing.Point(180, 23)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(131, 29)
        Me.B2.TabIndex = 4
        Me.B2.Text = "清除所有数据"
        Me.B2.UseVisualStyleBackColor = True
        '
        'B1
        '
        Me.B1.Location = New System.Drawing.Point(12, 23)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(131, 29)
        Me.B1.TabIndex = 5
        Me.B1.Text = "导出数据Excel"
        Me.B1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Q0DataGridViewTextBoxColumn, Me.Q6, Me.Q11DataGridViewTextBoxColumn, Me.Q2DataGridViewTextBoxColumn, Me.Q4DataGridViewTextBoxColumn, Me.Q10DataGridViewTextBoxColumn, Me.Q7DataGridViewTextBoxColumn, Me.Q5, Me.Q3DataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.ShujuBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(12, 63)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(910, 272)
        Me.DataGridView1.TabIndex = 3
        '
        'Q0DataGridViewTextBoxColumn
        '
        Me.Q0DataGridViewTextBoxColumn.DataPropertyName = "Q0"
        Me.Q0DataGridViewTextBoxColumn.HeaderText = "序号"
        Me.Q0DataGridViewTextBoxColumn.Name = "Q0DataGridViewTextBoxColumn"
        Me.Q0DataGridViewTextBoxColumn.Width = 60
        '
        'Q6
        '
        Me.Q6.DataPropertyName = "Q6"
        Me.Q6.HeaderText = "抽奖形式"
        Me.Q6.Name = "Q6"
        '
        'Q11DataGridViewTextBoxColumn
        '
        Me.Q11DataGridViewTextBoxColumn.DataPropertyName = "Q11"
        Me.Q11DataGridViewTextBoxColumn.HeaderText = "奖期"
        Me.Q11DataGridViewTextBoxColumn.Name = "Q11DataGridViewTextBoxColumn"
        '
        'Q2DataGridViewTextBoxColumn
        '
        Me.Q2DataGridViewTextBoxColumn.DataPropertyName = "Q2"
        Me.Q2DataGridViewTextBoxColumn.HeaderText = "奖项名"
        Me.Q2DataGridViewTextBoxColumn.Name = "Q2DataGridViewTextBoxColumn"
        '
        'Q4DataGridViewTextBoxColumn
        '
        Me.Q4DataGridViewTextBoxColumn.DataPropertyName = "Q4"
        Me.Q4DataGridViewTextBoxColumn.HeaderText = "中奖号码"
        Me.Q4DataGridViewTextBoxColumn.Name = "Q4DataGridViewTextBoxColumn"
        '
        'Q10DataGridViewTextBoxColumn
        '
        Me.Q10DataGridViewTextBoxColumn.DataPropertyName = "Q10"
        Me.Q10DataGridViewTextBoxColumn.HeaderText = "奖品"
        Me.Q10DataGridViewTextBoxColumn.Name = "Q10DataGridViewTextBoxColumn"
        '
        'Q7DataGridViewTextBoxColumn
        '
        Me.Q7DataGridViewTextBoxColumn.DataPropertyName = "Q7"
        Me.Q7DataGridViewTextBoxColumn.HeaderText = "轮数"
        Me.Q7DataGridViewTextBoxColumn.Name = "Q7DataGridViewTextBoxColumn"
        '
        'Q5
        '
        Me.Q5.DataPropertyName = "Q5"
        Me.Q5.HeaderText = "图片地址"
        Me.Q5.Name = "Q5"
        '
        'Q3DataGridViewTextBoxColumn
        '
        Me.Q3DataGridViewTextBoxColumn.DataPropertyName = "Q3"
        Me.Q3DataGridViewTextBoxColumn.HeaderText = "抽奖时间"
        Me.Q3DataGridViewTextBoxColumn.Name = "Q3DataGridViewTextBoxColumn"
        '
        'ShujuBindingSource
        '
        Me.ShujuBindingSource.DataMember = "shuju"
        Me.ShujuBindingSource.DataSource = Me.DbDataSet
        '
        'DbDataSet
        '
        Me.DbDataSet.DataSetName = "dbDataSet"
        Me.DbDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(401, 26)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(201, 20)
        Me.ComboBox1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(330, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "中奖期数："
        '
        'ShujuTableAdapter
        '
        Me.ShujuTableAdapter.ClearBeforeFill = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(618, 23)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "显示本期结果"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(934, 358)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.B2)
        Me.Controls.Add(Me.B1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抽奖数据报表"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShujuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents B2 As System.Windows.Forms.Button
    Friend WithEvents B1 As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DbDataSet As 全能抽奖软件.dbDataSet
    Friend WithEvents ShujuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ShujuTableAdapter As 全能抽奖软件.dbDataSetTableAdapters.shujuTableAdapter
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Q0DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q11DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q4DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q10DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q7DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q3DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
