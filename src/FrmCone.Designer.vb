Partial Class FrmCone
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PicUZ As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TxtdnB As System.Windows.Forms.TextBox
    Friend WithEvents TxtTshxia As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtHxia As System.Windows.Forms.TextBox
    Friend WithEvents TxtdnS As System.Windows.Forms.TextBox
    Friend WithEvents TxtTshshang As System.Windows.Forms.TextBox
    Friend WithEvents TxtHshang As System.Windows.Forms.TextBox
    Friend WithEvents TxtTshcone As System.Windows.Forms.TextBox
    Friend WithEvents TxtHztube As System.Windows.Forms.TextBox
    Friend WithEvents Txtdto As System.Windows.Forms.TextBox
    Friend WithEvents TxtTtube As System.Windows.Forms.TextBox
    Friend WithEvents TxtLtube As System.Windows.Forms.TextBox
    Friend WithEvents TxtTheta As System.Windows.Forms.TextBox
    Friend WithEvents TxtAngcone As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtTemp As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TxtPout As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents CobMatShell As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CobMatTube As System.Windows.Forms.ComboBox
    Friend WithEvents TxtEshell As System.Windows.Forms.TextBox
    Friend WithEvents TxtEtube As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents BtnSafety As System.Windows.Forms.Button
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmCone))
        Me.PicUZ = New System.Windows.Forms.PictureBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.TxtdnB = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.TxtTshxia = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.TxtHxia = New System.Windows.Forms.TextBox
        Me.TxtdnS = New System.Windows.Forms.TextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.TxtTshshang = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.TxtHshang = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtTshcone = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtHztube = New System.Windows.Forms.TextBox
        Me.Txtdto = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TxtTtube = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtLtube = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtTheta = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtAngcone = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTemp = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TxtPout = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtEshell = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.CobMatShell = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtEtube = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CobMatTube = New System.Windows.Forms.ComboBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.BtnSafety = New System.Windows.Forms.Button
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicUZ
        '
        Me.PicUZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PicUZ.Image = CType(resources.GetObject("PicUZ.Image"), System.Drawing.Image)
        Me.PicUZ.Location = New System.Drawing.Point(4, 4)
        Me.PicUZ.Name = "PicUZ"
        Me.PicUZ.Size = New System.Drawing.Size(324, 288)
        Me.PicUZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicUZ.TabIndex = 56
        Me.PicUZ.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label35)
        Me.GroupBox10.Controls.Add(Me.TxtdnB)
        Me.GroupBox10.Controls.Add(Me.Label36)
        Me.GroupBox10.Controls.Add(Me.TxtTshxia)
        Me.GroupBox10.Controls.Add(Me.Label40)
        Me.GroupBox10.Controls.Add(Me.TxtHxia)
        Me.GroupBox10.Controls.Add(Me.TxtdnS)
        Me.GroupBox10.Controls.Add(Me.Label41)
        Me.GroupBox10.Controls.Add(Me.TxtTshshang)
        Me.GroupBox10.Controls.Add(Me.Label42)
        Me.GroupBox10.Controls.Add(Me.Label43)
        Me.GroupBox10.Controls.Add(Me.TxtHshang)
        Me.GroupBox10.Controls.Add(Me.Label5)
        Me.GroupBox10.Controls.Add(Me.TxtTshcone)
        Me.GroupBox10.Controls.Add(Me.Label6)
        Me.GroupBox10.Controls.Add(Me.TxtHztube)
        Me.GroupBox10.Controls.Add(Me.Txtdto)
        Me.GroupBox10.Controls.Add(Me.Label14)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.TxtTtube)
        Me.GroupBox10.Controls.Add(Me.Label20)
        Me.GroupBox10.Controls.Add(Me.TxtLtube)
        Me.GroupBox10.Controls.Add(Me.Label1)
        Me.GroupBox10.Controls.Add(Me.TxtTheta)
        Me.GroupBox10.Controls.Add(Me.Label2)
        Me.GroupBox10.Controls.Add(Me.TxtAngcone)
        Me.GroupBox10.Controls.Add(Me.Button6)
        Me.GroupBox10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(336, 4)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(264, 388)
        Me.GroupBox10.TabIndex = 58
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "几何参数"
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label35.Location = New System.Drawing.Point(4, 24)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(160, 16)
        Me.Label35.TabIndex = 35
        Me.Label35.Text = "锥壳大端直径 DN1(mm)"
        '
        'TxtdnB
        '
        Me.TxtdnB.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtdnB.Location = New System.Drawing.Point(184, 20)
        Me.TxtdnB.Name = "TxtdnB"
        Me.TxtdnB.Size = New System.Drawing.Size(68, 23)
        Me.TxtdnB.TabIndex = 34
        Me.TxtdnB.Text = ""
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label36.Location = New System.Drawing.Point(4, 52)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(160, 16)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "大端筒体厚度 Ts1(mm)"
        '
        'TxtTshxia
        '
        Me.TxtTshxia.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTshxia.Location = New System.Drawing.Point(184, 48)
        Me.TxtTshxia.Name = "TxtTshxia"
        Me.TxtTshxia.Size = New System.Drawing.Size(68, 23)
        Me.TxtTshxia.TabIndex = 34
        Me.TxtTshxia.Text = ""
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label40.Location = New System.Drawing.Point(4, 80)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(160, 16)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "大端筒体长度 H1(mm)"
        '
        'TxtHxia
        '
        Me.TxtHxia.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtHxia.Location = New System.Drawing.Point(184, 76)
        Me.TxtHxia.Name = "TxtHxia"
        Me.TxtHxia.Size = New System.Drawing.Size(68, 23)
        Me.TxtHxia.TabIndex = 34
        Me.TxtHxia.Text = ""
        '
        'TxtdnS
        '
        Me.TxtdnS.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtdnS.Location = New System.Drawing.Point(184, 104)
        Me.TxtdnS.Name = "TxtdnS"
        Me.TxtdnS.Size = New System.Drawing.Size(68, 23)
        Me.TxtdnS.TabIndex = 34
        Me.TxtdnS.Text = ""
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label41.Location = New System.Drawing.Point(4, 108)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 16)
        Me.Label41.TabIndex = 35
        Me.Label41.Text = "锥壳小端直径 DN2(mm)"
        '
        'TxtTshshang
        '
        Me.TxtTshshang.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTshshang.Location = New System.Drawing.Point(184, 132)
        Me.TxtTshshang.Name = "TxtTshshang"
        Me.TxtTshshang.Size = New System.Drawing.Size(68, 23)
        Me.TxtTshshang.TabIndex = 34
        Me.TxtTshshang.Text = ""
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label42.Location = New System.Drawing.Point(4, 136)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(160, 16)
        Me.Label42.TabIndex = 35
        Me.Label42.Text = "小端筒体厚度 Ts2(mm)"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label43.Location = New System.Drawing.Point(4, 164)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(160, 16)
        Me.Label43.TabIndex = 35
        Me.Label43.Text = "小端筒体长度 H2(mm)"
        '
        'TxtHshang
        '
        Me.TxtHshang.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtHshang.Location = New System.Drawing.Point(184, 160)
        Me.TxtHshang.Name = "TxtHshang"
        Me.TxtHshang.Size = New System.Drawing.Size(68, 23)
        Me.TxtHshang.TabIndex = 34
        Me.TxtHshang.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 192)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 16)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "锥壳厚度 Tc(mm)"
        '
        'TxtTshcone
        '
        Me.TxtTshcone.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTshcone.Location = New System.Drawing.Point(184, 188)
        Me.TxtTshcone.Name = "TxtTshcone"
        Me.TxtTshcone.Size = New System.Drawing.Size(68, 23)
        Me.TxtTshcone.TabIndex = 34
        Me.TxtTshcone.Text = ""
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(4, 220)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 16)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "接管定位高度 Ht(mm)"
        '
        'TxtHztube
        '
        Me.TxtHztube.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtHztube.Location = New System.Drawing.Point(184, 216)
        Me.TxtHztube.Name = "TxtHztube"
        Me.TxtHztube.Size = New System.Drawing.Size(68, 23)
        Me.TxtHztube.TabIndex = 34
        Me.TxtHztube.Text = ""
        '
        'Txtdto
        '
        Me.Txtdto.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtdto.Location = New System.Drawing.Point(184, 244)
        Me.Txtdto.Name = "Txtdto"
        Me.Txtdto.Size = New System.Drawing.Size(68, 23)
        Me.Txtdto.TabIndex = 34
        Me.Txtdto.Text = ""
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label14.Location = New System.Drawing.Point(4, 248)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(152, 16)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "接管外径 dt(mm)"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.Location = New System.Drawing.Point(4, 276)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(152, 16)
        Me.Label28.TabIndex = 35
        Me.Label28.Text = "接管壁厚 Tt(mm)"
        '
        'TxtTtube
        '
        Me.TxtTtube.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTtube.Location = New System.Drawing.Point(184, 272)
        Me.TxtTtube.Name = "TxtTtube"
        Me.TxtTtube.Size = New System.Drawing.Size(68, 23)
        Me.TxtTtube.TabIndex = 34
        Me.TxtTtube.Text = ""
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(4, 304)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(152, 16)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "接管伸出高度 Lt(mm)"
        '
        'TxtLtube
        '
        Me.TxtLtube.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtLtube.Location = New System.Drawing.Point(184, 300)
        Me.TxtLtube.Name = "TxtLtube"
        Me.TxtLtube.Size = New System.Drawing.Size(68, 23)
        Me.TxtLtube.TabIndex = 34
        Me.TxtLtube.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 332)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "接管夹角 α(°)"
        '
        'TxtTheta
        '
        Me.TxtTheta.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTheta.Location = New System.Drawing.Point(184, 328)
        Me.TxtTheta.Name = "TxtTheta"
        Me.TxtTheta.Size = New System.Drawing.Size(68, 23)
        Me.TxtTheta.TabIndex = 34
        Me.TxtTheta.Text = ""
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 360)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 16)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "锥壳半锥角 β(°)"
        '
        'TxtAngcone
        '
        Me.TxtAngcone.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtAngcone.Location = New System.Drawing.Point(184, 356)
        Me.TxtAngcone.Name = "TxtAngcone"
        Me.TxtAngcone.Size = New System.Drawing.Size(68, 23)
        Me.TxtAngcone.TabIndex = 34
        Me.TxtAngcone.Text = ""
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(140, 356)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 24)
        Me.Button6.TabIndex = 74
        Me.Button6.Text = "?"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(772, 308)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 32)
        Me.Button2.TabIndex = 59
        Me.Button2.Text = "确定计算"
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(772, 268)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 32)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "保存数据"
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.Location = New System.Drawing.Point(772, 228)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 32)
        Me.Button3.TabIndex = 60
        Me.Button3.Text = "打开数据"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label3)
        Me.GroupBox17.Controls.Add(Me.TxtTemp)
        Me.GroupBox17.Controls.Add(Me.Label21)
        Me.GroupBox17.Controls.Add(Me.TxtPout)
        Me.GroupBox17.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(72, 308)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(244, 80)
        Me.GroupBox17.TabIndex = 4
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "设计参数"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 16)
        Me.Label3.TabIndex = 81
        Me.Label3.Text = "设计温度 T(℃)"
        '
        'TxtTemp
        '
        Me.TxtTemp.Location = New System.Drawing.Point(168, 48)
        Me.TxtTemp.Name = "TxtTemp"
        Me.TxtTemp.Size = New System.Drawing.Size(68, 23)
        Me.TxtTemp.TabIndex = 26
        Me.TxtTemp.Text = ""
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(116, 16)
        Me.Label21.TabIndex = 73
        Me.Label21.Text = "设计外压 Po(MPa)"
        '
        'TxtPout
        '
        Me.TxtPout.Location = New System.Drawing.Point(168, 20)
        Me.TxtPout.Name = "TxtPout"
        Me.TxtPout.Size = New System.Drawing.Size(68, 23)
        Me.TxtPout.TabIndex = 22
        Me.TxtPout.Text = ""
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(340, 396)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(100, 32)
        Me.Button4.TabIndex = 59
        Me.Button4.Text = "非线性设置"
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.Location = New System.Drawing.Point(772, 348)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 32)
        Me.Button5.TabIndex = 62
        Me.Button5.Text = "生成报告"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.TxtEshell)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.CobMatShell)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(608, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(244, 80)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "壳体材料数据"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(8, 52)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(112, 16)
        Me.Label24.TabIndex = 79
        Me.Label24.Text = "弹性模量(MPa)"
        '
        'TxtEshell
        '
        Me.TxtEshell.Location = New System.Drawing.Point(168, 48)
        Me.TxtEshell.Name = "TxtEshell"
        Me.TxtEshell.Size = New System.Drawing.Size(68, 23)
        Me.TxtEshell.TabIndex = 25
        Me.TxtEshell.Text = ""
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(8, 24)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(96, 16)
        Me.Label26.TabIndex = 71
        Me.Label26.Text = "壳体材料"
        '
        'CobMatShell
        '
        Me.CobMatShell.Location = New System.Drawing.Point(112, 20)
        Me.CobMatShell.Name = "CobMatShell"
        Me.CobMatShell.Size = New System.Drawing.Size(128, 22)
        Me.CobMatShell.TabIndex = 21
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TxtEtube)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.CobMatTube)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(608, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 80)
        Me.GroupBox2.TabIndex = 73
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "壳体材料数据"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 16)
        Me.Label4.TabIndex = 79
        Me.Label4.Text = "弹性模量(MPa)"
        '
        'TxtEtube
        '
        Me.TxtEtube.Location = New System.Drawing.Point(168, 48)
        Me.TxtEtube.Name = "TxtEtube"
        Me.TxtEtube.Size = New System.Drawing.Size(68, 23)
        Me.TxtEtube.TabIndex = 25
        Me.TxtEtube.Text = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 71
        Me.Label7.Text = "接管材料"
        '
        'CobMatTube
        '
        Me.CobMatTube.Location = New System.Drawing.Point(112, 20)
        Me.CobMatTube.Name = "CobMatTube"
        Me.CobMatTube.Size = New System.Drawing.Size(128, 22)
        Me.CobMatTube.TabIndex = 21
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button7.Location = New System.Drawing.Point(772, 388)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 32)
        Me.Button7.TabIndex = 59
        Me.Button7.Text = "返回"
        '
        'BtnSafety
        '
        Me.BtnSafety.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSafety.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnSafety.Location = New System.Drawing.Point(500, 396)
        Me.BtnSafety.Name = "BtnSafety"
        Me.BtnSafety.Size = New System.Drawing.Size(100, 32)
        Me.BtnSafety.TabIndex = 75
        Me.BtnSafety.Text = "安全系数设置"
        '
        'FrmCone
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 16)
        Me.ClientSize = New System.Drawing.Size(864, 434)
        Me.Controls.Add(Me.BtnSafety)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox17)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox10)
        Me.Controls.Add(Me.PicUZ)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button7)
        Me.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.MaximizeBox = False
        Me.Name = "FrmCone"
        Me.Text = "锥壳大开孔稳定性分析"
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
