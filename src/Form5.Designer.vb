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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Q0DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q1DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q3DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q4DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q5DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q6DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q8DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q9DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q10DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q11DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Q7DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ShujuBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DbDataSet = New 全能转盘抽奖.dbDataSet()
        Me.B2 = New System.Windows.Forms.Button()
        Me.B1 = New System.Windows.Forms.Button()
        Me.ShujuTableAdapter = New 全能转盘抽奖.dbDataSetTableAdapters.shujuTableAdapter()
        Me.D3a = New System.Windows.Forms.DateTimePicker()
        Me.D3b = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShujuBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DbDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Q0DataGridViewTextBoxColumn, Me.Q1DataGridViewTextBoxColumn, Me.Q2DataGridViewTextBoxColumn, Me.Q3DataGridViewTextBoxColumn, Me.Q4DataGridViewTextBoxColumn, Me.Q5DataGridViewTextBoxColumn, Me.Q6DataGridViewTextBoxColumn, Me.Q8DataGridViewTextBoxColumn, Me.Q9DataGridViewTextBoxColumn, Me.Q10DataGridViewTextBoxColumn, Me.Q11DataGridViewTextBoxColumn, Me.Q7DataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.ShujuBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(12, 44)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowTemplate.Height = 23
        Me.DataGridView1.Size = New System.Drawing.Size(789, 272)
        Me.DataGridView1.TabIndex = 0
        '
        'Q0DataGridViewTextBoxColumn
        '
        Me.Q0DataGridViewTextBoxColumn.DataPropertyName = "Q0"
        Me.Q0DataGridViewTextBoxColumn.HeaderText = "序号"
        Me.Q0DataGridViewTextBoxColumn.Name = "Q0DataGridViewTextBoxColumn"
        Me.Q0DataGridViewTextBoxColumn.Width = 60
        '
        'Q1DataGridViewTextBoxColumn
        '
        Me.Q1DataGridViewTextBoxColumn.DataPropertyName = "Q1"
        Me.Q1DataGridViewTextBoxColumn.HeaderText = "奖项"
        Me.Q1DataGridViewTextBoxColumn.Name = "Q1DataGridViewTextBoxColumn"
        Me.Q1DataGridViewTextBoxColumn.Width = 120
        '
        'Q2DataGridViewTextBoxColumn
        '
        Me.Q2DataGridViewTextBoxColumn.DataPropertyName = "Q2"
        Me.Q2DataGridViewTextBoxColumn.HeaderText = "备注"
        Me.Q2DataGridViewTextBoxColumn.Name = "Q2DataGridViewTextBoxColumn"
        '
        'Q3DataGridViewTextBoxColumn
        '
        Me.Q3DataGridViewTextBoxColumn.DataPropertyName = "Q3"
        Me.Q3DataGridViewTextBoxColumn.HeaderText = "时间"
        Me.Q3DataGridViewTextBoxColumn.Name = "Q3DataGridViewTextBoxColumn"
        '
        'Q4DataGridViewTextBoxColumn
        '
        Me.Q4DataGridViewTextBoxColumn.DataPropertyName = "Q4"
        Me.Q4DataGridViewTextBoxColumn.HeaderText = "姓名"
        Me.Q4DataGridViewTextBoxColumn.Name = "Q4DataGridViewTextBoxColumn"
        '
        'Q5DataGridViewTextBoxColumn
        '
        Me.Q5DataGridViewTextBoxColumn.DataPropertyName = "Q5"
        Me.Q5DataGridViewTextBoxColumn.HeaderText = "手机号"
        Me.Q5DataGridViewTextBoxColumn.Name = "Q5DataGridViewTextBoxColumn"
        '
        'Q6DataGridViewTextBoxColumn
        '
        Me.Q6DataGridViewTextBoxColumn.DataPropertyName = "Q6"
        Me.Q6DataGridViewTextBoxColumn.HeaderText = "身份证号"
        Me.Q6DataGridViewTextBoxColumn.Name = "Q6DataGridViewTextBoxColumn"
        '
        'Q8DataGridViewTextBoxColumn
        '
        Me.Q8DataGridViewTextBoxColumn.DataPropertyName = "Q8"
        Me.Q8DataGridViewTextBoxColumn.HeaderText = "所在地"
        Me.Q8DataGridViewTextBoxColumn.Name = "Q8DataGridViewTextBoxColumn"
        '
        'Q9DataGridViewTextBoxColumn
        '
        Me.Q9DataGridViewTextBoxColumn.DataPropertyName = "Q9"
        Me.Q9DataGridViewTextBoxColumn.HeaderText = "生日"
        Me.Q9DataGridViewTextBoxColumn.Name = "Q9DataGridViewTextBoxColumn"
        '
        'Q10DataGridViewTextBoxColumn
        '
        Me.Q10DataGridViewTextBoxColumn.DataPropertyName = "Q10"
        Me.Q10DataGridViewTextBoxColumn.HeaderText = "性别"
        Me.Q10DataGridViewTextBoxColumn.Name = "Q10DataGridViewTextBoxColumn"
        '
        'Q11DataGridViewTextBoxColumn
        '
        Me.Q11DataGridViewTextBoxColumn.DataPropertyName = "Q11"
        Me.Q11DataGridViewTextBoxColumn.HeaderText = "年龄"
        Me.Q11DataGridViewTextBoxColumn.Name = "Q11DataGridViewTextBoxColumn"
        '
        'Q7DataGridViewTextBoxColumn
        '
        Me.Q7DataGridViewTextBoxColumn.DataPropertyName = "Q7"
        Me.Q7DataGridViewTextBoxColumn.HeaderText = "其他"
        Me.Q7DataGridViewTextBoxColumn.Name = "Q7DataGridViewTextBoxColumn"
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
        'B2
        '
        Me.B2.Location = New System.Drawing.Point(546, 7)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(105, 29)
        Me.B2.TabIndex = 1
        Me.B2.Text = "清除所选数据"
        Me.B2.UseVisualStyleBackColor = True
        '
        'B1
        '
        Me.B1.Location = New System.Drawing.Point(422, 7)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(108, 29)
        Me.B1.TabIndex = 2
        Me.B1.Text = "导出数据Excel"
        Me.B1.UseVisualStyleBackColor = True
        '
        'ShujuTableAdapter
        '
        Me.ShujuTableAdapter.ClearBeforeFill = True
        '
        'D3a
        '
        Me.D3a.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.D3a.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.D3a.Location = New System.Drawing.Point(15, 11)
        Me.D3a.Name = "D3a"
        Me.D3a.Size = New System.Drawing.Size(164, 21)
        Me.D3a.TabIndex = 3
        '
        'D3b
        '
        Me.D3b.CustomFormat = "yyyy-MM-dd HH:mm:ss"
        Me.D3b.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.D3b.Location = New System.Drawing.Point(185, 12)
        Me.D3b.Name = "D3b"
        Me.D3b.Size = New System.Drawing.Size(164, 21)
        Me.D3b.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(356, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(55, 29)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "检索"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(694, 7)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 29)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "清除所有数据"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Form5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(813, 358)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.D3b)
        Me.Controls.Add(Me.D3a)
        Me.Controls.Add(Me.B1)
        Me.Controls.Add(Me.B2)
        Me.Controls.Add(Me.DataGridView1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form5"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "抽奖数据报表"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShujuBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DbDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents B2 As System.Windows.Forms.Button
    Friend WithEvents B1 As System.Windows.Forms.Button
    Friend WithEvents DbDataSet As 全能转盘抽奖.dbDataSet
    Friend WithEvents ShujuBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ShujuTableAdapter As 全能转盘抽奖.dbDataSetTableAdapters.shujuTableAdapter
    Friend WithEvents Q0DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q1DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q2DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q3DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q4DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q5DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q6DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q8DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q9DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q10DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q11DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Q7DataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents D3a As System.Windows.Forms.DateTimePicker
    Friend WithEvents D3b As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
