Option Explicit On
Partial Class FrmTB
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

    '窗体重写 dispose 以清理组件列表。
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    '为 Windows 窗体设计器的必需
    Private components As System.ComponentModel.IContainer

    '注意：以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CobWindABC As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TxtWindP As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CobChangDi As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CobSeisDu As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtQG_SR As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtQG_T As System.Windows.Forms.TextBox
    Friend WithEvents TxtQG_H As System.Windows.Forms.TextBox
    Friend WithEvents TxtZT_N As System.Windows.Forms.TextBox
    Friend WithEvents TxtZT_R As System.Windows.Forms.TextBox
    Friend WithEvents TxtZT_T As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRou2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtKmat As System.Windows.Forms.TextBox
    Friend WithEvents Txtm5 As System.Windows.Forms.TextBox
    Friend WithEvents Txtm7 As System.Windows.Forms.TextBox
    Friend WithEvents TxtRou3 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtSnowP As System.Windows.Forms.TextBox
    Friend WithEvents CobJinYuan As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Txtlaganoff As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Txtdlagan As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RichResult As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtPd As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TxtPT As System.Windows.Forms.TextBox
    Friend WithEvents TxtQG_A As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtTB_T As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TxtTB_B As System.Windows.Forms.TextBox
    Friend WithEvents CobMeshGrid As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents TxtQG_CS As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmTB))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CobWindABC = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtWindP = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtSnowP = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CobSeisDu = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CobChangDi = New System.Windows.Forms.ComboBox
        Me.CobJinYuan = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtQG_SR = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtQG_T = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtQG_H = New System.Windows.Forms.TextBox
        Me.TxtZT_N = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtZT_R = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TxtZT_T = New System.Windows.Forms.TextBox
        Me.TxtQG_A = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Txtlaganoff = New System.Windows.Forms.TextBox
        Me.TxtTB_T = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TxtTB_B = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Txtdlagan = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.TxtRou2 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.TxtKmat = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Txtm5 = New System.Windows.Forms.TextBox
        Me.Txtm7 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.TxtRou3 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TxtPd = New System.Windows.Forms.TextBox
        Me.TxtPT = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.RichResult = New System.Windows.Forms.RichTextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.CobMeshGrid = New System.Windows.Forms.ComboBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.TxtQG_CS = New System.Windows.Forms.TextBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.CobWindABC)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.TxtWindP)
        Me.GroupBox4.Controls.Add(Me.Label23)
        Me.GroupBox4.Controls.Add(Me.TxtSnowP)
        Me.GroupBox4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(504, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(216, 108)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "风雪载荷数据"
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 52)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(108, 16)
        Me.Label25.TabIndex = 33
        Me.Label25.Text = "地面粗糙度类别"
        '
        'CobWindABC
        '
        Me.CobWindABC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobWindABC.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobWindABC.Items.AddRange(New Object() {"A", "B", "C"})
        Me.CobWindABC.Location = New System.Drawing.Point(116, 48)
        Me.CobWindABC.Name = "CobWindABC"
        Me.CobWindABC.Size = New System.Drawing.Size(92, 22)
        Me.CobWindABC.TabIndex = 32
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label24.Location = New System.Drawing.Point(8, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(92, 16)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "基本风压(Pa)"
        '
        'TxtWindP
        '
        Me.TxtWindP.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtWindP.Location = New System.Drawing.Point(116, 20)
        Me.TxtWindP.Name = "TxtWindP"
        Me.TxtWindP.Size = New System.Drawing.Size(88, 23)
        Me.TxtWindP.TabIndex = 30
        Me.TxtWindP.Text = ""
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 80)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(92, 16)
        Me.Label23.TabIndex = 31
        Me.Label23.Text = "基本雪压(Pa)"
        '
        'TxtSnowP
        '
        Me.TxtSnowP.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtSnowP.Location = New System.Drawing.Point(116, 76)
        Me.TxtSnowP.Name = "TxtSnowP"
        Me.TxtSnowP.Size = New System.Drawing.Size(88, 23)
        Me.TxtSnowP.TabIndex = 30
        Me.TxtSnowP.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CobSeisDu)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CobChangDi)
        Me.GroupBox1.Controls.Add(Me.CobJinYuan)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(504, 376)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(216, 116)
        Me.GroupBox1.TabIndex = 45
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "地震载荷数据"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "地震设防烈度"
        '
        'CobSeisDu
        '
        Me.CobSeisDu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobSeisDu.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobSeisDu.Items.AddRange(New Object() {"7度", "8度", "9度"})
        Me.CobSeisDu.Location = New System.Drawing.Point(116, 24)
        Me.CobSeisDu.Name = "CobSeisDu"
        Me.CobSeisDu.Size = New System.Drawing.Size(92, 22)
        Me.CobSeisDu.TabIndex = 30
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 16)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "场地土类别"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "设计地震分组"
        '
        'CobChangDi
        '
        Me.CobChangDi.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobChangDi.Location = New System.Drawing.Point(116, 84)
        Me.CobChangDi.Name = "CobChangDi"
        Me.CobChangDi.Size = New System.Drawing.Size(92, 22)
        Me.CobChangDi.TabIndex = 25
        '
        'CobJinYuan
        '
        Me.CobJinYuan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobJinYuan.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobJinYuan.Items.AddRange(New Object() {"近震", "远震"})
        Me.CobJinYuan.Location = New System.Drawing.Point(116, 56)
        Me.CobJinYuan.Name = "CobJinYuan"
        Me.CobJinYuan.Size = New System.Drawing.Size(92, 22)
        Me.CobJinYuan.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button1.Location = New System.Drawing.Point(776, 312)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 32)
        Me.Button1.TabIndex = 47
        Me.Button1.Text = "保存数据"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.TxtQG_SR)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TxtQG_T)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TxtQG_H)
        Me.GroupBox2.Controls.Add(Me.TxtZT_N)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TxtZT_R)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.TxtZT_T)
        Me.GroupBox2.Controls.Add(Me.TxtQG_A)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Txtlaganoff)
        Me.GroupBox2.Controls.Add(Me.TxtTB_T)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TxtTB_B)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Txtdlagan)
        Me.GroupBox2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(252, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 388)
        Me.GroupBox2.TabIndex = 48
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "几何数据"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 16)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "球罐内半径QG_SR(mm)"
        '
        'TxtQG_SR
        '
        Me.TxtQG_SR.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtQG_SR.Location = New System.Drawing.Point(168, 20)
        Me.TxtQG_SR.Name = "TxtQG_SR"
        Me.TxtQG_SR.Size = New System.Drawing.Size(68, 23)
        Me.TxtQG_SR.TabIndex = 34
        Me.TxtQG_SR.Text = ""
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 52)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(144, 16)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "球壳厚度QG_T(mm)"
        '
        'TxtQG_T
        '
        Me.TxtQG_T.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtQG_T.Location = New System.Drawing.Point(168, 48)
        Me.TxtQG_T.Name = "TxtQG_T"
        Me.TxtQG_T.Size = New System.Drawing.Size(68, 23)
        Me.TxtQG_T.TabIndex = 34
        Me.TxtQG_T.Text = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 80)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(144, 16)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "支柱总高度Ho(mm)"
        '
        'TxtQG_H
        '
        Me.TxtQG_H.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtQG_H.Location = New System.Drawing.Point(168, 76)
        Me.TxtQG_H.Name = "TxtQG_H"
        Me.TxtQG_H.Size = New System.Drawing.Size(68, 23)
        Me.TxtQG_H.TabIndex = 34
        Me.TxtQG_H.Text = ""
        '
        'TxtZT_N
        '
        Me.TxtZT_N.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtZT_N.Location = New System.Drawing.Point(168, 104)
        Me.TxtZT_N.Name = "TxtZT_N"
        Me.TxtZT_N.Size = New System.Drawing.Size(68, 23)
        Me.TxtZT_N.TabIndex = 34
        Me.TxtZT_N.Text = ""
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(144, 16)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "支柱数量ZT_N(根)"
        '
        'TxtZT_R
        '
        Me.TxtZT_R.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtZT_R.Location = New System.Drawing.Point(168, 132)
        Me.TxtZT_R.Name = "TxtZT_R"
        Me.TxtZT_R.Size = New System.Drawing.Size(68, 23)
        Me.TxtZT_R.TabIndex = 34
        Me.TxtZT_R.Text = ""
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 16)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "支柱外半径ZT_R(mm)"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 16)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "支柱厚度ZT_T(mm)"
        '
        'TxtZT_T
        '
        Me.TxtZT_T.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtZT_T.Location = New System.Drawing.Point(168, 160)
        Me.TxtZT_T.Name = "TxtZT_T"
        Me.TxtZT_T.Size = New System.Drawing.Size(68, 23)
        Me.TxtZT_T.TabIndex = 34
        Me.TxtZT_T.Text = ""
        '
        'TxtQG_A
        '
        Me.TxtQG_A.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtQG_A.Location = New System.Drawing.Point(168, 188)
        Me.TxtQG_A.Name = "TxtQG_A"
        Me.TxtQG_A.Size = New System.Drawing.Size(68, 23)
        Me.TxtQG_A.TabIndex = 34
        Me.TxtQG_A.Text = ""
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 192)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 16)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "U形柱高度H(mm)"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 220)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "距离L1(mm)"
        '
        'Txtlaganoff
        '
        Me.Txtlaganoff.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtlaganoff.Location = New System.Drawing.Point(168, 216)
        Me.Txtlaganoff.Name = "Txtlaganoff"
        Me.Txtlaganoff.Size = New System.Drawing.Size(68, 23)
        Me.Txtlaganoff.TabIndex = 34
        Me.Txtlaganoff.Text = ""
        '
        'TxtTB_T
        '
        Me.TxtTB_T.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTB_T.Location = New System.Drawing.Point(168, 244)
        Me.TxtTB_T.Name = "TxtTB_T"
        Me.TxtTB_T.Size = New System.Drawing.Size(68, 23)
        Me.TxtTB_T.TabIndex = 34
        Me.TxtTB_T.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 248)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 16)
        Me.Label5.TabIndex = 35
        Me.Label5.Text = "托板厚度t1(mm)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 276)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(144, 16)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "托板宽度W(mm)"
        '
        'TxtTB_B
        '
        Me.TxtTB_B.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtTB_B.Location = New System.Drawing.Point(168, 272)
        Me.TxtTB_B.Name = "TxtTB_B"
        Me.TxtTB_B.Size = New System.Drawing.Size(68, 23)
        Me.TxtTB_B.TabIndex = 34
        Me.TxtTB_B.Text = ""
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label27.Location = New System.Drawing.Point(12, 304)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(144, 16)
        Me.Label27.TabIndex = 35
        Me.Label27.Text = "拉杆直径d(mm)"
        '
        'Txtdlagan
        '
        Me.Txtdlagan.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtdlagan.Location = New System.Drawing.Point(168, 300)
        Me.Txtdlagan.Name = "Txtdlagan"
        Me.Txtdlagan.Size = New System.Drawing.Size(68, 23)
        Me.Txtdlagan.TabIndex = 34
        Me.Txtdlagan.Text = ""
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button2.Location = New System.Drawing.Point(776, 356)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 32)
        Me.Button2.TabIndex = 47
        Me.Button2.Text = "确定计算"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.TxtRou2)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.TxtKmat)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.Txtm5)
        Me.GroupBox3.Controls.Add(Me.Txtm7)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.TxtRou3)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.TxtPd)
        Me.GroupBox3.Controls.Add(Me.TxtPT)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(504, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(244, 252)
        Me.GroupBox3.TabIndex = 49
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "设计参数"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(144, 16)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "物料密度(Kg/m3)"
        '
        'TxtRou2
        '
        Me.TxtRou2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtRou2.Location = New System.Drawing.Point(168, 20)
        Me.TxtRou2.Name = "TxtRou2"
        Me.TxtRou2.Size = New System.Drawing.Size(68, 23)
        Me.TxtRou2.TabIndex = 34
        Me.TxtRou2.Text = ""
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 52)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(144, 16)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "充装系数"
        '
        'TxtKmat
        '
        Me.TxtKmat.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtKmat.Location = New System.Drawing.Point(168, 48)
        Me.TxtKmat.Name = "TxtKmat"
        Me.TxtKmat.Size = New System.Drawing.Size(68, 23)
        Me.TxtKmat.TabIndex = 34
        Me.TxtKmat.Text = ""
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 80)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 16)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "保温层质量(Kg)"
        '
        'Txtm5
        '
        Me.Txtm5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtm5.Location = New System.Drawing.Point(168, 76)
        Me.Txtm5.Name = "Txtm5"
        Me.Txtm5.Size = New System.Drawing.Size(68, 23)
        Me.Txtm5.TabIndex = 34
        Me.Txtm5.Text = ""
        '
        'Txtm7
        '
        Me.Txtm7.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Txtm7.Location = New System.Drawing.Point(168, 104)
        Me.Txtm7.Name = "Txtm7"
        Me.Txtm7.Size = New System.Drawing.Size(68, 23)
        Me.Txtm7.TabIndex = 34
        Me.Txtm7.Text = ""
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 108)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(144, 16)
        Me.Label18.TabIndex = 35
        Me.Label18.Text = "附件质量(Kg)"
        '
        'TxtRou3
        '
        Me.TxtRou3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtRou3.Location = New System.Drawing.Point(168, 132)
        Me.TxtRou3.Name = "TxtRou3"
        Me.TxtRou3.Size = New System.Drawing.Size(68, 23)
        Me.TxtRou3.TabIndex = 34
        Me.TxtRou3.Text = ""
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label19.Location = New System.Drawing.Point(12, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(144, 16)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "试验液体密度(Kg/m3)"
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label20.Location = New System.Drawing.Point(12, 168)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(144, 16)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "设计压力(MPa)"
        '
        'TxtPd
        '
        Me.TxtPd.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtPd.Location = New System.Drawing.Point(168, 164)
        Me.TxtPd.Name = "TxtPd"
        Me.TxtPd.Size = New System.Drawing.Size(68, 23)
        Me.TxtPd.TabIndex = 34
        Me.TxtPd.Text = ""
        '
        'TxtPT
        '
        Me.TxtPT.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtPT.Location = New System.Drawing.Point(168, 192)
        Me.TxtPT.Name = "TxtPT"
        Me.TxtPT.Size = New System.Drawing.Size(68, 23)
        Me.TxtPT.TabIndex = 34
        Me.TxtPT.Text = ""
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label21.Location = New System.Drawing.Point(12, 196)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(144, 16)
        Me.Label21.TabIndex = 35
        Me.Label21.Text = "液压试验压力(MPa)"
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label22.Location = New System.Drawing.Point(12, 224)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(144, 16)
        Me.Label22.TabIndex = 35
        Me.Label22.Text = "球罐内半径QG_SR(mm)"
        Me.Label22.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(168, 220)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(68, 23)
        Me.TextBox10.TabIndex = 34
        Me.TextBox10.Text = ""
        Me.TextBox10.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(252, 488)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button3.Location = New System.Drawing.Point(776, 268)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 32)
        Me.Button3.TabIndex = 47
        Me.Button3.Text = "打开数据"
        '
        'RichResult
        '
        Me.RichResult.Location = New System.Drawing.Point(752, 12)
        Me.RichResult.Name = "RichResult"
        Me.RichResult.Size = New System.Drawing.Size(212, 244)
        Me.RichResult.TabIndex = 51
        Me.RichResult.Text = ""
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.CobMeshGrid)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.TxtQG_CS)
        Me.GroupBox5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(252, 396)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(244, 96)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "网格控制"
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label28.Location = New System.Drawing.Point(12, 27)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(140, 16)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "支撑连接处疏密程度"
        '
        'CobMeshGrid
        '
        Me.CobMeshGrid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CobMeshGrid.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.CobMeshGrid.Items.AddRange(New Object() {"疏", "密"})
        Me.CobMeshGrid.Location = New System.Drawing.Point(168, 23)
        Me.CobMeshGrid.Name = "CobMeshGrid"
        Me.CobMeshGrid.Size = New System.Drawing.Size(68, 22)
        Me.CobMeshGrid.TabIndex = 36
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label29.Location = New System.Drawing.Point(12, 55)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(120, 16)
        Me.Label29.TabIndex = 35
        Me.Label29.Text = "球壳厚度划分数"
        '
        'TxtQG_CS
        '
        Me.TxtQG_CS.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.TxtQG_CS.Location = New System.Drawing.Point(168, 51)
        Me.TxtQG_CS.Name = "TxtQG_CS"
        Me.TxtQG_CS.Size = New System.Drawing.Size(68, 23)
        Me.TxtQG_CS.TabIndex = 34
        Me.TxtQG_CS.Text = "2"
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button4.Location = New System.Drawing.Point(776, 400)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 32)
        Me.Button4.TabIndex = 47
        Me.Button4.Text = "导ANSYS"
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button5.Location = New System.Drawing.Point(776, 444)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 32)
        Me.Button5.TabIndex = 47
        Me.Button5.Text = "返回"
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Button6.Location = New System.Drawing.Point(872, 392)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(84, 48)
        Me.Button6.TabIndex = 47
        Me.Button6.Text = "导ANSYS(1/2N)"
        '
        'FrmTB
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(968, 494)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.RichResult)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.MaximizeBox = False
        Me.Name = "FrmTB"
        Me.Text = "托板结构球罐"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
