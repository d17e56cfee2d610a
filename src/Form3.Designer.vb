<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
        Me.ZP1 = New System.Windows.Forms.PictureBox()
        Me.ZZ1 = New System.Windows.Forms.PictureBox()
        Me.BT1 = New System.Windows.Forms.Label()
        Me.BT2 = New System.Windows.Forms.Label()
        Me.LG1 = New System.Windows.Forms.PictureBox()
        Me.AN1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ZP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZZ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LG1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AN1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ZP1 转盘
        '
        Me.ZP1.BackColor = System.Drawing.Color.Transparent
        Me.ZP1.Controls.Add(Me.ZZ1)
        Me.ZP1.Location = New System.Drawing.Point(250, 150)
        Me.ZP1.Name = "ZP1"
        Me.ZP1.Size = New System.Drawing.Size(300, 300)
        Me.ZP1.TabIndex = 0
        Me.ZP1.TabStop = False
        '
        'ZZ1 指针
        '
        Me.ZZ1.BackColor = System.Drawing.Color.Transparent
        Me.ZZ1.Location = New System.Drawing.Point(87, 87)
        Me.ZZ1.Name = "ZZ1"
        Me.ZZ1.Size = New System.Drawing.Size(126, 126)
        Me.ZZ1.TabIndex = 0
        Me.ZZ1.TabStop = False
        '
        'BT1 主标题
        '
        Me.BT1.AutoSize = True
        Me.BT1.BackColor = System.Drawing.Color.Transparent
        Me.BT1.Font = New System.Drawing.Font("宋体", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BT1.Location = New System.Drawing.Point(300, 20)
        Me.BT1.Name = "BT1"
        Me.BT1.Visible = False
        '
        'BT2 副标题
        '
        Me.BT2.AutoSize = True
        Me.BT2.BackColor = System.Drawing.Color.Transparent
        Me.BT2.Font = New System.Drawing.Font("宋体", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BT2.Location = New System.Drawing.Point(300, 80)
        Me.BT2.Name = "BT2"
        Me.BT2.Visible = False
        '
        'LG1 Logo
        '
        Me.LG1.BackColor = System.Drawing.Color.Transparent
        Me.LG1.Location = New System.Drawing.Point(20, 20)
        Me.LG1.Name = "LG1"
        Me.LG1.Size = New System.Drawing.Size(100, 100)
        Me.LG1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LG1.TabStop = False
        Me.LG1.Visible = False
        '
        'AN1 抽奖按钮
        '
        Me.AN1.BackColor = System.Drawing.Color.Transparent
        Me.AN1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AN1.Location = New System.Drawing.Point(325, 480)
        Me.AN1.Name = "AN1"
        Me.AN1.Size = New System.Drawing.Size(150, 60)
        Me.AN1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.AN1.TabStop = False
        Me.AN1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Form3
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.AN1)
        Me.Controls.Add(Me.LG1)
        Me.Controls.Add(Me.BT2)
        Me.Controls.Add(Me.BT1)
        Me.Controls.Add(Me.ZP1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "全能转盘抽奖"
        CType(Me.ZP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZZ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LG1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AN1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ZP1 As System.Windows.Forms.PictureBox
    Friend WithEvents ZZ1 As System.Windows.Forms.PictureBox
    Friend WithEvents BT1 As System.Windows.Forms.Label
    Friend WithEvents BT2 As System.Windows.Forms.Label
    Friend WithEvents LG1 As System.Windows.Forms.PictureBox
    Friend WithEvents AN1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
