Partial Class FrmSetNonlinear
    Inherits System.Windows.Forms.Form

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Txtkpout As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Txtkdefec As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Txtstep As System.Windows.Forms.TextBox
    Friend WithEvents Txtarcmax As System.Windows.Forms.TextBox
    Friend WithEvents Txtarcmin As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Txtkpout = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Txtkdefec = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Txtstep = New System.Windows.Forms.TextBox
        Me.Txtarcmax = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Txtarcmin = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox10.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label35)
        Me.GroupBox10.Controls.Add(Me.Txtkpout)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.Txtkdefec)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.Txtstep)
        Me.GroupBox10.Controls.Add(Me.Txtarcmax)
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.Txtarcmin)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(4, -4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(264, 168)
        Me.GroupBox10.TabIndex = 59
        Me.GroupBox10.TabStop = False
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.Location = New System.Drawing.Point(4, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(120, 16)
        Me.Label35.TabIndex = 35
        Me.Label35.Text = "载荷放大系数"
        '
        'Txtkpout
        '
        Me.Txtkpout.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtkpout.Location = New System.Drawing.Point(156, 20)
        Me.Txtkpout.Name = "Txtkpout"
        Me.Txtkpout.Size = New System.Drawing.Size(96, 23)
        Me.Txtkpout.TabIndex = 34
        Me.Txtkpout.Text = ""
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.Location = New System.Drawing.Point(4, 52)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(120, 16)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "初始缺陷系数"
        '
        'Txtkdefec
        '
        Me.Txtkdefec.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtkdefec.Location = New System.Drawing.Point(156, 48)
        Me.Txtkdefec.Name = "Txtkdefec"
        Me.Txtkdefec.Size = New System.Drawing.Size(96, 23)
        Me.Txtkdefec.TabIndex = 34
        Me.Txtkdefec.Text = ""
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 80)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(120, 16)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "载荷步子步数"
        '
        'Txtstep
        '
        Me.Txtstep.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtstep.Location = New System.Drawing.Point(156, 76)
        Me.Txtstep.Name = "Txtstep"
        Me.Txtstep.Size = New System.Drawing.Size(96, 23)
        Me.Txtstep.TabIndex = 34
        Me.Txtstep.Text = ""
        '
        'Txtarcmax
        '
        Me.Txtarcmax.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtarcmax.Location = New System.Drawing.Point(156, 104)
        Me.Txtarcmax.Name = "Txtarcmax"
        Me.Txtarcmax.Size = New System.Drawing.Size(96, 23)
        Me.Txtarcmax.TabIndex = 34
        Me.Txtarcmax.Text = ""
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 108)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(120, 16)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "最大弧长"
        '
        'Txtarcmin
        '
        Me.Txtarcmin.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtarcmin.Location = New System.Drawing.Point(156, 132)
        Me.Txtarcmin.Name = "Txtarcmin"
        Me.Txtarcmin.Size = New System.Drawing.Size(96, 23)
        Me.Txtarcmin.TabIndex = 34
        Me.Txtarcmin.Text = ""
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.Location = New System.Drawing.Point(4, 136)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(120, 16)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "最小弧长"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(276, 124)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 32)
        Me.Button2.TabIndex = 60
        Me.Button2.Text = "确定"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(276, 88)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 32)
        Me.Button1.TabIndex = 60
        Me.Button1.Text = "取消"
        '
        'FrmSetNonlinear
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(360, 166)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.Button1)
        Me.MaximizeBox = False
        Me.Name = "FrmSetNonlinear"
        Me.Text = "非线性失稳计算设置"
        Me.GroupBox10.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
