''' <summary>
''' Reads the design inputs of a column-supported spherical vessel, computes its masses, natural
''' period and equivalent seismic, wind and snow loads, and writes them out as ANSYS command files.
''' Button2_Click parses the text boxes into shared fields and prints the results to RichResult.
''' Button4_Click (full model) and Button6_Click (1/2N model) write macro files plus 1_00.raw and
''' Para.dat from the control texts and those shared fields. For that reason the two export buttons
''' are disabled on load and after loading a file, and are enabled only at the end of a calculation.
''' Button1_Click and Button3_Click save and restore the raw control texts as a .UZ file in a fixed
''' line order. Closing this form by either route shows FrmMain1 again.
''' </summary>
Public Class FrmUZ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Designer-generated constructor; InitializeComponent must run first because the Load handler
    ''' below configures controls it creates.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    '************************************************************************

    '窗体载入时，将窗体居中，设置焦点
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centres the form on the primary screen's working area before it is shown: with a
        ' 1920-pixel area and an 800-pixel form, Left becomes (1920 - 800) / 2 = 560, the Double
        ' quotient being converted back to the Integer property.
        Dim Scr As Screen
        Scr = Screen.PrimaryScreen
        Me.Left = (Scr.WorkingArea.Right - Me.Width) / 2
        Me.Top = (Scr.WorkingArea.Bottom - Me.Height) / 2

        ' Tab order starts at the basic wind pressure box, then the roughness, intensity and
        ' near/far combos; index 4 is not assigned here.
        TxtWindP.TabIndex = 0
        CobWindABC.TabIndex = 1
        CobSeisDu.TabIndex = 2
        CobJinYuan.TabIndex = 3
        CobChangDi.TabIndex = 5
        ' The four site classes are added at load time, and DropDownList prevents typed entry, so
        ' the Tg lookup in Button2_Click normally receives one of exactly these strings.
        CobChangDi.Items.Add("Ⅰ类")
        CobChangDi.Items.Add("Ⅱ类")
        CobChangDi.Items.Add("Ⅲ类")
        CobChangDi.Items.Add("Ⅳ类")
        CobChangDi.DropDownStyle = ComboBoxStyle.DropDownList
        ' Preselects the second mesh-density entry so the combo has a non-blank selection even if
        ' the user never opens it.
        CobMeshGrid.SelectedIndex = 1
        Button4.Enabled = False '未输入数据时不可写入命令流
        Button6.Enabled = False
    End Sub

''' <summary>
''' Runs the whole calculation: parses every input box into shared fields, derives geometry and
''' masses, then the period T1, seismic coefficient, equivalent acceleration, wind and snow
''' pressures, printing each to RichResult. The export handlers read these same fields, which is why
''' enabling them is the last step here.
''' </summary>
Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '计算部分
        Dim Dou0 As Double


        ' Clears earlier output so the report shows only this run.
        RichResult.Clear()
        ' Each InputTxt result lands in a shared field rather than a local, because the export
        ' handlers later write several of them (QG_SR, Pd, Rou2 and others) into Para.dat.
        QG_SR = InputTxt(TxtQG_SR)
        QG_T = InputTxt(TxtQG_T)
        QG_H = InputTxt(TxtQG_H)
        ZT_N = InputTxt(TxtZT_N)
        ZT_R = InputTxt(TxtZT_R)
        ZT_T = InputTxt(TxtZT_T)
        QG_A = InputTxt(TxtQG_A)
        TB_T = InputTxt(TxtTB_T)
        TB_S = InputTxt(TxtTB_S)
        TB_JD = InputTxt(TxtTB_JD)
        dlagan = InputTxt(Txtdlagan)
        Rou2 = InputTxt(TxtRou2)
        Kmat = InputTxt(TxtKmat)
        m5 = InputTxt(Txtm5)
        m7 = InputTxt(Txtm7)
        Rou3 = InputTxt(TxtRou3)
        Pd = InputTxt(TxtPd)
        PT = InputTxt(TxtPT)
        WindP = InputTxt(TxtWindP)
        SnowP = InputTxt(TxtSnowP)

        '*************************************************************
        '计算部分
        RouSteel = 7850 '球壳支撑钢材密度
        ' Units follow from these constants: lengths in mm, E in MPa (N/mm²) and density in kg/m³,
        ' which is why the masses below divide by 1000^3.
        ESteel = 200000   '钢的弹性模量，mpa
        PrxySteel = 0.3  '钢的泊松比
        ' Shell diameters from radius and thickness: QG_SR = 6000 and QG_T = 40 give QGDi = 12000,
        ' the mid-thickness diameter QGDcp = 12040 and the outer diameter QGDo = 12080.
        QGDi = QG_SR * 2
        QGDcp = QGDi + QG_T
        QGDo = QGDi + QG_T * 2
        ' Column inner and outer diameters: ZT_R = 250 and ZT_T = 10 give ZTdi = 480 and ZTdo =
        ' 500.
        ZTdi = (ZT_R - ZT_T) * 2
        ZTdo = ZT_R * 2


        ' Second moment of area of the hollow circular column section in mm^4, built from the two
        ' diameters; it sits in the denominator of T1.
        I_ZT = Pi / 64 * (ZTdo ^ 4 - ZTdi ^ 4)


        ' Vertical leg of each tie rod: QG_H = 12000 and QG_A = 9000 give Ls = 3000. It feeds both
        ' the rod length and the ratio Ls / QG_H in KesaiL.
        Ls = QG_H - QG_A    '底面至上支耳销子中心距离l
        ' Volume in m³ from the radius converted from mm to m, then rounded to whole hundreds: a
        ' raw 1049.6 gives Round(10.496) = 10 and so 1000.
        Volu_QG = Pi * 4 / 3 * ((QG_SR / 1000) ^ 3)
        '球罐内容积（m^3）Volu_QG
        Volu_QG = Math.Round(Volu_QG / 100, 0) * 100
        '球罐内容积保留0位小数,并取整百数

        If Volu_QG > 9900 And Volu_QG < 10900 Then
            ' After rounding to hundreds, only 10000 to 10800 can fall in this open range, and
            ' each becomes 10000; 9900 and 10900 themselves are kept.
            Volu_QG = 10000
        End If
        '球罐质量计算
        '***************
        '*********************
        Dou0 = QG_SR * Math.Sin(Pi / ZT_N) * 2 - 2 * ZT_R '斜杆的水平长度
        ' Pythagoras with the vertical leg Ls: a horizontal run of 4000 and Ls = 3000 give a rod
        ' length of 5000.
        Dou0 = Dou0 ^ 2 + Ls ^ 2
        Dou0 = Dou0 ^ 0.5   '斜杆的长度
        ' Shell mass is mid-surface area times thickness times steel density; dividing by 1000^3
        ' turns mm³ into m³, so the result is in kg.
        m1 = Pi * (QGDcp ^ 2) * QG_T * RouSteel / (1000 ^ 3)  '球壳
        ' Contents mass is the inner-sphere volume times Rou2 times the factor Kmat, again
        ' converted from mm³.
        m2 = Pi / 6 * (QGDi ^ 3) * Rou2 * Kmat / (1000 ^ 3)  '物料
        ' Snow mass uses the projected outer circle, with the area in mm² converted by 1000^2,
        ' times SnowP and Cs, divided by gravity to turn the load into a mass.
        m4 = Pi / 4 / gravity * (QGDo ^ 2) * SnowP * Cs / (1000 ^ 2)  '积雪质量m4
        '当前球罐最外缘到球壳中心距离：QG_SR+QG_T/2
        m6ZT = ZT_N * Pi * (ZTdo ^ 2 - ZTdi ^ 2) * QG_H * RouSteel / 4 / (1000 ^ 3) '支柱质量m6
        ' Tie-rod mass covers ZT_N solid round bars of diameter dlagan and length Dou0, so the
        ' count of rods equals the count of columns.
        m6lagan = ZT_N * Pi * (dlagan ^ 2) * Dou0 * RouSteel / 4 / (1000 ^ 3)  '拉杆质量m6lagan

        ' Rod cross-section area in mm², rounded to one decimal; no mass uses it, and it is
        ' exported to Para.dat as Alink8.
        Alink8 = Pi * (dlagan ^ 2) / 4
        Alink8 = Math.Round(Alink8, 1)

        ' m0 sums every mass. m5 and m7 come straight from the input boxes, while the rest were
        ' derived above.
        m6 = m6ZT + m6lagan '支柱和拉杆质量m6
        m0 = m1 + m2 + m4 + m5 + m6 + m7    '操作质量

        ' Tie-rod influence factor from r = Ls / QG_H as 1 - r²(3 - 2r): r = 0.5 gives 1 - 0.25·2
        ' = 0.5, r = 0 gives 1, and r = 1 gives 0, which makes T1 zero.
        KesaiL = 1 - (Ls / QG_H) ^ 2 * (3 - 2 * Ls / QG_H)   '拉杆影响系数ξ
        ' Fundamental period from the mass m0 and the frame stiffness 3·ZT_N·E·I / (H³·KesaiL);
        ' the extra /1000 reconciles kg, mm and MPa. A negative quantity under the root yields
        ' NaN, which then flows into every seismic and wind result.
        T1 = Pi * (m0 * (QG_H ^ 3) * KesaiL / 1000 / (3 * ZT_N * ESteel * I_ZT)) ^ 0.5
        '上式单位换算1/1000*m^-3

        '****************************************************
        'Start Print the results

        Call OutPut(RichResult, "球壳质量m1", Math.Round(m1, 2).ToString)
        Call OutPut(RichResult, "物料质量m2", Math.Round(m2, 2).ToString)
        Call OutPut(RichResult, "积雪质量m4", Math.Round(m4, 2).ToString)
        Call OutPut(RichResult, "保温层质量m5", Math.Round(m5, 2).ToString)
        Call OutPut(RichResult, "支柱质量m6_1", Math.Round(m6ZT, 2).ToString)
        Call OutPut(RichResult, "拉杆质量m6_2", Math.Round(m6lagan, 2).ToString)
        Call OutPut(RichResult, "支柱和拉杆质量m6", Math.Round(m6, 2).ToString)
        Call OutPut(RichResult, "附件质量m7", Math.Round(m7, 2).ToString)
        Call OutPut(RichResult, "操作质量m0", Math.Round(m0, 2).ToString)
        Call OutPut(RichResult, "底面至上支耳销子中心距离l", Math.Round(Ls, 2).ToString)
        Call OutPut(RichResult, "支柱截面惯性矩I", Math.Round(I_ZT, 2).ToString)
        Call OutPut(RichResult, "拉杆影响系数ξ", Math.Round(KesaiL, 2).ToString)
        ' Only the displayed text is rounded; the unrounded T1 is what Seisalf and WindKesai1
        ' receive below.
        Call OutPut(RichResult, "基本自振周期T", Math.Round(T1, 2).ToString)

        Dim str007 As String
        ' Maximum seismic influence coefficient chosen by the intensity text. Text matching none
        ' of the three cases leaves alfmax at whatever value it held before this click.
        str007 = CobSeisDu.Text
        Select Case str007
            Case Is = "7度"
                alfmax = 0.23
            Case Is = "8度"
                alfmax = 0.45
            Case Is = "9度"
                alfmax = 0.9
        End Select
        '地震烈度--最大影响系数

        '************************************************************
        '依据远震近震和所在场地的不同
        Dim str008 As String
        ' Characteristic period Tg depends on both the near/far text and the site class: 远震 with
        ' Ⅲ类 gives 0.55, while 近震 with Ⅲ类 gives 0.4. If either text matches no case, Tg keeps its
        ' previous value.
        str008 = CobJinYuan.Text
Select Case str008
    Case "近震"
        Dim str009 As String
        str009 = CobChangDi.Text
        Select Case str009
            Case Is = "Ⅰ类"
                Tg = 0.2
            Case Is = "Ⅱ类"
                Tg = 0.3
            Case Is = "Ⅲ类"
                Tg = 0.4
            Case Is = "Ⅳ类"
                Tg = 0.65
        End Select
    Case "远震"
        Dim str010 As String
        str010 = CobChangDi.Text
        Select Case str010
            Case Is = "Ⅰ类"
                Tg = 0.25
            Case Is = "Ⅱ类"
                Tg = 0.4
            Case Is = "Ⅲ类"
                Tg = 0.55
            Case Is = "Ⅳ类"
                Tg = 0.85
        End Select
End Select
        ' Seisalf combines alfmax, Tg and T1, so this step has to follow both lookups and the
        ' period calculation.
        alf = Seisalf(alfmax, Tg, T1)
        ' Equivalent acceleration scales the coefficient by m0 over the shell-plus-support mass.
        ' It is rounded to three decimals here, and that value goes to Para.dat; only the display
        ' below rounds it to two.
        Kgeqv = alf * Cz * m0 / (m1 + m6)
        Kgeqv = Math.Round(Kgeqv, 3)


        Call OutPut(RichResult, "地震影响系数a", Math.Round(alf, 2).ToString)
        Call OutPut(RichResult, "当量加速度", Math.Round(Kgeqv, 2).ToString)


        '***************************************************************

        WKesai1 = WindKesai1(T1)
        ' Wind factors: Wk1 is fixed at 0.4, Wk2 grows with the WindKesai1 result (2.0 gives 1 +
        ' 0.7 = 1.7), Wf1 comes from the roughness text and the height converted to metres, and
        ' Wf2 is fixed at 1.1.
        Wk1 = 0.4
        Wk2 = 1 + 0.35 * WKesai1
        Wf1 = Windfi(CobWindABC.Text, QG_H / 1000)
        Wf2 = 1.1
        ' Basic pressure times all four factors, rounded to one decimal: WindP = 500 with Wk2 =
        ' 1.7 and Wf1 = 1.0 gives 500 · 0.4 · 1.7 · 1.0 · 1.1 = 374.0.
        WindEqv = WindP * Wk1 * Wk2 * Wf1 * Wf2
        WindEqv = Math.Round(WindEqv, 1)

        Call OutPut(RichResult, "当量风压", Math.Round(WindEqv, 2).ToString)

        ' Equivalent snow pressure is SnowP scaled by Cs and rounded to one decimal for Para.dat.
        SnowEqv = Cs * SnowP
        SnowEqv = Math.Round(SnowEqv, 1)

        Call OutPut(RichResult, "当量雪压", Math.Round(SnowEqv, 2).ToString)

        ' QG_CS is parsed only here, after the load calculations, because nothing above uses it;
        ' it reaches only Para.dat and the raw file.
        QG_CS = InputTxt(TxtQG_CS)
        Dim Str100 As String
        ' The mesh-density text sets three assignment strings: 疏 and 中 differ only in kvertical (8
        ' versus 6), and 密 uses smaller values for all three. Unmatched text leaves str1 to str3
        ' as they were.
        Str100 = CobMeshGrid.Text
        Select Case Str100
            Case Is = "疏"
                str1 = "khatarc=4"
                str2 = "kvertical=8"
                str3 = "kRtubearc=3"
            Case Is = "中"
                str1 = "khatarc=4"
                str2 = "kvertical=6"
                str3 = "kRtubearc=3"
            Case Is = "密"
                str1 = "khatarc=2"
                str2 = "kvertical=4"
                str3 = "kRtubearc=2"
        End Select '网格疏密

        ' Enabling comes last, so an exception anywhere above never switches the exports on with
        ' partly computed Kgeqv, WindEqv, SnowEqv or Alink8.
        Button4.Enabled = True '计算结束之后才可以导出
        Button6.Enabled = True

    End Sub

''' <summary>
''' Saves the raw text of every input control, not the parsed numbers, to a .UZ file chosen by the
''' user, one control per line.
''' </summary>
Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '保存数据
        Dim Str As String, i As Integer, Dou As Double, Int As Integer    '文件名设计变量

        Dim SaveFileDialog1 As New SaveFileDialog

        SaveFileDialog1.InitialDirectory = Application.StartupPath
        ' Default name and a single .UZ filter; cancelling leaves the method before any file is
        ' touched.
        SaveFileDialog1.FileName = "U形柱球罐"
        SaveFileDialog1.Filter = "U形柱球罐 文件 (*.UZ)|*.UZ"
        SaveFileDialog1.FilterIndex = 0

        If SaveFileDialog1.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            Str = SaveFileDialog1.FileName
        End If

        ' CreateText replaces any existing file of the same name.
        Dim sw As IO.StreamWriter = IO.File.CreateText(Str)
        Try
            ' Line order is the file format: 26 lines, with the twenty text boxes first, then the
            ' five combos, then QG_CS. Button3_Click reads them back by position through StrPass,
            ' so a field added or moved must change both handlers at the same position.
            sw.WriteLine(StrLock(TxtQG_SR.Text))
            sw.WriteLine(StrLock(TxtQG_T.Text))
            sw.WriteLine(StrLock(TxtQG_H.Text))
            sw.WriteLine(StrLock(TxtZT_N.Text))
            sw.WriteLine(StrLock(TxtZT_R.Text))
            sw.WriteLine(StrLock(TxtZT_T.Text))
            sw.WriteLine(StrLock(TxtQG_A.Text))
            sw.WriteLine(StrLock(TxtTB_T.Text))
            sw.WriteLine(StrLock(TxtTB_S.Text))
            sw.WriteLine(StrLock(TxtTB_JD.Text))
            sw.WriteLine(StrLock(Txtdlagan.Text))
            sw.WriteLine(StrLock(TxtRou2.Text))
            sw.WriteLine(StrLock(TxtKmat.Text))
            sw.WriteLine(StrLock(Txtm5.Text))
            sw.WriteLine(StrLock(Txtm7.Text))
            sw.WriteLine(StrLock(TxtRou3.Text))
            sw.WriteLine(StrLock(TxtPd.Text))
            sw.WriteLine(StrLock(TxtPT.Text))
            sw.WriteLine(StrLock(TxtWindP.Text))
            sw.WriteLine(StrLock(TxtSnowP.Text))
            sw.WriteLine(StrLock(CobWindABC.Text))
            sw.WriteLine(StrLock(CobSeisDu.Text))
            sw.WriteLine(StrLock(CobJinYuan.Text))
            sw.WriteLine(StrLock(CobChangDi.Text))
            sw.WriteLine(StrLock(CobMeshGrid.Text))
            sw.WriteLine(StrLock(TxtQG_CS.Text))

        Catch Err As Exception
            ' A write error shows the exception text, and execution then continues to the Close
            ' below, which can leave a shorter file.
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close() '将变量信息输出到文本文件中

    End Sub

''' <summary>
''' Restores control texts from a .UZ file written by Button1_Click; it only sets text and does not
''' recompute.
''' </summary>
Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '输入数据
        Dim Str As String, i As Integer, Dou As Double, Int As Integer    '文件名设计变量

        Dim OpenFileDialog666 As New OpenFileDialog

        OpenFileDialog666.InitialDirectory = Application.StartupPath
        OpenFileDialog666.Filter = "U形柱球罐 文件 (*.UZ)|*.UZ"
        OpenFileDialog666.FilterIndex = 0


        If OpenFileDialog666.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            Str = OpenFileDialog666.FileName
        End If

        ' Lines are consumed strictly in sequence, one ReadLine per control, so a file written in
        ' a different field order fills the wrong boxes without raising any error.
        Dim sr As IO.StreamReader = IO.File.OpenText(Str)
        Try
            ' Loading only fills the controls. Nothing is recalculated, so the export buttons
            ' are disabled until the next calculation.
            TxtQG_SR.Text = StrPass(sr.ReadLine)
            TxtQG_T.Text = StrPass(sr.ReadLine)
            TxtQG_H.Text = StrPass(sr.ReadLine)
            TxtZT_N.Text = StrPass(sr.ReadLine)
            TxtZT_R.Text = StrPass(sr.ReadLine)
            TxtZT_T.Text = StrPass(sr.ReadLine)
            TxtQG_A.Text = StrPass(sr.ReadLine)
            TxtTB_T.Text = StrPass(sr.ReadLine)
            TxtTB_S.Text = StrPass(sr.ReadLine)
            TxtTB_JD.Text = StrPass(sr.ReadLine)
            Txtdlagan.Text = StrPass(sr.ReadLine)
            TxtRou2.Text = StrPass(sr.ReadLine)
            TxtKmat.Text = StrPass(sr.ReadLine)
            Txtm5.Text = StrPass(sr.ReadLine)
            Txtm7.Text = StrPass(sr.ReadLine)
            TxtRou3.Text = StrPass(sr.ReadLine)
            TxtPd.Text = StrPass(sr.ReadLine)
            TxtPT.Text = StrPass(sr.ReadLine)
            TxtWindP.Text = StrPass(sr.ReadLine)
            TxtSnowP.Text = StrPass(sr.ReadLine)
            ' Combos are restored by setting Text, and the seismic, site, wind-roughness and mesh
            ' lookups in Button2_Click match on exactly these restored strings.
            CobWindABC.Text = StrPass(sr.ReadLine)
            CobSeisDu.Text = StrPass(sr.ReadLine)
            CobJinYuan.Text = StrPass(sr.ReadLine)
            CobChangDi.Text = StrPass(sr.ReadLine)
            CobMeshGrid.Text = StrPass(sr.ReadLine)
            TxtQG_CS.Text = StrPass(sr.ReadLine)

        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        ' The reader is closed whether or not reading failed, because the Catch above shows the
        ' error and lets execution continue.
        sr.Close()
        Button4.Enabled = False
        Button6.Enabled = False

    End Sub

''' <summary>
''' Exports the full model. It asks for a working folder, copies zhengli.exe there, writes
''' start100.ans and the macro files plus 1_00.raw and Para.dat, and then offers to launch ANSYS.
''' Each file has its own writer and Try, so an error while writing one file's contents is reported
''' and the later files are still written.
''' </summary>
Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        '导出ANSYS命令数据


        '*******************************************
        Dim Strfoder As String, NewFile As String, newStr As String, ShortStr As String   '命令流文件名
        Dim Stri As Integer
        Dim FolderBrowserDialog1 As New FolderBrowserDialog     '定义文件夹窗体
        Dim int As Integer

        '*******************************************
        '选择文件夹
        FolderBrowserDialog1.Description = "选择或创建ANSYS工作目录文件夹" + ChrW(10) + _
    ChrW(13) + "请不要使用中文字符！"

        ' The folder dialog starts in the program folder; cancelling ends the export with nothing
        ' written.
        FolderBrowserDialog1.SelectedPath = Application.StartupPath
        If FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            Strfoder = FolderBrowserDialog1.SelectedPath
        End If
        '*******************************************
        '将Zhengli.exe拷贝到工作路径下
        If (System.IO.File.Exists(Strfoder + "\zhengli.exe")) = False Then
            System.IO.File.Copy(Application.StartupPath & "\trans\zhengli.exe", Strfoder + "\zhengli.exe")
        End If


        '**************************************************************
        '开始写文件
        '**************************************************************
        NewFile = Strfoder + "\start100.ans" '写入文件，文件名
        ' start100.ans defines one *ABBR per macro, each running /input on a file of the given
        ' name. The names here must match the files created later in this method.
        Dim SW As IO.StreamWriter = IO.File.CreateText(NewFile)

        Try '出错时执行
            SW.WriteLine("*ABBR,dm_run,/input,UZ,mac")
            SW.WriteLine("*ABBR,ld_case1,/input,Load_Case1,mac")
            SW.WriteLine("*ABBR,ld_case2,/input,Load_Case2,mac")
            SW.WriteLine("*ABBR,ld_case3,/input,Load_Case3,mac")
            SW.WriteLine("*ABBR,ld_case4,/input,Load_Case4,mac")
            SW.WriteLine("*ABBR,D_path,/input,define_path,mac")
            SW.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            SW.WriteLine("*ABBR,P_a,/input,P_area,mac")
            SW.WriteLine("*ABBR,wind,/input,wind,mac")
            SW.WriteLine("*ABBR,snow,/input,snow,mac")
            SW.WriteLine("*ABBR,1/2N,/input,N2,mac")
            SW.WriteLine("*ABBR,leg_1/2n,/input,leg_2N,mac")
            SW.WriteLine("*ABBR,shell_1/2n,/input,shell_2N,mac")
            SW.WriteLine("*ABBR,leg,/input,leg_all,mac")
            SW.WriteLine("*ABBR,shell,/input,shell_all,mac")
            SW.WriteLine("*ABBR,all,/input,all,mac")
            SW.WriteLine("*ABBR,to_report,/input,trans,mac")
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '****************************************************************        

        NewFile = Strfoder + "\define_path.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            ' LnameFile chooses between two prepared text variants. The same test picks the
            ' variants for wind, snow, UZ and the four load cases, so all of them follow one
            ' choice.
            If LnameFile = "APDL" Then
                SW.WriteLine(TBUZpathmac)
            Else
                SW.WriteLine(TBUZpath2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '***************************************************************
        '处理plot_path.mac文件
        NewFile = Strfoder + "\plot_path.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(plotpathmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '***************************************************************
        '处理p_area.mac文件
        NewFile = Strfoder + "\P_area.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            ' P_area.mac content comes from P_areamac() and does not depend on LnameFile.
            SW.WriteLine(P_areamac())
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '****************************************************************
        '处理wind.mac文件
        NewFile = Strfoder + "\wind.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(windmac)
            Else
                SW.WriteLine(wind2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '***************************************************************
        '处理snow.mac文件
        NewFile = Strfoder + "\snow.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(snowmac)
            Else
                SW.WriteLine(snow2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '**************************************************************
        '处理N2.mac文件
        NewFile = Strfoder + "\N2.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            ' N2, leg_2N and shell_2N are the files behind the 1/2N, leg_1/2n and shell_1/2n
            ' abbreviations in start100.ans.
            SW.WriteLine(N2mac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理leg_2N.mac文件
        NewFile = Strfoder + "\leg_2N.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(leg_2Nmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理shell_2N.mac文件
        NewFile = Strfoder + "\shell_2N.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(shell_2Nmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理leg_all.mac文件
        NewFile = Strfoder + "\leg_all.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(leg_allmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理shell_all.mac文件
        NewFile = Strfoder + "\shell_all.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(shell_allmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理all.mac文件
        NewFile = Strfoder + "\all.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            ' all.mac is the only macro whose text is spelled out in this method: it reselects
            ' everything and replots.
            SW.WriteLine("alls")
            SW.WriteLine("ALLSEL,BELOW,volu")
            SW.WriteLine("/replot")
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理trans.mac
        NewFile = Strfoder + "\trans.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行

            SW.WriteLine(transmac)

        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*******************************************************************
        '处理1_00.raw文件
        '新建物理环境"1_00.raw"文件，将用户输入信息写入ANSYS WSB文件
        NewFile = Strfoder + "\1_00.raw" '写入文件，文件名
        ' The raw file is written with the GB2312 encoding because its labels and combo texts are
        ' Chinese; the other files go through File.CreateText, which writes UTF-8.
        SW = New IO.StreamWriter(NewFile, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            ' Layout: ten lines of 0, a blank line, a title, an image path, one StrTrans
            ' label/value line per input, and then the closing markers $ $ and #. Values are taken
            ' from the control texts as typed, not from the parsed fields.
            For i = 1 To 10
                SW.WriteLine("0")
            Next
            SW.WriteLine("")
            SW.WriteLine("球罐设计")
            SW.WriteLine("bmp\UZ.jpg")
            SW.WriteLine(StrTrans("球罐内半径QG_SR", TxtQG_SR.Text))
            SW.WriteLine(StrTrans("球壳厚度QG_T", TxtQG_T.Text))
            SW.WriteLine(StrTrans("支柱总高度Ho", TxtQG_H.Text))
            SW.WriteLine(StrTrans("支柱数量ZT_N", TxtZT_N.Text))
            SW.WriteLine(StrTrans("支柱外半径ZT_R", TxtZT_R.Text))
            SW.WriteLine(StrTrans("支柱厚度ZT_T", TxtZT_T.Text))
            SW.WriteLine(StrTrans("U形柱高度H", TxtQG_A.Text))
            SW.WriteLine(StrTrans("底托板厚度t1", TxtTB_T.Text))
            SW.WriteLine(StrTrans("托板外缘宽度W", TxtTB_S.Text))
            SW.WriteLine(StrTrans("托板直边夹角α", TxtTB_JD.Text))
            SW.WriteLine(StrTrans("拉杆直径d", Txtdlagan.Text))
            SW.WriteLine(StrTrans("球壳厚度划分数", TxtQG_CS.Text))
            ' Header row: StrTrans gets a fixed label with the word 数据 in place of an input value.
            SW.WriteLine(StrTrans("设计载荷：", "数据"))
            SW.WriteLine(StrTrans("物料密度(Kg/m3)", TxtRou2.Text))
            SW.WriteLine(StrTrans("充装系数", TxtKmat.Text))
            SW.WriteLine(StrTrans("保温层质量(Kg)", Txtm5.Text))
            SW.WriteLine(StrTrans("附件质量(Kg)", Txtm7.Text))
            SW.WriteLine(StrTrans("试验液体密度(Kg/m3)", TxtRou3.Text))
            SW.WriteLine(StrTrans("设计压力(MPa)", TxtPd.Text))
            SW.WriteLine(StrTrans("液压试验压力(MPa)", TxtPT.Text))
            SW.WriteLine(StrTrans("基本风压(Pa)", TxtWindP.Text))
            SW.WriteLine(StrTrans("基本雪压(Pa)", TxtSnowP.Text))
            SW.WriteLine(StrTrans("地面粗糙度类别", CobWindABC.Text))
            SW.WriteLine(StrTrans("地震设防烈度", CobSeisDu.Text))
            SW.WriteLine(StrTrans("设计地震分组", CobJinYuan.Text))
            SW.WriteLine(StrTrans("场地土类别", CobChangDi.Text))
            SW.WriteLine("$ $")
            SW.WriteLine("#")
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '****************************************************************
        '处理UZ.mac文件
        '将命令流写入ANSYS  apdl文件
        NewFile = Strfoder + "\UZ.mac" '写入文件，文件名
        ' UZ.mac is the model macro that the dm_run abbreviation runs.
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(UZ_1mac)
            Else
                SW.WriteLine(UZ_2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中


        '***************************************************************
        '处理Load_Case1.mac
        NewFile = Strfoder + "\Load_Case1.mac" '写入文件，文件名
        ' Load_Case1 to Load_Case4 are the files behind the ld_case1 to ld_case4 abbreviations,
        ' and each picks its variant by LnameFile.
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(LC1_1mac)
            Else
                SW.WriteLine(LC1_2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '***************************************************************

        NewFile = Strfoder + "\Load_Case2.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(LC2_1mac)
            Else
                SW.WriteLine(LC2_2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中


        NewFile = Strfoder + "\Load_Case3.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(LC3_1mac)
            Else
                SW.WriteLine(LC3_2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        NewFile = Strfoder + "\Load_Case4.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(LC4_1mac)
            Else
                SW.WriteLine(LC4_2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中


        '***************************************************************
        '处理Para.dat
        NewFile = Strfoder + "\Para.dat" '写入文件，文件名
        ' Para.dat is built from the calculated shared fields rather than from control text, so it
        ' reflects the last Button2_Click run even if boxes were edited since. Each value goes
        ' through ToString and back to Double before StrOutPut formats its name/value line.
        SW = IO.File.CreateText(NewFile)
        Try
            SW.WriteLine(StrOutPut("QG_SR", CType(QG_SR.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_T", CType(QG_T.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_H", CType(QG_H.ToString, Double)))
            SW.WriteLine(StrOutPut("ZT_N", CType(ZT_N.ToString, Double)))
            SW.WriteLine(StrOutPut("ZT_R", CType(ZT_R.ToString, Double)))
            SW.WriteLine(StrOutPut("ZT_T", CType(ZT_T.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_A", CType(QG_A.ToString, Double)))
            SW.WriteLine(StrOutPut("TB_T", CType(TB_T.ToString, Double)))
            SW.WriteLine(StrOutPut("TB_S", CType(TB_S.ToString, Double)))
            SW.WriteLine(StrOutPut("TB_JD", CType(TB_JD.ToString, Double)))
            SW.WriteLine(StrOutPut("Alink8", CType(Alink8.ToString, Double)))
            SW.WriteLine(StrOutPut("Kgeqv", CType(Kgeqv.ToString, Double)))
            SW.WriteLine(StrOutPut("WindEqv", CType(WindEqv.ToString, Double)))
            SW.WriteLine(StrOutPut("SnowEqv", CType(SnowEqv.ToString, Double)))
            SW.WriteLine(StrOutPut("Pd", CType(Pd.ToString, Double)))
            SW.WriteLine(StrOutPut("PT", CType(PT.ToString, Double)))
            SW.WriteLine(StrOutPut("ROU2", CType(Rou2.ToString, Double)))
            SW.WriteLine(StrOutPut("ROU3", CType(Rou3.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_CS", CType(QG_CS.ToString, Double)))
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中


        '****************************************************************
        '是否开始分析

        int = MsgBox("ANSYS命令文件保存于文件夹<" + Strfoder + ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        ' MsgBox returns 6 for Yes.
        If int = 6 Then
            ' Setting the current directory makes the launched program start in the folder that
            ' holds start100.ans and the macros.
            System.Environment.CurrentDirectory = Strfoder
            Try
                ' Only two fixed install paths are checked, C: first. If neither exists, nothing
                ' is launched and no message appears; the message below shows only when
                ' Process.Start throws.
                If System.IO.File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    System.Diagnostics.Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
                ElseIf System.IO.File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    System.Diagnostics.Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
                End If
            Catch Err As Exception
                MsgBox("请检查是否安装ANSYS10.0软件")
            End Try
            '若安装ANSys10.0，则直接进入分析程序
        End If


    End Sub

''' <summary>
''' Returns to the main menu form. Close also raises Closing, whose handler calls Show again, which
''' has no further effect on a form that is already visible.
''' </summary>
Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '显示主菜单
        FrmMain1.Show()

        Me.Close()

    End Sub

''' <summary>
''' Showing the main form on Closing covers the title-bar close as well as Button5, so the main menu
''' reappears however this form is dismissed.
''' </summary>
Private Sub FrmUZ_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmMain1.Show()

    End Sub

''' <summary>
''' Exports the 1/2N model with the same folder, zhengli.exe, path, area, leg_all, shell_all, all,
''' trans, 1_00.raw and Para.dat steps as Button4_Click. Here start100.ans defines load_PD and
''' load_PT instead of the load cases and the wind, snow and half-model macros, and Load_Pd.mac and
''' Load_PT.mac are written. Exporting both models into one folder overwrites the shared names and
''' leaves the other export's remaining files in place.
''' </summary>
Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '******************************************************

        '導出1/2N模型的ANSYS命令數據


        '*******************************************
        Dim Strfoder As String, NewFile As String, newStr As String, ShortStr As String   '命令流文件名
        Dim Stri As Integer
        Dim FolderBrowserDialog1 As New FolderBrowserDialog     '定义文件夹窗体
        Dim int As Integer

        '*******************************************
        '选择文件夹
        FolderBrowserDialog1.Description = "选择或创建ANSYS工作目录文件夹" + ChrW(10) + _
    ChrW(13) + "请不要使用中文字符！"

        FolderBrowserDialog1.SelectedPath = Application.StartupPath
        If FolderBrowserDialog1.ShowDialog() = DialogResult.Cancel Then
            Exit Sub
        Else
            Strfoder = FolderBrowserDialog1.SelectedPath
        End If
        '*******************************************
        '将Zhengli.exe拷贝到工作路径下
        If (System.IO.File.Exists(Strfoder + "\zhengli.exe")) = False Then
            System.IO.File.Copy(Application.StartupPath & "\trans\zhengli.exe", Strfoder + "\zhengli.exe")
        End If


        '**************************************************************
        '开始写文件
        '**************************************************************
        NewFile = Strfoder + "\start100.ans" '写入文件，文件名
        Dim SW As IO.StreamWriter = IO.File.CreateText(NewFile)

        Try '出错时执行
            ' These abbreviations must match the files this method writes: UZ, Load_Pd, Load_PT,
            ' define_path, plot_path, P_area, leg_all, shell_all, all and trans.
            SW.WriteLine("*ABBR,dm_run,/input,UZ,mac")
            SW.WriteLine("*ABBR,load_PD,/input,Load_Pd,mac")
            SW.WriteLine("*ABBR,load_PT,/input,Load_PT,mac")
            SW.WriteLine("*ABBR,D_path,/input,define_path,mac")
            SW.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            SW.WriteLine("*ABBR,P_a,/input,P_area,mac")
            SW.WriteLine("*ABBR,leg,/input,leg_all,mac")
            SW.WriteLine("*ABBR,shell,/input,shell_all,mac")
            SW.WriteLine("*ABBR,all,/input,all,mac")
            SW.WriteLine("*ABBR,to_report,/input,trans,mac")
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '****************************************************************        

        NewFile = Strfoder + "\define_path.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            If LnameFile = "APDL" Then
                SW.WriteLine(TBUZpathmac)
            Else
                SW.WriteLine(TBUZpath2mac)
            End If
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '***************************************************************
        '处理plot_path.mac文件
        NewFile = Strfoder + "\plot_path.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(plotpathmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '***************************************************************
        '处理p_area.mac文件
        NewFile = Strfoder + "\P_area.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(P_areamac())
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '*****************************************************************
        '处理leg_all.mac文件
        NewFile = Strfoder + "\leg_all.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(leg_allmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理shell_all.mac文件
        NewFile = Strfoder + "\shell_all.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(shell_allmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理all.mac文件
        NewFile = Strfoder + "\all.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine("alls")
            SW.WriteLine("ALLSEL,BELOW,volu")
            SW.WriteLine("/replot")
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '*****************************************************************
        '处理trans.mac
        NewFile = Strfoder + "\trans.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行

            SW.WriteLine(transmac)

        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中
        '****************************************************************
        '處理1_00.raw文件 (寫入"0")
        NewFile = Strfoder + "\1_00.raw" '写入文件，文件名
        ' Line for line the same GB2312 raw file as the full export writes.
        SW = New IO.StreamWriter(NewFile, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            For i = 1 To 10
                SW.WriteLine("0")
            Next
            SW.WriteLine("")
            SW.WriteLine("球罐设计")
            SW.WriteLine("bmp\UZ.jpg")
            SW.WriteLine(StrTrans("球罐内半径QG_SR", TxtQG_SR.Text))
            SW.WriteLine(StrTrans("球壳厚度QG_T", TxtQG_T.Text))
            SW.WriteLine(StrTrans("支柱总高度Ho", TxtQG_H.Text))
            SW.WriteLine(StrTrans("支柱数量ZT_N", TxtZT_N.Text))
            SW.WriteLine(StrTrans("支柱外半径ZT_R", TxtZT_R.Text))
            SW.WriteLine(StrTrans("支柱厚度ZT_T", TxtZT_T.Text))
            SW.WriteLine(StrTrans("U形柱高度H", TxtQG_A.Text))
            SW.WriteLine(StrTrans("底托板厚度t1", TxtTB_T.Text))
            SW.WriteLine(StrTrans("托板外缘宽度W", TxtTB_S.Text))
            SW.WriteLine(StrTrans("托板直边夹角α", TxtTB_JD.Text))
            SW.WriteLine(StrTrans("拉杆直径d", Txtdlagan.Text))
            SW.WriteLine(StrTrans("球壳厚度划分数", TxtQG_CS.Text))
            SW.WriteLine(StrTrans("设计载荷：", "数据"))
            SW.WriteLine(StrTrans("物料密度(Kg/m3)", TxtRou2.Text))
            SW.WriteLine(StrTrans("充装系数", TxtKmat.Text))
            SW.WriteLine(StrTrans("保温层质量(Kg)", Txtm5.Text))
            SW.WriteLine(StrTrans("附件质量(Kg)", Txtm7.Text))
            SW.WriteLine(StrTrans("试验液体密度(Kg/m3)", TxtRou3.Text))
            SW.WriteLine(StrTrans("设计压力(MPa)", TxtPd.Text))
            SW.WriteLine(StrTrans("液压试验压力(MPa)", TxtPT.Text))
            SW.WriteLine(StrTrans("基本风压(Pa)", TxtWindP.Text))
            SW.WriteLine(StrTrans("基本雪压(Pa)", TxtSnowP.Text))
            SW.WriteLine(StrTrans("地面粗糙度类别", CobWindABC.Text))
            SW.WriteLine(StrTrans("地震设防烈度", CobSeisDu.Text))
            SW.WriteLine(StrTrans("设计地震分组", CobJinYuan.Text))
            SW.WriteLine(StrTrans("场地土类别", CobChangDi.Text))
            SW.WriteLine("$ $")
            SW.WriteLine("#")
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '****************************************************************
        '處理UZ.mac文件
        NewFile = Strfoder + "\UZ.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            ' Unlike Button4_Click, this ignores LnameFile and always writes UZ_1_2Nmac.
            SW.WriteLine(UZ_1_2Nmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中


        '****************************************************************
        '處理Load_Pd.mac文件
        NewFile = Strfoder + "\Load_Pd.mac" '写入文件，文件名
        ' Load_Pd.mac and Load_PT.mac are the files behind load_PD and load_PT, and each gets a
        ' single fixed text with no LnameFile choice.
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(Pd_2Nmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '****************************************************************
        '處理Load_PT.mac文件
        NewFile = Strfoder + "\Load_PT.mac" '写入文件，文件名
        SW = IO.File.CreateText(NewFile)
        Try '出错时执行
            SW.WriteLine(PT_2Nmac)
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中

        '***************************************************************
        '处理Para.dat
        NewFile = Strfoder + "\Para.dat" '写入文件，文件名
        ' Same Para.dat content as the full export, taken from the shared calculated fields.
        SW = IO.File.CreateText(NewFile)
        Try
            SW.WriteLine(StrOutPut("QG_SR", CType(QG_SR.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_T", CType(QG_T.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_H", CType(QG_H.ToString, Double)))
            SW.WriteLine(StrOutPut("ZT_N", CType(ZT_N.ToString, Double)))
            SW.WriteLine(StrOutPut("ZT_R", CType(ZT_R.ToString, Double)))
            SW.WriteLine(StrOutPut("ZT_T", CType(ZT_T.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_A", CType(QG_A.ToString, Double)))
            SW.WriteLine(StrOutPut("TB_T", CType(TB_T.ToString, Double)))
            SW.WriteLine(StrOutPut("TB_S", CType(TB_S.ToString, Double)))
            SW.WriteLine(StrOutPut("TB_JD", CType(TB_JD.ToString, Double)))
            SW.WriteLine(StrOutPut("Alink8", CType(Alink8.ToString, Double)))
            SW.WriteLine(StrOutPut("Kgeqv", CType(Kgeqv.ToString, Double)))
            SW.WriteLine(StrOutPut("WindEqv", CType(WindEqv.ToString, Double)))
            SW.WriteLine(StrOutPut("SnowEqv", CType(SnowEqv.ToString, Double)))
            SW.WriteLine(StrOutPut("Pd", CType(Pd.ToString, Double)))
            SW.WriteLine(StrOutPut("PT", CType(PT.ToString, Double)))
            SW.WriteLine(StrOutPut("ROU2", CType(Rou2.ToString, Double)))
            SW.WriteLine(StrOutPut("ROU3", CType(Rou3.ToString, Double)))
            SW.WriteLine(StrOutPut("QG_CS", CType(QG_CS.ToString, Double)))
        Catch Err As Exception
            MsgBox(Err.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        SW.Close() '将变量信息输出到文本文件中


        '****************************************************************
        '是否开始分析

        int = MsgBox("ANSYS命令文件保存于文件夹<" + Strfoder + ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        ' Same launch prompt as the full export: 6 is the Yes result, and only the two fixed paths
        ' are tried.
        If int = 6 Then
            System.Environment.CurrentDirectory = Strfoder
            Try
                If System.IO.File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    System.Diagnostics.Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
                ElseIf System.IO.File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    System.Diagnostics.Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
                End If
            Catch Err As Exception
                MsgBox("请检查是否安装ANSYS10.0软件")
            End Try
            '若安装ANSys10.0，则直接进入分析程序
        End If


    End Sub
End Class
