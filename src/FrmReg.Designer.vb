<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmReg
#Region "Windows 窗体设计器生成的代码 "

    '窗体重写 Dispose，以清理组件列表。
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.bnSubmitMima = New System.Windows.Forms.Button
        Me.txtbxMima = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtbxHarddiskID = New System.Windows.Forms.TextBox
        Me.richtxtReg = New System.Windows.Forms.RichTextBox
        Me.SuspendLayout()
        '
        'bnSubmitMima
        '
        Me.bnSubmitMima.BackColor = System.Drawing.Color.Transparent
        Me.bnSubmitMima.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bnSubmitMima.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.bnSubmitMima.Location = New System.Drawing.Point(424, 72)
        Me.bnSubmitMima.Name = "bnSubmitMima"
        Me.bnSubmitMima.Size = New System.Drawing.Size(104, 32)
        Me.bnSubmitMima.TabIndex = 15
        Me.bnSubmitMima.Text = "注册"
        '
        'txtbxMima
        '
        Me.txtbxMima.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbxMima.Location = New System.Drawing.Point(136, 72)
        Me.txtbxMima.Name = "txtbxMima"
        Me.txtbxMima.Size = New System.Drawing.Size(264, 29)
        Me.txtbxMima.TabIndex = 14
        Me.txtbxMima.Text = ""
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 32)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "注册密码"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 32)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "用户序列号"
        '
        'txtbxHarddiskID
        '
        Me.txtbxHarddiskID.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtbxHarddiskID.Location = New System.Drawing.Point(136, 16)
        Me.txtbxHarddiskID.Name = "txtbxHarddiskID"
        Me.txtbxHarddiskID.ReadOnly = True
        Me.txtbxHarddiskID.Size = New System.Drawing.Size(264, 29)
        Me.txtbxHarddiskID.TabIndex = 11
        Me.txtbxHarddiskID.Text = ""
        '
        'richtxtReg
        '
        Me.richtxtReg.Font = New System.Drawing.Font("宋体", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.richtxtReg.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.richtxtReg.Location = New System.Drawing.Point(8, 120)
        Me.richtxtReg.Name = "richtxtReg"
        Me.richtxtReg.ReadOnly = True
        Me.richtxtReg.Size = New System.Drawing.Size(512, 200)
        Me.richtxtReg.TabIndex = 16
        Me.richtxtReg.Text = ""
        '
        'FrmReg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(536, 342)
        Me.Controls.Add(Me.richtxtReg)
        Me.Controls.Add(Me.bnSubmitMima)
        Me.Controls.Add(Me.txtbxMima)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtbxHarddiskID)
        Me.Name = "FrmReg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "快开法兰结构应力分析系统--注册"
        Me.ResumeLayout(False)

    End Sub
#End Region

    Friend WithEvents bnSubmitMima As System.Windows.Forms.Button
    Friend WithEvents txtbxMima As System.Windows.Forms.TextBox
    Friend WithEvents richtxtReg As System.Windows.Forms.RichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtbxHarddiskID As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
