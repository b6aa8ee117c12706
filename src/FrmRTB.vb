' Computes the derived masses, natural period, seismic, wind and snow equivalents for a spherical
' tank on columns from the form's inputs, then writes command and data files for a finite-element
' run. Button2 is the calculation: it parses the text boxes into module-level variables, prints
' intermediate results to RichResult, fills TxtmA and enables Button4 and Button6. Those two
' export handlers read the same module-level values together with the current control texts, so
' they only work after a completed calculation. Loading a file or accepting a suggested height
' disables them again. Button1 and Button3 save and restore the raw control texts in one fixed
' line order.
Imports System.IO
Imports System.Math

Partial Public Class FrmRTB

    '该类为 Windows 窗体设计器所必需的
    Public Sub New()
        MyBase.New()

        'Windows 窗体设计器需要此调用
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加所有初始化代码
    End Sub

    ''' <summary>
    ''' Centers the form, fixes part of the tab order, fills the site-category list and locks it to
    ''' its entries, and preselects a mesh option. Both export buttons start disabled because no
    ''' calculation has run yet.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Scr As System.Windows.Forms.Screen

        Scr = System.Windows.Forms.Screen.PrimaryScreen
        ' Left and Top are Integer properties, so the Double quotient is rounded on assignment;
        ' e.g. a working-area right edge of 1920 and a width of 800 give 560.
        Me.Left = (Scr.WorkingArea.Right - Me.Width) / 2
        Me.Top = (Scr.WorkingArea.Bottom - Me.Height) / 2

        ' Only these five controls get explicit tab positions; index 4 is left to whatever the
        ' designer assigned.
        TxtWindP.TabIndex = 0
        CobWindABC.TabIndex = 1
        CobSeisDu.TabIndex = 2
        CobJinYuan.TabIndex = 3
        CobChangDi.TabIndex = 5

        ' With DropDownList set below, the user can only pick one of these four texts, so the
        ' site-category Select Case in Button2 matches unless nothing has been picked yet, when
        ' Text is empty.
        CobChangDi.Items.Add("Ⅰ类")
        CobChangDi.Items.Add("Ⅱ类")
        CobChangDi.Items.Add("Ⅲ类")
        CobChangDi.Items.Add("Ⅳ类")
        CobChangDi.DropDownStyle = ComboBoxStyle.DropDownList

        ' Index 2 is the list's third entry; its text decides which mesh factors Button2 writes
        ' into str1 to str3.
        CobMeshGrid.SelectedIndex = 2

        Button4.Enabled = False
        Button6.Enabled = False
    End Sub

    ''' <summary>
    ''' Calculation pass. It reads every input, offers to replace heights that are too tall, then
    ''' derives masses, period, seismic, wind and snow equivalents, mesh settings and the distance
    ''' shown in TxtmA. Results go both to RichResult and to module-level variables that the export
    ''' handlers read later.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim h1, L1 As Integer
        Dim p As String
        Dim a, b, c, L2, hA, hA1, hA2, mA As Double

        ' Clearing first keeps an earlier run's output from mixing with this one, including when
        ' the method leaves early at a height prompt.
        RichResult.Clear()
        ' InputTxt fills module-level variables, not locals; the export handlers write these exact
        ' values to Para.dat, so a new input added here needs a matching write there.
        QG_SR = InputTxt(TxtQG_SR)                        '球罐内半径QG_SR（mm）
        QG_T = InputTxt(TxtQG_T)                          '球壳厚度(mm)
        QG_H = InputTxt(TxtQG_H)                          '支柱总高度(mm)
        ZT_N = InputTxt(TxtZT_N)                      '支柱数量(根)
        ZT_R = InputTxt(TxtZT_R)                      '支柱外半径(mm)
        ZT_T = InputTxt(TxtZT_T)                      '支柱厚度(mm)
        TB_H = InputTxt(TxtTB_H)                 'U形柱高度(mm)
        tlinkp = InputTxt(Txttlinkp)                   '连接板厚度t1(mm)
        laganoff = InputTxt(Txtlaganoff)           '距离L1(mm)
        Hpver = InputTxt(TxtHpver)          '立板高度H1(mm)
        tubeoff = InputTxt(Txttubeoff)           '距离L2(mm)
        gap = InputTxt(Txtgap)                          '筋板与球壳间隙L3(mm)
        dlagan = InputTxt(Txtdlagan)                  '拉杆直径d(mm)

        ' m5 and m7 are added into m0 as entered, without the unit scaling applied to the computed
        ' masses.
        Rou2 = InputTxt(TxtRou2)                          '物料密度(Kg/m3)
        Kmat = InputTxt(TxtKmat)                          '充装系数
        m5 = InputTxt(Txtm5)                         '保温层质量(Kg)
        m7 = InputTxt(Txtm7)                          '附件质量(Kg)
        Rou3 = InputTxt(TxtRou3)                         '试验液体密度(Kg/m3)
        Pd = InputTxt(TxtPd)                               '设计压力(MPa)
        PT = InputTxt(TxtPT)                                  '液压试验压力(MPa)

        ' WindP and SnowP are used only for the wind and snow equivalents and for m4.
        WindP = InputTxt(TxtWindP)
        SnowP = InputTxt(TxtSnowP)
        ' Steel density, elastic modulus and Poisson ratio are fixed here rather than read from
        ' the form; the modulus feeds the period formula below.
        RouSteel = 7850          'Kg/m3
        ESteel = 200000          'Mpa
        PrxySteel = 0.3

        ' The mid-surface diameter adds one shell thickness and the outer diameter adds two; e.g.
        ' radius 7100 and thickness 50 give 14200, 14250 and 14300.
        QGDi = 2 * QG_SR                                                                                                          '球罐内直径QGDi（mm）
        QGDcp = QGDi + QG_T                                                                                                       '球罐中面直径QGdcp(mm)
        QGDo = QGDi + QG_T * 2                                                                                           '球罐外直径QGdo(mm)
        ZTdi = (ZT_R - ZT_T) * 2                                                                                                      '支柱内直径(mm)
        ZTdo = ZT_R * 2                                                                                                      '支柱外直径(mm)
        ' Second moment of area of a hollow circular section, π/64·(do⁴ − di⁴), used in the period
        ' formula.
        I_ZT = Pi / 64 * (ZTdo ^ 4 - ZTdi ^ 4)                             '支柱截面惯性矩
        ' Ls feeds KesaiL through Ls/QG_H; a ratio outside 0 to 1 can push the coefficient below
        ' zero, which turns the square root in T1 into NaN.
        Ls = QG_H - TB_H - tlinkp - laganoff                                    '底面至上支耳销子中心距离l(mm)
        ' Sphere volume in cubic metres from a radius in millimetres, rounded to the nearest
        ' hundred; e.g. radius 13400 gives about 10079, stored as 10100. Math.Round sends ties to
        ' even, so 10050 becomes 10000.
        Volu_QG = Pi * 4 / 3 * (QG_SR / 1000) ^ 3                                              '球罐体积，m3
        Volu_QG = Round(Volu_QG / 100, 0) * 100
        ' Because the value is already a multiple of 100 and the bounds are strict, only 10000 to
        ' 10800 are set to 10000; 9900 and 10900 are kept.
        If Volu_QG > 9900 And Volu_QG < 10900 Then Volu_QG = 10000

        ' The suggested H1 is 0.845…·c rounded to tens, with c the offset plus the column radius;
        ' e.g. c = 500 gives 422.5, then 42.25 rounds to 42, so 420. A tie such as 42.5 rounds to
        ' 42, not 43.
        c = tubeoff + ZT_R
        hA2 = Round(0.8450704225352113 * c / 10, 0) * 10

        ' Accepting the prompt rewrites the text box, disables the exports and leaves before anything
        ' is computed, so the user must press calculate again. Declining goes on with the entered height.
        If Hpver > hA2 Then
            h1 = MsgBox("立板高度H1过高，建议高度值：" + hA2.ToString + "，是否修改？", MsgBoxStyle.YesNo, "设计参数修改")
            If h1 = MsgBoxResult.Yes Then
                TxtHpver.Text = hA2.ToString
                Button4.Enabled = False
                Button6.Enabled = False
                Exit Sub
            End If
        End If

        ' The suggested limit for TB_H is the half-chord of the sphere at distance QG_SR −
        ' 2.3·ZT_R from its centre, rounded to hundreds; e.g. QG_SR 7100 and ZT_R 300 give √(7100²
        ' − 6410²) ≈ 3053, shown as 3100.
        hA1 = (QG_SR ^ 2 - (QG_SR - 2.3 * ZT_R) ^ 2) ^ 0.5
        hA = Round(hA1 / 100, 0) * 100
        ' Same accept-and-leave rule as the H1 check above, applied to TB_H against hA.
        If TB_H > hA Then
            L1 = MsgBox("托板高度H过高，建议高度值：" + hA.ToString + "，是否修改？", MsgBoxStyle.YesNo, "设计参数修改")
            If L1 = MsgBoxResult.Yes Then
                TxtTB_H.Text = hA.ToString
                Button4.Enabled = False
                Button6.Enabled = False
                Exit Sub
            End If
        End If

        ' a is the straight distance between neighbouring column centres on a circle of radius
        ' QG_SR, less one column diameter. b is the vertical span, and L2 is their hypotenuse,
        ' used as each rod's length in m6lagan. E.g. QG_SR 7100 with eight columns gives
        ' 2·7100·sin(π/8) ≈ 5434, so a ≈ 4834 with ZT_R 300.
        a = QG_SR * Math.Sin(Pi / ZT_N) * 2 - 2 * ZT_R
        b = QG_H - TB_H - tlinkp - laganoff * 2
        L2 = (a ^ 2 + b ^ 2) ^ 0.5

        ' Each 0.000000001 turns a volume in cubic millimetres into cubic metres before the
        ' density is applied. m1 is the mid-surface area π·Dcp² times the thickness; m2 is the
        ' inner sphere volume π/6·Di³ times the density and fill coefficient.
        m1 = Pi * QGDcp ^ 2 * QG_T * RouSteel * 0.000000001                  '球壳质量(t)
        m2 = Pi / 6 * QGDi ^ 3 * Rou2 * Kmat * 0.000000001                     '物料质量(t)
        ' gravity and Cs are module-level values that this method does not set; 0.000001 scales
        ' the projected area π/4·Do² out of square millimetres.
        m4 = Pi / 4 / gravity * QGDo ^ 2 * SnowP * Cs * 0.000001       '球罐所受积雪总重(KN)
        ' Both column and rod masses are multiplied by ZT_N, so one rod is counted per column.
        m6ZT = ZT_N * Pi * (ZTdo ^ 2 - ZTdi ^ 2) / 4 * QG_H * RouSteel * 0.000000001    '支柱质量(t)
        m6lagan = ZT_N * Pi * dlagan ^ 2 / 4 * L2 * RouSteel * 0.000000001             '拉杆质量(t)
        ' Alink8 is one rod's cross-section area, rounded to one decimal and written to Para.dat;
        ' e.g. d = 30 gives 706.858…, stored as 706.9.
        Alink8 = Pi * dlagan ^ 2 / 4
        Alink8 = Round(Alink8, 1)
        m6 = m6ZT + m6lagan                                                                                                                              '支柱和拉杆质量(t)
        ' m0 is the mass used both in the period below and in the seismic equivalent ratio.
        m0 = m1 + m2 + m4 + m5 + m6 + m7                              '操作质量(t)

        ' ξ = 1 − x²(3 − 2x) with x = Ls/QG_H; x = 0.6 gives 1 − 0.36·1.8 = 0.352, x = 0 gives 1
        ' and x = 1 gives 0.
        KesaiL = 1 - (Ls / QG_H) ^ 2 * (3 - 2 * Ls / QG_H)          '系数ξ
        ' T1 = π·√(m0·H³·ξ·0.001 / (3·N·E·I)). A ξ of 0 gives a period of 0, and this period
        ' drives both the seismic coefficient and the wind factor below.
        T1 = Pi * (m0 * QG_H ^ 3 * KesaiL * 0.001 / (3 * ZT_N * ESteel * I_ZT)) ^ 0.5             '自震周期(s)

        ' Values are rounded to two decimals only for display; the variables keep their unrounded
        ' values for later steps.
        OutPut(RichResult, "球壳质量m1", Round(m1, 2).ToString)
        OutPut(RichResult, "物料质量m2", Round(m2, 2).ToString)
        OutPut(RichResult, "积雪质量m4", Round(m4, 2).ToString)
        OutPut(RichResult, "保温层质量m5", Round(m5, 2).ToString)
        OutPut(RichResult, "支柱质量m6_1", Round(m6ZT, 2).ToString)
        OutPut(RichResult, "拉杆质量m6_2", Round(m6lagan, 2).ToString)
        OutPut(RichResult, "支柱和拉杆质量m6", Round(m6, 2).ToString)
        OutPut(RichResult, "附件质量m7", Round(m7, 2).ToString)
        OutPut(RichResult, "操作质量m0", Round(m0, 2).ToString)
        OutPut(RichResult, "底面至上支耳销子中心距离l", Round(Ls, 2).ToString)
        OutPut(RichResult, "支柱截面惯性矩I", Round(I_ZT, 2).ToString)
        OutPut(RichResult, "拉杆影响系数ξ", Round(KesaiL, 2).ToString)
        OutPut(RichResult, "基本自振周期T", Round(T1, 2).ToString)

        ' A text that is not one of the three cases leaves alfmax unchanged from any earlier run.
        p = CobSeisDu.Text
        Select Case p
            Case "7度"
                alfmax = 0.23
            Case "8度"
                alfmax = 0.45
            Case "9度"
                alfmax = 0.9
        End Select

        ' The first combo picks one of two Tg tables and the site category picks the entry. Values
        ' rise with category in both tables and are higher in the second. If the first combo
        ' matches neither text, Tg keeps its earlier value.
        p = CobJinYuan.Text
        If p = "近震" Then
            p = CobChangDi.Text
            Select Case p
                Case "Ⅰ类"
                    Tg = 0.2
                Case "Ⅱ类"
                    Tg = 0.3
                Case "Ⅲ类"
                    Tg = 0.4
                Case "Ⅳ类"
                    Tg = 0.65
            End Select
        ElseIf p = "远震" Then
            p = CobChangDi.Text
            Select Case p
                Case "Ⅰ类"
                    Tg = 0.25
                Case "Ⅱ类"
                    Tg = 0.4
                Case "Ⅲ类"
                    Tg = 0.55
                Case "Ⅳ类"
                    Tg = 0.85
            End Select
        End If

        ' Seisalf combines alfmax, Tg and T1 into the coefficient. Kgeqv scales it by Cz and by
        ' the ratio of operating mass to shell-plus-support mass, and is stored rounded to three
        ' decimals for Para.dat.
        alf = Seisalf(alfmax, Tg, T1)                                                              '地震(影响)系数
        Kgeqv = alf * Cz * m0 / (m1 + m6)                                                          '地震当量加速度
        Kgeqv = Round(Kgeqv, 3)
        OutPut(RichResult, "地震影响系数a", Round(alf, 2).ToString)
        OutPut(RichResult, "当量加速度", Round(Kgeqv, 2).ToString)

        ' WindEqv = WindP·0.4·(1 + 0.35·WKesai1)·Wf1·1.1, with the height passed to Windfi divided
        ' by 1000; e.g. WindP 500, WKesai1 1.5 and Wf1 1.0 give 500·0.4·1.525·1.1 = 335.5.
        WKesai1 = WindKesai1(T1)                                              '球罐总高风力影响系数
        Wk1 = 0.4                                                                                                               '风荷载计算系数k1
        Wk2 = 1 + 0.35 * WKesai1                                                                  '风荷载计算系数k2
        Wf1 = Windfi(CobWindABC.Text, QG_H / 1000)                                                       '风压高度变化系数fi()
        Wf2 = 1.1                                                                                                                  '风荷载体型系数fs

        WindEqv = WindP * Wk1 * Wk2 * Wf1 * Wf2                '风荷载
        WindEqv = Round(WindEqv, 1)
        OutPut(RichResult, "当量风压", Round(WindEqv, 2).ToString)
        ' WindEqv and SnowEqv are stored already rounded to one decimal, so Para.dat receives the
        ' rounded values.
        SnowEqv = Cs * SnowP                                                         '雪荷载
        SnowEqv = Round(SnowEqv, 1)
        OutPut(RichResult, "当量雪压", Round(SnowEqv, 2).ToString)

        ' QG_CS is read only here and is passed straight on to Para.dat and the report.
        QG_CS = InputTxt(TxtQG_CS)
        ' The three strings become the lines of CtrMesh.dat; each factor shrinks from the first
        ' option to the third. A text matching none of the cases keeps str1 to str3 from an
        ' earlier run.
        p = CobMeshGrid.Text
        Select Case p
            Case "疏"
                str1 = "khatarc=4"
                str2 = "kvertical=6"
                str3 = "kRtubearc=3"
            Case "中"
                str1 = "khatarc=2"
                str2 = "kvertical=4"
                str3 = "kRtubearc=2"
            Case "密"
                str1 = "khatarc=1.6"
                str2 = "kvertical=2"
                str3 = "kRtubearc=1.6"
        End Select

        ' mA is the outer radius times the sine of the angle of the vector (QG_SR − ZT_R, TB_H −
        ' tubeoff) above the horizontal, rounded to one decimal. E.g. R 7100, T 50, TB_H − tubeoff
        ' 2000 and ZT_R 300 give 7150·2000/√(2000² + 6800²) ≈ 2017.5.
        mA = (QG_SR + QG_T) * (TB_H - tubeoff) / ((TB_H - tubeoff) ^ 2 + (QG_SR - ZT_R) ^ 2) ^ 0.5

        mA = Round(mA, 1)
        ' mA is kept only in TxtmA; the exports read this text box, so editing it afterwards
        ' changes what the report shows.
        TxtmA.Text = mA.ToString
        ' This is reached only when no height prompt was accepted, and it is the only place that
        ' enables the exports.
        Button4.Enabled = True
        Button6.Enabled = True


    End Sub

    ''' <summary>
    ''' Saves the texts of 28 controls to a chosen .RTB file, one per line, each passed through
    ''' StrLock. Button3 reads them back with StrPass in exactly this order, so a new field must be
    ''' added at the same position in both handlers.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strFileName As String

        Dim SaveFileDialog1 As New SaveFileDialog

        'SaveFileDialog控件参数
        SaveFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.FileName = "径向托板球罐"                                     '默认的文件名
        SaveFileDialog1.Filter = "径向托板球罐 文件 (*.RTB)|*.RTB"                            '设置文件类型
        SaveFileDialog1.FilterIndex = 0                                                                                      '设置默认的文件类型显示顺序

        If SaveFileDialog1.ShowDialog() = DialogResult.Cancel Then
            Exit Sub        '点击“取消”按钮则退出本程序
        Else
            strFileName = SaveFileDialog1.FileName                                 '获取保存文件的路径和文件名
        End If

        '写文件
        Dim fs As StreamWriter = File.CreateText(strFileName)
        Try
            fs.WriteLine(StrLock(TxtQG_SR.Text))
            fs.WriteLine(StrLock(TxtQG_T.Text))
            fs.WriteLine(StrLock(TxtQG_H.Text))
            fs.WriteLine(StrLock(TxtZT_N.Text))
            fs.WriteLine(StrLock(TxtZT_R.Text))
            fs.WriteLine(StrLock(TxtZT_T.Text))
            fs.WriteLine(StrLock(TxtTB_H.Text))
            fs.WriteLine(StrLock(Txttlinkp.Text))
            fs.WriteLine(StrLock(Txtlaganoff.Text))
            fs.WriteLine(StrLock(TxtHpver.Text))
            fs.WriteLine(StrLock(Txttubeoff.Text))
            fs.WriteLine(StrLock(Txtgap.Text))
            fs.WriteLine(StrLock(Txtdlagan.Text))
            fs.WriteLine(StrLock(TxtRou2.Text))
            fs.WriteLine(StrLock(TxtKmat.Text))
            fs.WriteLine(StrLock(Txtm5.Text))
            fs.WriteLine(StrLock(Txtm7.Text))
            fs.WriteLine(StrLock(TxtRou3.Text))
            fs.WriteLine(StrLock(TxtPd.Text))
            fs.WriteLine(StrLock(TxtPT.Text))
            fs.WriteLine(StrLock(TxtWindP.Text))
            fs.WriteLine(StrLock(TxtSnowP.Text))
            fs.WriteLine(StrLock(CobWindABC.Text))
            fs.WriteLine(StrLock(CobSeisDu.Text))
            fs.WriteLine(StrLock(CobJinYuan.Text))
            fs.WriteLine(StrLock(CobChangDi.Text))
            fs.WriteLine(StrLock(CobMeshGrid.Text))
            fs.WriteLine(StrLock(TxtQG_CS.Text))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        ' Close flushes the buffered lines to disk; the console line only reports that the writing
        ' finished.
        Console.WriteLine("The end of the stream has been reached.")
        fs.Close()
    End Sub

    ''' <summary>
    ''' Loads a .RTB file written by Button1 back into the same 28 controls in the same order,
    ''' decoding each line with StrPass.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim strFileName As String

        Dim OpenFileDialog1 As New OpenFileDialog

        'OpenFileDialog控件参数
        OpenFileDialog1.InitialDirectory = Application.StartupPath
        OpenFileDialog1.Filter = "径向托板球罐 文件 (*.RTB)|*.RTB"
        OpenFileDialog1.FilterIndex = 0

        If OpenFileDialog1.ShowDialog() = DialogResult.Cancel Then     '判断是否已取消（选择文件）  
            Exit Sub        '点击“取消”按钮则退出本程序
        Else
            strFileName = OpenFileDialog1.FileName                                 '获取打开文件的路径和文件名
        End If

        '读文件
        Dim fs As StreamReader = File.OpenText(strFileName)
        ' If a read or decode throws partway, the controls assigned before it keep their new texts
        ' and the rest keep their old ones.
        Try
            TxtQG_SR.Text = StrPass(fs.ReadLine())
            TxtQG_T.Text = StrPass(fs.ReadLine())
            TxtQG_H.Text = StrPass(fs.ReadLine())
            TxtZT_N.Text = StrPass(fs.ReadLine())
            TxtZT_R.Text = StrPass(fs.ReadLine())
            TxtZT_T.Text = StrPass(fs.ReadLine())
            TxtTB_H.Text = StrPass(fs.ReadLine())
            Txttlinkp.Text = StrPass(fs.ReadLine())
            Txtlaganoff.Text = StrPass(fs.ReadLine())
            TxtHpver.Text = StrPass(fs.ReadLine())
            Txttubeoff.Text = StrPass(fs.ReadLine())
            Txtgap.Text = StrPass(fs.ReadLine())
            Txtdlagan.Text = StrPass(fs.ReadLine())
            TxtRou2.Text = StrPass(fs.ReadLine())
            TxtKmat.Text = StrPass(fs.ReadLine())
            Txtm5.Text = StrPass(fs.ReadLine())
            Txtm7.Text = StrPass(fs.ReadLine())
            TxtRou3.Text = StrPass(fs.ReadLine())
            TxtPd.Text = StrPass(fs.ReadLine())
            TxtPT.Text = StrPass(fs.ReadLine())
            TxtWindP.Text = StrPass(fs.ReadLine())
            TxtSnowP.Text = StrPass(fs.ReadLine())
            CobWindABC.Text = StrPass(fs.ReadLine())
            CobSeisDu.Text = StrPass(fs.ReadLine())
            CobJinYuan.Text = StrPass(fs.ReadLine())
            CobChangDi.Text = StrPass(fs.ReadLine())
            CobMeshGrid.Text = StrPass(fs.ReadLine())
            TxtQG_CS.Text = StrPass(fs.ReadLine())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs.Close()

        ' Only TxtmA is cleared. The module-level values used by the exports keep those of the
        ' last calculation, so the export buttons are disabled until the next calculation.
        TxtmA.Text = ""
        Button4.Enabled = False
        Button6.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes the command files for the load-case run into a chosen folder and can then start the
    ''' solver there. It mixes module-level results of the last calculation with the current control
    ''' texts. LnameFile picks between two variants of several macro texts.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim strFolder, FileName As String
        Dim h As Integer
        Dim M3 As New FolderBrowserDialog

        M3.Description = "选择或创建ANSYS工作目录文件夹" & Chr(10) & Chr(13) & "请不要使用中文字符！"
        M3.SelectedPath = System.Windows.Forms.Application.StartupPath
        If M3.ShowDialog = DialogResult.Cancel Then Exit Sub
        strFolder = M3.SelectedPath


        ' The helper is copied from the trans subfolder of the program folder only when the target
        ' folder lacks one, so an existing copy is never replaced.
        If Not File.Exists(strFolder + "\zhengli.exe") Then
            File.Copy(Application.StartupPath + "\trans\zhengli.exe", strFolder + "\zhengli.exe")
        End If


        ' Each abbreviation runs /input on one macro file. The names here must match the files
        ' written below; e.g. ld_case1 reads Load_Case1.mac and 1/2N reads N2.mac.
        FileName = strFolder & "\start100.ans"
        Dim fs As StreamWriter = File.CreateText(FileName)
        Try
            fs.WriteLine("*ABBR,dm_run,/input,RTB,mac")
            fs.WriteLine("*ABBR,ld_case1,/input,Load_Case1,mac")
            fs.WriteLine("*ABBR,ld_case2,/input,Load_Case2,mac")
            fs.WriteLine("*ABBR,ld_case3,/input,Load_Case3,mac")
            fs.WriteLine("*ABBR,ld_case4,/input,Load_Case4,mac")
            fs.WriteLine("*ABBR,D_path,/input,define_path,mac")
            fs.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            fs.WriteLine("*ABBR,P_a,/input,P_area,mac")
            fs.WriteLine("*ABBR,wind,/input,wind,mac")
            fs.WriteLine("*ABBR,snow,/input,snow,mac")

            fs.WriteLine("*ABBR,1/2N,/input,N2,mac")
            fs.WriteLine("*ABBR,leg_1/2n,/input,leg_2N,mac")
            fs.WriteLine("*ABBR,shell_1/2n,/input,shell_2N,mac")
            fs.WriteLine("*ABBR,leg,/input,leg_all,mac")
            fs.WriteLine("*ABBR,shell,/input,shell_all,mac")
            fs.WriteLine("*ABBR,all,/input,all,mac")
            fs.WriteLine("*ABBR,to_report,/input,trans,mac")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs.Close()

        FileName = strFolder & "\define_path.mac"
        Dim fs1 As StreamWriter = File.CreateText(FileName)
        Try
            ' LnameFile equal to "APDL" selects the first string of each pair and any other value
            ' the second. The same switch decides define_path, wind, snow, RTB and the four
            ' load-case files.
            If LnameFile = "APDL" Then
                fs1.WriteLine(RTBpathmac)             '写define_path.mac
            Else
                fs1.WriteLine(RTBpath2mac)             '写define_path.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs1.Close()

        FileName = strFolder & "\plot_path.mac"
        Dim fs2 As StreamWriter = File.CreateText(FileName)
        Try
            fs2.WriteLine(plotpathmac)                 '写plot_path.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs2.Close()

        FileName = strFolder & "\P_area.mac"
        Dim fs3 As StreamWriter = File.CreateText(FileName)
        Try
            fs3.WriteLine(P_areamac)                   '写P_area.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs3.Close()

        FileName = strFolder & "\wind.mac"
        Dim fs4 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs4.WriteLine(windmac)                     '写wind.mac
            Else
                fs4.WriteLine(wind2mac)                     '写wind.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs4.Close()

        FileName = strFolder & "\snow.mac"
        Dim fs5 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs5.WriteLine(snowmac)                     '写snow.mac 
            Else
                fs5.WriteLine(snow2mac)                     '写snow.mac 
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs5.Close()

        FileName = strFolder & "\N2.mac"
        Dim fs6 As StreamWriter = File.CreateText(FileName)
        Try
            fs6.WriteLine(N2mac)                   '写N2.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs6.Close()

        FileName = strFolder & "\leg_2N.mac"
        Dim fs10 As StreamWriter = File.CreateText(FileName)
        Try
            fs10.WriteLine(leg_2Nmac)                     '写leg_2N.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs10.Close()

        FileName = strFolder & "\shell_2N.mac"
        Dim fs11 As StreamWriter = File.CreateText(FileName)
        Try
            fs11.WriteLine(shell_2Nmac)                     '写shell_2N.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs11.Close()

        FileName = strFolder & "\leg_all.mac"
        Dim fs7 As StreamWriter = File.CreateText(FileName)
        Try
            fs7.WriteLine(leg_allmac)                     '写leg_all.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs7.Close()

        FileName = strFolder & "\shell_all.mac"
        Dim fs8 As StreamWriter = File.CreateText(FileName)
        Try
            fs8.WriteLine(shell_allmac)                     '写shell_all.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs8.Close()

        ' all.mac is written line by line here rather than from a module-level string.
        FileName = strFolder & "\all.mac"
        Dim fs9 As StreamWriter = File.CreateText(FileName)
        Try
            fs9.WriteLine("alls")
            fs9.WriteLine("ALLSEL,BELOW,volu")
            fs9.WriteLine("/replot")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs9.Close()


        FileName = strFolder & "\trans.mac"
        Dim fs12 As StreamWriter = File.CreateText(FileName)
        Try
            fs12.WriteLine(transmac)                     '写trans.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs12.Close()


        ' This file is written in GB2312 so the Chinese labels keep that encoding, while the other
        ' files use CreateText's UTF-8. The layout is ten "0" lines, a blank line, a title, an
        ' image path, label/value pairs from StrTrans, then "$ $" and "#". The values come from
        ' the control texts, not from the calculated variables.
        FileName = strFolder & "\1_00.raw"
        Dim fs13 As New StreamWriter(FileName, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            For i = 1 To 10
                fs13.WriteLine("0")
            Next
            fs13.WriteLine("")
            fs13.WriteLine("球罐设计")
            fs13.WriteLine("bmp\RTB.jpg")
            fs13.WriteLine(StrTrans("球罐内半径QG_SR", TxtQG_SR.Text))
            fs13.WriteLine(StrTrans("球壳厚度QG_T", TxtQG_T.Text))
            fs13.WriteLine(StrTrans("支柱总高度Ho", TxtQG_H.Text))
            fs13.WriteLine(StrTrans("支柱数量ZT_N", TxtZT_N.Text))
            fs13.WriteLine(StrTrans("支柱外半径ZT_R", TxtZT_R.Text))
            fs13.WriteLine(StrTrans("支柱厚度ZT_T", TxtZT_T.Text))
            fs13.WriteLine(StrTrans("U形柱高度H", TxtTB_H.Text))
            fs13.WriteLine(StrTrans("连接板厚度t1", Txttlinkp.Text))
            fs13.WriteLine(StrTrans("距离L1", Txtlaganoff.Text))
            fs13.WriteLine(StrTrans("立板高度H1", TxtHpver.Text))
            fs13.WriteLine(StrTrans("距离L2", Txttubeoff.Text))
            fs13.WriteLine(StrTrans("筋板与球壳间隙L3", Txtgap.Text))
            fs13.WriteLine(StrTrans("拉杆直径d", Txtdlagan.Text))
            fs13.WriteLine(StrTrans("支撑连接处疏密程度", CobMeshGrid.Text))
            fs13.WriteLine(StrTrans("球壳厚度划分数", TxtQG_CS.Text))
            fs13.WriteLine(StrTrans("A点至赤道面距离", TxtmA.Text))
            fs13.WriteLine(StrTrans("设计载荷：", "数据"))
            fs13.WriteLine(StrTrans("物料密度(Kg/m3)", TxtRou2.Text))
            fs13.WriteLine(StrTrans("充装系数", TxtKmat.Text))
            fs13.WriteLine(StrTrans("保温层质量(Kg)", Txtm5.Text))
            fs13.WriteLine(StrTrans("附件质量(Kg)", Txtm7.Text))
            fs13.WriteLine(StrTrans("试验液体密度(Kg/m3)", TxtRou3.Text))
            fs13.WriteLine(StrTrans("设计压力(MPa)", TxtPd.Text))
            fs13.WriteLine(StrTrans("液压试验压力(MPa)", TxtPT.Text))
            fs13.WriteLine(StrTrans("基本风压(Pa)", TxtWindP.Text))
            fs13.WriteLine(StrTrans("基本雪压(Pa)", TxtSnowP.Text))
            fs13.WriteLine(StrTrans("地面粗糙度类别", CobWindABC.Text))
            fs13.WriteLine(StrTrans("地震设防烈度", CobSeisDu.Text))
            fs13.WriteLine(StrTrans("设计地震分组", CobJinYuan.Text))
            fs13.WriteLine(StrTrans("场地土类别", CobChangDi.Text))
            fs13.WriteLine("$ $")
            fs13.WriteLine("#")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Console.WriteLine("The end of the stream has been reached.")
        fs13.Close()


        ' RTB.mac and the four load-case files each get one of two module-level strings, chosen by
        ' the same LnameFile test.
        FileName = strFolder & "\RTB.mac"
        Dim fs14 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs14.WriteLine(RTB_1mac)                                              '写RTB.mac
            Else
                fs14.WriteLine(RTB_2mac)                                              '写RTB.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs14.Close()

        FileName = strFolder & "\Load_Case1.mac"
        Dim fs15 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs15.WriteLine(LC1_1mac)                                               '写Load_Case1.mac
            Else
                fs15.WriteLine(LC1_2mac)                                               '写Load_Case1.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs15.Close()

        FileName = strFolder & "\Load_Case2.mac"
        Dim fs16 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs16.WriteLine(LC2_1mac)                                                '写Load_Case2.mac
            Else
                fs16.WriteLine(LC2_2mac)                                                '写Load_Case2.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs16.Close()

        FileName = strFolder & "\Load_Case3.mac"
        Dim fs17 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs17.WriteLine(LC3_1mac)                                                 '写Load_Case3.mac
            Else
                fs17.WriteLine(LC3_2mac)                                                 '写Load_Case3.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs17.Close()

        FileName = strFolder & "\Load_Case4.mac"
        Dim fs18 As StreamWriter = File.CreateText(FileName)
        Try
            If LnameFile = "APDL" Then
                fs18.WriteLine(LC4_1mac)                                                  '写Load_Case4.mac
            Else
                fs18.WriteLine(LC4_2mac)                                                  '写Load_Case4.mac
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs18.Close()


        ' The three mesh strings are written in the order Button2 set them, one per line.
        FileName = strFolder & "\CtrMesh.dat"
        Dim fs19 As StreamWriter = File.CreateText(FileName)
        Try
            fs19.WriteLine(str1)
            fs19.WriteLine(str2)
            fs19.WriteLine(str3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs19.Close()

        ' Writes 21 name/value pairs through StrOutPut from the last calculation's module-level
        ' values, including the rounded Alink8, Kgeqv, WindEqv and SnowEqv. Rou2 and Rou3 appear
        ' under the keys ROU2 and ROU3.
        FileName = strFolder & "\Para.dat"
        Dim fs20 As StreamWriter = File.CreateText(FileName)
        Try
            fs20.WriteLine(StrOutPut("QG_SR", QG_SR.ToString))
            fs20.WriteLine(StrOutPut("QG_T", QG_T.ToString))
            fs20.WriteLine(StrOutPut("QG_H", QG_H.ToString))
            fs20.WriteLine(StrOutPut("ZT_N", ZT_N.ToString))
            fs20.WriteLine(StrOutPut("ZT_R", ZT_R.ToString))
            fs20.WriteLine(StrOutPut("ZT_T", ZT_T.ToString))
            fs20.WriteLine(StrOutPut("TB_H", TB_H.ToString))
            fs20.WriteLine(StrOutPut("tlinkp", tlinkp.ToString))
            fs20.WriteLine(StrOutPut("laganoff", laganoff.ToString))
            fs20.WriteLine(StrOutPut("Hpver", Hpver.ToString))
            fs20.WriteLine(StrOutPut("tubeoff", tubeoff.ToString))
            fs20.WriteLine(StrOutPut("gap", gap.ToString))
            fs20.WriteLine(StrOutPut("Alink8", Alink8.ToString))
            fs20.WriteLine(StrOutPut("Kgeqv", Kgeqv.ToString))
            fs20.WriteLine(StrOutPut("WindEqv", WindEqv.ToString))
            fs20.WriteLine(StrOutPut("SnowEqv", SnowEqv.ToString))
            fs20.WriteLine(StrOutPut("Pd", Pd.ToString))
            fs20.WriteLine(StrOutPut("PT", PT.ToString))
            fs20.WriteLine(StrOutPut("ROU2", Rou2.ToString))
            fs20.WriteLine(StrOutPut("ROU3", Rou3.ToString))
            fs20.WriteLine(StrOutPut("QG_CS", QG_CS.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs20.Close()

        ' Any answer but Yes stops here, after all files are written.
        h = MsgBox("ANSYS命令文件保存于文件夹<" + strFolder + ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        If h <> MsgBoxResult.Yes Then Exit Sub
        ' Setting the process's current directory first makes the started program inherit the
        ' chosen folder, where the files were just written. Only two fixed install paths are
        ' tried; if neither exists, nothing starts and no message appears.
        Environment.CurrentDirectory = strFolder
        Try
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") = True Then
                System.Diagnostics.Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") = True Then
                System.Diagnostics.Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch ex As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try

    End Sub

    ''' <summary>
    ''' Returns to FrmMain1. The Closing handler below also shows it, so the main form reappears
    ''' however this form is closed.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        FrmMain1.Show()
        Me.Close()
    End Sub

    Private Sub FrmRTB_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmMain1.Show()
    End Sub

    ''' <summary>
    ''' Writes the pressure-run file set into a chosen folder. The flow matches Button4, but the
    ''' only model and load macros are RTB, Load_Pd and Load_PT, with no wind, snow or load-case
    ''' files. define_path and RTB always take a single string here, whatever LnameFile holds.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim strFolder, FileName As String
        Dim h As Integer
        Dim M3 As New FolderBrowserDialog

        M3.Description = "选择或创建ANSYS工作目录文件夹" & Chr(10) & Chr(13) & "请不要使用中文字符！"
        M3.SelectedPath = System.Windows.Forms.Application.StartupPath
        If M3.ShowDialog = DialogResult.Cancel Then Exit Sub
        strFolder = M3.SelectedPath


        If Not File.Exists(strFolder + "\zhengli.exe") Then
            File.Copy(Application.StartupPath + "\trans\zhengli.exe", strFolder + "\zhengli.exe")
        End If


        ' Ten abbreviations; load_PD and load_PT read the two pressure macros written further
        ' down.
        FileName = strFolder & "\start100.ans"
        Dim fs As StreamWriter = File.CreateText(FileName)
        Try
            fs.WriteLine("*ABBR,dm_run,/input,RTB,mac")
            fs.WriteLine("*ABBR,load_PD,/input,Load_Pd,mac")
            fs.WriteLine("*ABBR,load_PT,/input,Load_PT,mac")
            fs.WriteLine("*ABBR,D_path,/input,define_path,mac")
            fs.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            fs.WriteLine("*ABBR,P_a,/input,P_area,mac")
            fs.WriteLine("*ABBR,leg,/input,leg_all,mac")
            fs.WriteLine("*ABBR,shell,/input,shell_all,mac")
            fs.WriteLine("*ABBR,all,/input,all,mac")
            fs.WriteLine("*ABBR,to_report,/input,trans,mac")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs.Close()

        FileName = strFolder & "\define_path.mac"
        Dim fs1 As StreamWriter = File.CreateText(FileName)
        Try
            fs1.WriteLine(RTBpathmac)             '写define_path.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs1.Close()

        FileName = strFolder & "\plot_path.mac"
        Dim fs2 As StreamWriter = File.CreateText(FileName)
        Try
            fs2.WriteLine(plotpathmac)                 '写plot_path.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs2.Close()

        FileName = strFolder & "\P_area.mac"
        Dim fs3 As StreamWriter = File.CreateText(FileName)
        Try
            fs3.WriteLine(P_areamac)                   '写P_area.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs3.Close()

        FileName = strFolder & "\leg_all.mac"
        Dim fs6 As StreamWriter = File.CreateText(FileName)
        Try
            fs6.WriteLine(leg_allmac)                     '写leg_all.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs6.Close()

        FileName = strFolder & "\shell_all.mac"
        Dim fs7 As StreamWriter = File.CreateText(FileName)
        Try
            fs7.WriteLine(shell_allmac)                     '写shell_all.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs7.Close()

        FileName = strFolder & "\all.mac"
        Dim fs8 As StreamWriter = File.CreateText(FileName)
        Try
            fs8.WriteLine("alls")
            fs8.WriteLine("ALLSEL,BELOW,volu")
            fs8.WriteLine("/replot")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs8.Close()

        FileName = strFolder & "\trans.mac"
        Dim fs11 As StreamWriter = File.CreateText(FileName)
        Try
            fs11.WriteLine(transmac)                     '写trans.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs11.Close()

        ' Same report layout and GB2312 encoding as in Button4, again filled from the control
        ' texts.
        FileName = strFolder & "\1_00.raw"
        Dim fs12 As New StreamWriter(FileName, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            For i = 1 To 10
                fs12.WriteLine("0")
            Next
            fs12.WriteLine("")
            fs12.WriteLine("球罐设计")
            fs12.WriteLine("bmp\RTB.jpg")
            fs12.WriteLine(StrTrans("球罐内半径QG_SR", TxtQG_SR.Text))
            fs12.WriteLine(StrTrans("球壳厚度QG_T", TxtQG_T.Text))
            fs12.WriteLine(StrTrans("支柱总高度Ho", TxtQG_H.Text))
            fs12.WriteLine(StrTrans("支柱数量ZT_N", TxtZT_N.Text))
            fs12.WriteLine(StrTrans("支柱外半径ZT_R", TxtZT_R.Text))
            fs12.WriteLine(StrTrans("支柱厚度ZT_T", TxtZT_T.Text))
            fs12.WriteLine(StrTrans("U形柱高度H", TxtTB_H.Text))
            fs12.WriteLine(StrTrans("连接板厚度t1", Txttlinkp.Text))
            fs12.WriteLine(StrTrans("距离L1", Txtlaganoff.Text))
            fs12.WriteLine(StrTrans("立板高度H1", TxtHpver.Text))
            fs12.WriteLine(StrTrans("距离L2", Txttubeoff.Text))
            fs12.WriteLine(StrTrans("筋板与球壳间隙L3", Txtgap.Text))
            fs12.WriteLine(StrTrans("拉杆直径d", Txtdlagan.Text))
            fs12.WriteLine(StrTrans("支撑连接处疏密程度", CobMeshGrid.Text))
            fs12.WriteLine(StrTrans("球壳厚度划分数", TxtQG_CS.Text))
            fs12.WriteLine(StrTrans("A点至赤道面距离", TxtmA.Text))
            fs12.WriteLine(StrTrans("设计载荷：", "数据"))
            fs12.WriteLine(StrTrans("物料密度(Kg/m3)", TxtRou2.Text))
            fs12.WriteLine(StrTrans("充装系数", TxtKmat.Text))
            fs12.WriteLine(StrTrans("保温层质量(Kg)", Txtm5.Text))
            fs12.WriteLine(StrTrans("附件质量(Kg)", Txtm7.Text))
            fs12.WriteLine(StrTrans("试验液体密度(Kg/m3)", TxtRou3.Text))
            fs12.WriteLine(StrTrans("设计压力(MPa)", TxtPd.Text))
            fs12.WriteLine(StrTrans("液压试验压力(MPa)", TxtPT.Text))
            fs12.WriteLine(StrTrans("基本风压(Pa)", TxtWindP.Text))
            fs12.WriteLine(StrTrans("基本雪压(Pa)", TxtSnowP.Text))
            fs12.WriteLine(StrTrans("地面粗糙度类别", CobWindABC.Text))
            fs12.WriteLine(StrTrans("地震设防烈度", CobSeisDu.Text))
            fs12.WriteLine(StrTrans("设计地震分组", CobJinYuan.Text))
            fs12.WriteLine(StrTrans("场地土类别", CobChangDi.Text))
            fs12.WriteLine("$ $")
            fs12.WriteLine("#")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        Console.WriteLine("The end of the stream has been reached.")
        fs12.Close()


        FileName = strFolder & "\RTB.mac"
        Dim fs13 As StreamWriter = File.CreateText(FileName)
        Try
            fs13.WriteLine(RTB_1_2Nmac)            '写RTB.mac
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs13.Close()

        FileName = strFolder & "\Load_Pd.mac"
        Dim fs14 As StreamWriter = File.CreateText(FileName)
        Try
            fs14.WriteLine(Pd_2Nmac)                     '写Load_Pd.mac          
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs14.Close()

        FileName = strFolder & "\Load_PT.mac"
        Dim fs15 As StreamWriter = File.CreateText(FileName)
        Try
            fs15.WriteLine(PT_2Nmac)                      '写Load_PT.mac          
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs15.Close()


        ' CtrMesh.dat and Para.dat come out identical to Button4's for the same calculation, so
        ' either export can be run after one calculation.
        FileName = strFolder & "\CtrMesh.dat"
        Dim fs19 As StreamWriter = File.CreateText(FileName)
        Try
            fs19.WriteLine(str1)
            fs19.WriteLine(str2)
            fs19.WriteLine(str3)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs19.Close()

        FileName = strFolder & "\Para.dat"
        Dim fs20 As StreamWriter = File.CreateText(FileName)
        Try
            fs20.WriteLine(StrOutPut("QG_SR", QG_SR.ToString))
            fs20.WriteLine(StrOutPut("QG_T", QG_T.ToString))
            fs20.WriteLine(StrOutPut("QG_H", QG_H.ToString))
            fs20.WriteLine(StrOutPut("ZT_N", ZT_N.ToString))
            fs20.WriteLine(StrOutPut("ZT_R", ZT_R.ToString))
            fs20.WriteLine(StrOutPut("ZT_T", ZT_T.ToString))
            fs20.WriteLine(StrOutPut("TB_H", TB_H.ToString))
            fs20.WriteLine(StrOutPut("tlinkp", tlinkp.ToString))
            fs20.WriteLine(StrOutPut("laganoff", laganoff.ToString))
            fs20.WriteLine(StrOutPut("Hpver", Hpver.ToString))
            fs20.WriteLine(StrOutPut("tubeoff", tubeoff.ToString))
            fs20.WriteLine(StrOutPut("gap", gap.ToString))
            fs20.WriteLine(StrOutPut("Alink8", Alink8.ToString))
            fs20.WriteLine(StrOutPut("Kgeqv", Kgeqv.ToString))
            fs20.WriteLine(StrOutPut("WindEqv", WindEqv.ToString))
            fs20.WriteLine(StrOutPut("SnowEqv", SnowEqv.ToString))
            fs20.WriteLine(StrOutPut("Pd", Pd.ToString))
            fs20.WriteLine(StrOutPut("PT", PT.ToString))
            fs20.WriteLine(StrOutPut("ROU2", Rou2.ToString))
            fs20.WriteLine(StrOutPut("ROU3", Rou3.ToString))
            fs20.WriteLine(StrOutPut("QG_CS", QG_CS.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        fs20.Close()

        h = MsgBox("ANSYS命令文件保存于文件夹<" + strFolder + ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        If h <> MsgBoxResult.Yes Then Exit Sub
        ' Same launch step as in Button4: the working folder is inherited, and a failure of
        ' Process.Start shows the install message.
        Environment.CurrentDirectory = strFolder
        Try
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") = True Then
                System.Diagnostics.Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") = True Then
                System.Diagnostics.Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch ex As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try

    End Sub
End Class
