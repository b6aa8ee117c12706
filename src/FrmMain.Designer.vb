Partial Class FrmMain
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


    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PicZL As System.Windows.Forms.PictureBox
    Friend WithEvents PicUZ As System.Windows.Forms.PictureBox
    Friend WithEvents BtnUZ As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BtnReg As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnShell As System.Windows.Forms.Button
    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents BtnHead As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmMain))
        Me.Label1 = New System.Windows.Forms.Label
        Me.PicZL = New System.Windows.Forms.PictureBox
        Me.PicUZ = New System.Windows.Forms.PictureBox
        Me.BtnUZ = New System.Windows.Forms.Button
        Me.BtnClose = New System.Windows.Forms.Button
        Me.BtnReg = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.BtnShell = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.BtnHead = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("隶书", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(60, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(828, 50)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "欢迎使用设备大开孔稳定性分析系统"
        '
        'PicZL
        '
        Me.PicZL.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicZL.Image = CType(resources.GetObject("PicZL.Image"), System.Drawing.Image)
        Me.PicZL.Location = New System.Drawing.Point(28, 72)
        Me.PicZL.Name = "PicZL"
        Me.PicZL.Size = New System.Drawing.Size(232, 240)
        Me.PicZL.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicZL.TabIndex = 51
        Me.PicZL.TabStop = False
        '
        'PicUZ
        '
        Me.PicUZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicUZ.Image = CType(resources.GetObject("PicUZ.Image"), System.Drawing.Image)
        Me.PicUZ.Location = New System.Drawing.Point(268, 72)
        Me.PicUZ.Name = "PicUZ"
        Me.PicUZ.Size = New System.Drawing.Size(296, 240)
        Me.PicUZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicUZ.TabIndex = 55
        Me.PicUZ.TabStop = False
        '
        'BtnUZ
        '
        Me.BtnUZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnUZ.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnUZ.Location = New System.Drawing.Point(344, 324)
        Me.BtnUZ.Name = "BtnUZ"
        Me.BtnUZ.Size = New System.Drawing.Size(148, 36)
        Me.BtnUZ.TabIndex = 52
        Me.BtnUZ.Text = "锥壳开孔"
        '
        'BtnClose
        '
        Me.BtnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnClose.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnClose.Location = New System.Drawing.Point(816, 380)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(116, 36)
        Me.BtnClose.TabIndex = 52
        Me.BtnClose.Text = "退出"
        '
        'BtnReg
        '
        Me.BtnReg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnReg.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnReg.Location = New System.Drawing.Point(360, 68)
        Me.BtnReg.Name = "BtnReg"
        Me.BtnReg.Size = New System.Drawing.Size(148, 36)
        Me.BtnReg.TabIndex = 56
        Me.BtnReg.Text = "注册"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(784, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 36)
        Me.Button1.TabIndex = 52
        Me.Button1.Text = "接口"
        Me.Button1.Visible = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(836, 312)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(72, 32)
        Me.RichTextBox1.TabIndex = 57
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(784, 264)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(148, 36)
        Me.Button2.TabIndex = 52
        Me.Button2.Text = "报告"
        Me.Button2.Visible = False
        '
        'BtnShell
        '
        Me.BtnShell.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnShell.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnShell.Location = New System.Drawing.Point(68, 324)
        Me.BtnShell.Name = "BtnShell"
        Me.BtnShell.Size = New System.Drawing.Size(148, 36)
        Me.BtnShell.TabIndex = 52
        Me.BtnShell.Text = "柱壳开孔"
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(576, 108)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(296, 204)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'BtnHead
        '
        Me.BtnHead.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnHead.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnHead.Location = New System.Drawing.Point(640, 324)
        Me.BtnHead.Name = "BtnHead"
        Me.BtnHead.Size = New System.Drawing.Size(148, 36)
        Me.BtnHead.TabIndex = 52
        Me.BtnHead.Text = "椭圆封头开孔"
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(940, 426)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.BtnReg)
        Me.Controls.Add(Me.PicUZ)
        Me.Controls.Add(Me.PicZL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BtnUZ)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.BtnShell)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BtnHead)
        Me.Name = "FrmMain"
        Me.Text = "设备大开孔稳定性分析系统"
        Me.ResumeLayout(False)

    End Sub

End Class
