' Calculates loads for a spherical tank standing on legs joined by tie rods, and writes ANSYS
' input files for that tank. The calculate button reads the text boxes into shared variables and
' derives the masses, the natural period and the equivalent seismic, wind and snow loads. It
' prints them to RichResult and only then enables the two export buttons. Each export writes a
' fixed set of macros, a GB2312 report file and Para.dat into a chosen folder, and Para.dat is
' built from the shared variables of the last calculation. Saving and loading a .ZL file pass the
' inputs through StrLock and StrPass in one fixed line order, and loading disables the exports
' until the next calculation.
Imports System.Math
Imports System.IO

Public Class FrmZL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prepares the form before it is shown: it centres the form, sets the tab order, fills the
    ''' site class list and keeps both export buttons off until a calculation has run.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '指定窗口位置
        Dim screen As System.Windows.Forms.Screen
        '主屏幕对象
        screen = System.Windows.Forms.Screen.PrimaryScreen
        ' This is half of the working area's right edge minus the form width. On a working area
        ' that starts at x = 0 and is 1920 wide, an 800-wide form lands at 560. The Double
        ' quotient is converted implicitly to the Integer property with banker's rounding, so
        ' 560.5 becomes 560.
        Me.Left = (screen.WorkingArea.Right - Me.Width) / 2
        Me.Top = (screen.WorkingArea.Bottom - Me.Height) / 2

        '设定相应的Tabindex
        Me.TxtWindP.TabIndex = 0
        Me.CobWindABC.TabIndex = 1
        Me.CobSeisDu.TabIndex = 2
        Me.CobJinYuan.TabIndex = 3
        Me.CobChangDi.TabIndex = 5
        Me.CobChangDi.Items.Add("Ⅰ类")
        Me.CobChangDi.Items.Add("Ⅱ类")
        Me.CobChangDi.Items.Add("Ⅲ类")
        Me.CobChangDi.Items.Add("Ⅳ类")
        ' DropDownList limits the site class to the four items added above, which are the exact
        ' texts the Tg selection in Button2_Click matches.
        Me.CobChangDi.DropDownStyle = ComboBoxStyle.DropDownList
        ' Index 1 preselects the second designer item of the mesh list, so the mesh Select Case in
        ' Button2_Click has a selection on the first run.
        Me.CobMeshGrid.SelectedIndex = 1
        ' Both export handlers write Para.dat from values that only Button2_Click computes, so the
        ' buttons stay disabled until it has finished.
        Me.Button4.Enabled = False
        Me.Button6.Enabled = False

    End Sub

    ''' <summary>
    ''' Runs the whole calculation in one pass: inputs, geometry, masses, period, seismic
    ''' coefficient, wind, snow and mesh keywords. Later steps read values set by earlier ones (T1
    ''' feeds both the seismic and the wind factors), so the blocks cannot be reordered freely. The
    ''' export buttons are enabled only on the last lines, so an exception partway through leaves
    ''' them disabled.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        '**********获取几何尺寸************
        Me.RichResult.Clear()
        ' RichResult is cleared first so it shows only this run's lines. Every input goes into a
        ' shared variable, and the export handlers later read these variables, not the text boxes,
        ' when writing Para.dat.
        QG_SR = InputTxt(TxtQG_SR)   '='球罐内半径QG_SR(mm)
        QG_T = InputTxt(TxtQG_T)     '='球壳厚度QG_T(mm)
        QG_H = InputTxt(TxtQG_H)     '='支柱总高度Ho(mm)
        ZT_N = InputTxt(TxtZT_N)     '='支柱数量ZT_N(根)
        ZT_R = InputTxt(TxtZT_R)     '='支柱外半径ZT_R(mm)
        ZT_T = InputTxt(TxtZT_T)     '='支柱厚度ZT_T(mm)
        dlagan = InputTxt(Txtdlagan) '='拉杆直径d(mm)
        Rou2 = InputTxt(TxtRou2)    '='物料密度(Kg/m3)
        Kmat = InputTxt(TxtKmat)    '='充装系数Kmat(取0.9)
        m5 = InputTxt(Txtm5)        '='保温层且圆整到10的整数倍(Kg)
        m7 = InputTxt(Txtm7)        '='附件质量m7(Kg)
        Rou3 = InputTxt(TxtRou3)    '='试验液体密度(Kg/m3)

        Pd = InputTxt(TxtPd)        '='设计压力(MPa)
        PT = InputTxt(TxtPT)        '='液压试验压力(MPa)

        WindP = InputTxt(TxtWindP)    '='基本风压(Pa)
        SnowP = InputTxt(TxtSnowP)    '='基本雪压(Pa)

        '********载荷质量计算*********
        '变量准备
        RouSteel = 7850             '='钢板密度(Kg/m3)
        ' ESteel is in MPa, that is N/mm2, which matches the mm lengths used for I_ZT and QG_H
        ' below.
        ESteel = 2.0 * 10 ^ 5       '='弹性模量(Mpa)
        PrxySteel = 0.3             '='取0.3
        ' The mean diameter adds one thickness and the outer diameter adds two: QG_SR 6000 and
        ' QG_T 40 give QGDi 12000, QGDcp 12040 and QGDo 12080.
        QGDi = 2 * QG_SR            '='球罐内直径QGDi(mm)
        QGDcp = QGDi + QG_T         '='球罐平均直径(mm)
        QGDo = QGDi + QG_T * 2      '='球罐外直径(mm)
        ZTdi = (ZT_R - ZT_T) * 2    '='支柱内直径(mm)
        ZTdo = ZT_R * 2             '='支柱外直径(mm)
        ' Moment of inertia of a hollow circular section: pi/64 times the difference of the fourth
        ' powers of the outer and inner diameters, in mm4.
        I_ZT = Pi / 64 * (ZTdo ^ 4 - ZTdi ^ 4)   '='支柱截面惯性矩(mm4)

        'Ls=底面至上支耳销子中心距离
        Dim a, b, c As Double
        Dim dbcp As Double
        Dim i1 As Double
        Dim tmpL As Double
        ' i1 is the remaining side of a right triangle whose hypotenuse is the outer radius and
        ' whose base is QG_SR - ZT_R. With an outer radius of 6040 and a base of 6000 - 300 =
        ' 5700, the root of 36481600 - 32490000 is about 1997.9, which rounds to 1998. If the base
        ' exceeds the radius, the root of a negative number gives NaN.
        dbcp = QGDo / 2
        tmpL = QG_SR - ZT_R
        i1 = Round(((dbcp) ^ 2 - (tmpL) ^ 2) ^ 0.5, 0)

        ' Ls subtracts that offset and a fixed 500 mm from the total leg height, so QG_H 9000 with
        ' i1 1998 gives 6502.
        Ls = QG_H - i1 - 500

        ' Gives the volume in m3 from the inner radius in mm, then rounds it to a multiple of 100
        ' using Math.Round's round-half-to-even. For example, QG_SR 13000 gives about 9202.8, then
        ' 92.03, then 92, then 9200.
        Volu_QG = Pi * 4 / 3 * (QG_SR / 1000) ^ 3
        Volu_QG = Round(Volu_QG / 100, 0) * 100
        ' Rounded volumes from 10000 through 10800 all become exactly 10000. The values 9900 and
        ' 10900 lie outside the strict bounds and are kept as they are.
        If Volu_QG > 9900 And Volu_QG < 10900 Then Volu_QG = 10000

        'a, b, c 几何三角 拉杆和支柱
        a = QG_SR * Sin(Pi / ZT_N) * 2 - 2 * ZT_R
        b = Ls
        ' a, two lines up, is the chord of angle 2·pi/ZT_N on a circle of radius QG_SR minus one
        ' leg diameter. c is the diagonal across that gap over the height Ls. With 8 legs, QG_SR
        ' 6000, ZT_R 300 and Ls 6502, a = 12000·sin(22.5°) - 600 ≈ 3992.2 and c ≈ 7629.8.
        c = (a ^ 2 + b ^ 2) ^ 0.5

        ' Each mass multiplies a volume in mm3 by a density in kg/m3, and the 10^-9 factor turns
        ' mm3 into m3. The shell volume is taken as the mean-diameter surface pi·Dcp² times the
        ' thickness.
        m1 = Pi * QGDcp ^ 2 * QG_T * RouSteel * 10 ^ -9   '='球壳质量m1(吨)
        ' The stored material is the inner sphere volume pi/6·Di³, scaled by the fill coefficient
        ' Kmat.
        m2 = Pi / 6 * QGDi ^ 3 * Rou2 * Kmat * 10 ^ -9    '='物料质量m2(吨)
        ' The projected circle of the outer diameter, in mm2 (the 10^-6 factor turns it into m2),
        ' times the snow pressure and Cs gives a force, which is divided by gravity to give a
        ' mass.
        m4 = Pi / 4 / gravity * QGDo ^ 2 * SnowP * Cs * 10 ^ -6    '='积雪质量m4(吨)
        ' Each leg is a full-height tube of length QG_H. The tie rods add one diagonal of length c
        ' and diameter dlagan per leg.
        m6ZT = ZT_N * Pi * (ZTdo ^ 2 - ZTdi ^ 2) / 4 * QG_H * RouSteel * 10 ^ -9    '='支柱质量m6(吨)
        m6lagan = ZT_N * Pi * dlagan ^ 2 / 4 * c * RouSteel * 10 ^ -9
        ' Alink8 is the tie rod cross-section in mm2 rounded to 0.1 and is later written to
        ' Para.dat. For example, dlagan 30 gives 706.9.
        Alink8 = Pi * dlagan ^ 2 / 4    '=PI()*d^2/4
        Alink8 = Round(Alink8, 1)

        m6 = m6ZT + m6lagan

        ' m5 and m7 enter the sum exactly as read from their text boxes, without the scaling
        ' applied to the computed masses.
        m0 = m1 + m2 + m4 + m5 + m6 + m7            '='操作质量m0(吨)
        ' The tie rod factor depends only on the ratio Ls/QG_H. A ratio of 6502/9000 ≈ 0.7224
        ' gives 1 - 0.5219·1.5551 ≈ 0.188. A ratio of 0 gives 1 and a ratio of 1 gives 0.
        KesaiL = 1 - (Ls / QG_H) ^ 2 * (3 - 2 * Ls / QG_H)
        ' The period grows with the operating mass, the cube of the leg height and the tie rod
        ' factor. It shrinks with more legs, a higher ESteel and a higher I_ZT, and a KesaiL of
        ' zero gives a T1 of zero.
        T1 = Pi * (m0 * QG_H ^ 3 * KesaiL * 0.001 _
                            / (3 * ZT_N * ESteel _
                            * I_ZT)) ^ 0.5  '='基本自振周期T1(s) 

        ' The values are rounded to two decimals for display only; the shared variables keep full
        ' precision for the steps below and for Para.dat.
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
        '载荷质量计算完成

        '********地震载荷计算*******
        ' =Seisalf(alfmax,Tg,T1)  
        ' 地震影响系数

        'alfmax
        Select Case Me.CobSeisDu.Text
            ' alfmax is set only for these three intensity texts. Any other text leaves the value
            ' from the previous run untouched.
            Case "7度"
                alfmax = 0.23
            Case "8度"
                alfmax = 0.45
            Case "9度"
                alfmax = 0.9
        End Select

        ' Tg depends on both the near or far choice and the site class; for example, 远震 with Ⅲ类
        ' gives 0.55. A text that matches no case in either combo box leaves Tg unchanged.
        Select Case Me.CobJinYuan.Text
            Case "近震"
                Select Case Me.CobChangDi.Text
                    Case "Ⅰ类"
                        Tg = 0.2
                    Case "Ⅱ类"
                        Tg = 0.3
                    Case "Ⅲ类"
                        Tg = 0.4
                    Case "Ⅳ类"
                        Tg = 0.65

                End Select
            Case "远震"
                Select Case Me.CobChangDi.Text
                    Case "Ⅰ类"
                        Tg = 0.25
                    Case "Ⅱ类"
                        Tg = 0.4
                    Case "Ⅲ类"
                        Tg = 0.55
                    Case "Ⅳ类"
                        Tg = 0.85
                End Select
        End Select
        ' Seisalf combines alfmax, Tg and the period T1 computed above, so T1 must be final before
        ' this line.
        alf = Seisalf(alfmax, Tg, T1)

        ' The seismic coefficient times Cz is scaled by the operating mass over the shell-plus-leg
        ' mass, then rounded to three decimals for Para.dat. A zero denominator yields an infinite
        ' or NaN Double rather than an exception.
        Kgeqv = alf * Cz * m0 / (m1 + m6)
        Kgeqv = Round(Kgeqv, 3)
        OutPut(RichResult, "地震影响系数a", Round(alf, 2).ToString)
        OutPut(RichResult, "当量加速度", Round(Kgeqv, 2).ToString)
        '计算完毕

        '********风载荷计算*****  
        WKesai1 = WindKesai1(T1)    '='风振系数κ1
        Wk1 = 0.4   '='风荷载体型系数κ1(球壳取0.4，桁架和框架依据ASCE7-98附录E查找)
        ' WKesai1, set just above, comes from T1, so the period must already exist. The gust
        ' factor grows linearly with it: a value of 1 gives 1.35.
        Wk2 = 1 + 0.35 * WKesai1  '='阵风系数κ2(球壳取1，桁架和框架依据ASCE7-98附录E查找)
        ' Windfi receives the roughness class text and the total height converted from mm to m.
        Wf1 = Windfi(CobWindABC.Text, QG_H / 1000) '='地面粗糙度系数f
        Wf2 = 1.1    '='脉动系数f2
        ' Multiplies the basic pressure by four factors and rounds to 0.1. For example, 500 Pa
        ' with Wk2 1.35 and Wf1 1.0 gives 500·0.4·1.35·1.0·1.1 = 297.
        WindEqv = WindP * Wk1 * Wk2 * Wf1 * Wf2   '='当量风压
        WindEqv = Round(WindEqv, 1)

        OutPut(RichResult, "当量风压", Round(WindEqv, 2).ToString)

        'snow
        SnowEqv = Cs * SnowP   '='当量雪压
        ' Rounded to 0.1 for Para.dat. The equivalent snow pressure uses the same Cs as the snow
        ' mass m4.
        SnowEqv = Round(SnowEqv, 1)
        OutPut(RichResult, "当量雪压", Round(SnowEqv, 2).ToString)

        '*********网格控制*******
        QG_CS = InputTxt(TxtQG_CS)

        ' QG_CS, read just above, is not used in any load formula and only passes through to
        ' Para.dat. This block picks three keyword=value texts by mesh density, with the counts
        ' falling from 疏 to 密. A text outside the three cases leaves str1 to str3 as they were
        ' after the previous run.
        Select Case Me.CobMeshGrid.Text

            Case "疏"
                str1 = "khatarc=4"          '='前弧段
                str2 = "kvertical=8"        '='一圈弧段数
                str3 = "kRtubearc=3"          '='径向

            Case "中"
                str1 = "khatarc=4"          '='前弧段
                str2 = "kvertical=6"         '='一圈弧段数

                str3 = "kRtubearc=3"          '='径向

            Case "密"
                str1 = "khatarc=2"          '='前弧段
                str2 = "kvertical=4"         '='一圈弧段数

                str3 = "kRtubearc=2"          '='径向
        End Select

        ' The exports are enabled only once every value that Para.dat needs has been set.
        Me.Button4.Enabled = True
        Me.Button6.Enabled = True

    End Sub

    ''' <summary>
    ''' Saves the 22 input controls as their raw text, one StrLock-encoded line each. Button3_Click
    ''' reads them back in exactly this order, so adding or moving a field needs the same change
    ''' there.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Create and use a new StreamWriter.
        Dim sMilkFile As String
        Dim myStreamWriter As StreamWriter

        Dim d As New SaveFileDialog()
        d.InitialDirectory = Application.StartupPath
        d.FileName = "直连球罐"
        d.Filter = "直连球罐 " & "文件 (*.ZL)|*.ZL"
        d.FilterIndex = 0


        ' Cancel returns before any file is created.
        If d.ShowDialog() = DialogResult.Cancel Then               ' modal dialog, wait for close
            Exit Sub
        End If
        sMilkFile = d.FileName
        ' File.CreateText creates or overwrites the file as UTF-8. The writer is closed after the
        ' Try block even when a write fails, so a partly written file stays on disk.
        myStreamWriter = File.CreateText(sMilkFile)

        Try
            myStreamWriter.WriteLine(StrLock(Me.TxtQG_SR.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtQG_T.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtQG_H.Text))

            myStreamWriter.WriteLine(StrLock(Me.TxtZT_N.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtZT_R.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtZT_T.Text))
            myStreamWriter.WriteLine(StrLock(Me.Txtdlagan.Text))

            myStreamWriter.WriteLine(StrLock(Me.TxtRou2.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtKmat.Text))
            myStreamWriter.WriteLine(StrLock(Me.Txtm5.Text))
            myStreamWriter.WriteLine(StrLock(Me.Txtm7.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtRou3.Text))

            myStreamWriter.WriteLine(StrLock(Me.TxtPd.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtPT.Text))

            myStreamWriter.WriteLine(StrLock(Me.TxtWindP.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtSnowP.Text))
            myStreamWriter.WriteLine(StrLock(Me.CobWindABC.Text))
            myStreamWriter.WriteLine(StrLock(Me.CobSeisDu.Text))
            myStreamWriter.WriteLine(StrLock(Me.CobJinYuan.Text))
            myStreamWriter.WriteLine(StrLock(Me.CobChangDi.Text))
            myStreamWriter.WriteLine(StrLock(Me.CobMeshGrid.Text))
            myStreamWriter.WriteLine(StrLock(Me.TxtQG_CS.Text))


        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try


        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
    End Sub
    ''' <summary>
    ''' Loading only refills the controls. It does not recalculate, so the export buttons are
    ''' disabled until the next calculation.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim sMilkFile As String
        Dim myStreamReader As StreamReader

        Dim d As New OpenFileDialog()
        d.InitialDirectory = Application.StartupPath
        d.Filter = "直连球罐 " & "文件 (*.ZL)|*.ZL"
        d.FilterIndex = 0
        If d.ShowDialog() = DialogResult.Cancel Then                ' modal dialog, wait for close
            Exit Sub
        End If
        sMilkFile = d.FileName
        ' OpenText reads UTF-8, which matches the File.CreateText used by Button1_Click.
        myStreamReader = File.OpenText(sMilkFile)


        Try

            ' Each ReadLine consumes one line in the order Button1_Click wrote them. In a shorter
            ' file, ReadLine returns Nothing for the remaining fields and that is what StrPass
            ' receives.
            TxtQG_SR.Text = StrPass(myStreamReader.ReadLine)
            TxtQG_T.Text = StrPass(myStreamReader.ReadLine)
            TxtQG_H.Text = StrPass(myStreamReader.ReadLine)

            TxtZT_N.Text = StrPass(myStreamReader.ReadLine)
            TxtZT_R.Text = StrPass(myStreamReader.ReadLine)
            TxtZT_T.Text = StrPass(myStreamReader.ReadLine)
            Txtdlagan.Text = StrPass(myStreamReader.ReadLine)

            TxtRou2.Text = StrPass(myStreamReader.ReadLine)
            TxtKmat.Text = StrPass(myStreamReader.ReadLine)
            Txtm5.Text = StrPass(myStreamReader.ReadLine)
            Txtm7.Text = StrPass(myStreamReader.ReadLine)
            TxtRou3.Text = StrPass(myStreamReader.ReadLine)

            TxtPd.Text = StrPass(myStreamReader.ReadLine)
            TxtPT.Text = StrPass(myStreamReader.ReadLine)


            TxtWindP.Text = StrPass(myStreamReader.ReadLine)
            TxtSnowP.Text = StrPass(myStreamReader.ReadLine)
            ' Combo boxes are restored by assigning Text, not by index, so the saved text must
            ' match an item to select it.
            CobWindABC.Text = StrPass(myStreamReader.ReadLine)
            CobSeisDu.Text = StrPass(myStreamReader.ReadLine)
            CobJinYuan.Text = StrPass(myStreamReader.ReadLine)
            CobChangDi.Text = StrPass(myStreamReader.ReadLine)
            CobMeshGrid.Text = StrPass(myStreamReader.ReadLine)
            TxtQG_CS.Text = StrPass(myStreamReader.ReadLine)

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try

        Console.WriteLine("The end of the stream has been reached.")
        myStreamReader.Close()
        Me.Button4.Enabled = False
        Me.Button6.Enabled = False


    End Sub

    '**********导出ANSYS*********
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        '*********************************************
        '*********创建文件****************************
        '*********************************************
        Dim myStreamWriter As StreamWriter
        Dim sMilkFile As String
        '--------------------------------------------------------------
        Dim Work As String
        ' Every output below goes into this one folder and overwrites files with the same names.
        ' The description warns against Chinese characters in the path.
        Dim FolderBrowser As New FolderBrowserDialog
        FolderBrowser.Description = "选择或创建ANSYS工作目录文件夹" + vbLf + vbCr + "请不要使用中文字符！"
        FolderBrowser.SelectedPath = Application.StartupPath()
        If FolderBrowser.ShowDialog = DialogResult.Cancel Then Exit Sub
        Work = FolderBrowser.SelectedPath
        ' zhengli.exe is copied from the trans subfolder of the program directory only when the
        ' work folder lacks it, so an existing copy is left in place.
        If Not File.Exists(Work & "\" & "zhengli.exe") Then
            File.Copy(Application.StartupPath & "\" & "trans\" & "zhengli.exe", Work & "\" & "zhengli.exe")
        End If

        'START100.ans
        sMilkFile = Work & "\" & "start100.ans"
        myStreamWriter = File.CreateText(sMilkFile)
        Try

            ' Each *ABBR line defines a toolbar abbreviation that runs /input on one macro file.
            ' The files written below must keep these names (ZL.mac, Load_Case1.mac and so on) for
            ' the abbreviations to find them.
            myStreamWriter.WriteLine("*ABBR,dm_run,/input,ZL,mac")

            myStreamWriter.WriteLine("*ABBR,ld_case1,/input,Load_Case1,mac")
            myStreamWriter.WriteLine("*ABBR,ld_case2,/input,Load_Case2,mac")
            myStreamWriter.WriteLine("*ABBR,ld_case3,/input,Load_Case3,mac")
            myStreamWriter.WriteLine("*ABBR,ld_case4,/input,Load_Case4,mac")

            myStreamWriter.WriteLine("*ABBR,D_path,/input,define_path,mac")
            myStreamWriter.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            myStreamWriter.WriteLine("*ABBR,P_a,/input,P_area,mac")
            myStreamWriter.WriteLine("*ABBR,wind,/input,wind,mac")
            myStreamWriter.WriteLine("*ABBR,snow,/input,snow,mac")

            myStreamWriter.WriteLine("*ABBR,1/2N,/input,N2,mac")
            myStreamWriter.WriteLine("*ABBR,leg_1/2n,/input,leg_2N,mac")
            myStreamWriter.WriteLine("*ABBR,shell_1/2n,/input,shell_2N,mac")

            myStreamWriter.WriteLine("*ABBR,leg,/input,leg_all,mac")
            myStreamWriter.WriteLine("*ABBR,shell,/input,shell_all,mac")
            myStreamWriter.WriteLine("*ABBR,all,/input,all,mac")
            myStreamWriter.WriteLine("*ABBR,to_report,/input,trans,mac")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'define_path.mac
        sMilkFile = Work & "\" & "define_path.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            ' An LnameFile of "APDL" picks the first text of each pair; any other value picks the
            ' second. The same choice repeats for wind, snow, ZL and the four load case macros.
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(ZLpathmac)
            Else
                myStreamWriter.WriteLine(ZLpath2mac)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        'plot_path.mac
        sMilkFile = Work & "\" & "plot_path.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(plotpathmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'P_area.mac
        sMilkFile = Work & "\" & "P_area.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(P_areamac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'wind.mac
        sMilkFile = Work & "\" & "wind.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(windmac)
            Else
                myStreamWriter.WriteLine(wind2mac)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'snow.mac
        sMilkFile = Work & "\" & "snow.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(snowmac)
            Else
                myStreamWriter.WriteLine(snow2mac)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'N2.mac
        sMilkFile = Work & "\" & "N2.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(N2mac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'leg_2N.mac
        sMilkFile = Work & "\" & "leg_2N.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(leg_2Nmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'shell_2N.mac
        sMilkFile = Work & "\" & "shell_2N.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(shell_2Nmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'leg_all.mac
        sMilkFile = Work & "\" & "leg_all.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(leg_allmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'shell_all.mac
        sMilkFile = Work & "\" & "shell_all.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(shell_allmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'all.mac
        sMilkFile = Work & "\" & "all.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try

            ' all.mac is written inline rather than from a stored text: it selects everything,
            ' then every entity below the volumes, then replots.
            myStreamWriter.WriteLine("alls")
            myStreamWriter.WriteLine("ALLSEL,BELOW,volu")
            myStreamWriter.WriteLine("/replot")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'trans.mac
        sMilkFile = Work & "\" & "trans.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(transmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        '1_00.raw
        sMilkFile = Work & "\" & "1_00.raw"
        ' Only this file is written in GB2312, so its Chinese labels are stored in that code page;
        ' the macros use File.CreateText's UTF-8.
        myStreamWriter = New StreamWriter(sMilkFile, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            ' The fixed header is ten "0" lines, a blank line, a title and an image path. StrTrans
            ' then builds one label/value line per input, and "$ $" followed by "#" ends the file.
            ' These values come from the text boxes as they are now, whereas Para.dat below uses
            ' the values from the last calculation.
            For i = 1 To 10
                myStreamWriter.WriteLine("0")
            Next
            myStreamWriter.WriteLine("")

            myStreamWriter.WriteLine("球罐设计")
            myStreamWriter.WriteLine("bmp\ZL.jpg")
            myStreamWriter.WriteLine(StrTrans("球罐内半径QG_SR", Me.TxtQG_SR.Text))
            myStreamWriter.WriteLine(StrTrans("球壳厚度QG_T", Me.TxtQG_T.Text))
            myStreamWriter.WriteLine(StrTrans("支柱总高度Ho", Me.TxtQG_H.Text))

            myStreamWriter.WriteLine(StrTrans("支柱数量ZT_N", Me.TxtZT_N.Text))
            myStreamWriter.WriteLine(StrTrans("支柱外半径ZT_R", Me.TxtZT_R.Text))
            myStreamWriter.WriteLine(StrTrans("支柱厚度ZT_T", Me.TxtZT_T.Text))
            myStreamWriter.WriteLine(StrTrans("拉杆直径d", Me.Txtdlagan.Text))
            myStreamWriter.WriteLine(StrTrans("球壳厚度划分数", Me.TxtQG_CS.Text))

            myStreamWriter.WriteLine(StrTrans("设计载荷：", "数据"))
            myStreamWriter.WriteLine(StrTrans("物料密度(Kg/m3)", Me.TxtRou2.Text))
            myStreamWriter.WriteLine(StrTrans("充装系数", Me.TxtKmat.Text))
            myStreamWriter.WriteLine(StrTrans("保温层质量(Kg)", Me.Txtm5.Text))
            myStreamWriter.WriteLine(StrTrans("附件质量(Kg)", Me.Txtm7.Text))
            myStreamWriter.WriteLine(StrTrans("试验液体密度(Kg/m3)", Me.TxtRou3.Text))
            myStreamWriter.WriteLine(StrTrans("设计压力(MPa)", Me.TxtPd.Text))
            myStreamWriter.WriteLine(StrTrans("液压试验压力(MPa)", Me.TxtPT.Text))

            myStreamWriter.WriteLine(StrTrans("基本风压(Pa)", Me.TxtWindP.Text))
            myStreamWriter.WriteLine(StrTrans("基本雪压(Pa)", Me.TxtSnowP.Text))
            myStreamWriter.WriteLine(StrTrans("地面粗糙度类别", Me.CobWindABC.Text))
            myStreamWriter.WriteLine(StrTrans("地震设防烈度", Me.CobSeisDu.Text))
            myStreamWriter.WriteLine(StrTrans("设计地震分组", Me.CobJinYuan.Text))
            myStreamWriter.WriteLine(StrTrans("场地土类别", Me.CobChangDi.Text))

            myStreamWriter.WriteLine("$ $")
            myStreamWriter.WriteLine("#")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        'ZL.mac
        sMilkFile = Work & "\" & "ZL.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(ZL_1mac)
            Else
                myStreamWriter.WriteLine(ZL_2mac)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'Load_Case1.mac
        sMilkFile = Work & "\" & "Load_Case1.mac"
        ' The four Load_Case files match the ld_case1 to ld_case4 abbreviations in start100.ans.
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(LC1_1mac)
            Else
                myStreamWriter.WriteLine(LC1_2mac)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        'Load_Case2.mac
        sMilkFile = Work & "\" & "Load_Case2.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(LC2_1mac)
            Else
                myStreamWriter.WriteLine(LC2_2mac)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        'Load_Case3.mac
        sMilkFile = Work & "\" & "Load_Case3.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(LC3_1mac)
            Else
                myStreamWriter.WriteLine(LC3_2mac)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'Load_Case4.mac
        sMilkFile = Work & "\" & "Load_Case4.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(LC4_1mac)
            Else
                myStreamWriter.WriteLine(LC4_2mac)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        '************************************************

        '设计参数
        'Para.dat
        sMilkFile = Work & "\" & "Para.dat"
        ' Para.dat holds StrOutPut name/value lines built from the shared variables, so it
        ' reflects the last Button2_Click run. Alink8, Kgeqv, WindEqv and SnowEqv are computed
        ' only by that run.
        myStreamWriter = File.CreateText(sMilkFile)
        'Write to File.
        Try
            myStreamWriter.WriteLine(StrOutPut("QG_SR", QG_SR.ToString))
            myStreamWriter.WriteLine(StrOutPut("QG_T", QG_T.ToString))
            myStreamWriter.WriteLine(StrOutPut("QG_H", QG_H.ToString))

            myStreamWriter.WriteLine(StrOutPut("ZT_N", ZT_N.ToString))
            myStreamWriter.WriteLine(StrOutPut("ZT_R", ZT_R.ToString))
            myStreamWriter.WriteLine(StrOutPut("ZT_T", ZT_T.ToString))
            myStreamWriter.WriteLine(StrOutPut("Alink8", Alink8.ToString))
            myStreamWriter.WriteLine(StrOutPut("Kgeqv", Kgeqv.ToString))
            myStreamWriter.WriteLine(StrOutPut("WindEqv", WindEqv.ToString))
            myStreamWriter.WriteLine(StrOutPut("SnowEqv", SnowEqv.ToString))

            myStreamWriter.WriteLine(StrOutPut("Pd", Pd.ToString))
            myStreamWriter.WriteLine(StrOutPut("PT", PT.ToString))


            myStreamWriter.WriteLine(StrOutPut("ROU2", Rou2.ToString))
            myStreamWriter.WriteLine(StrOutPut("ROU3", Rou3.ToString))

            myStreamWriter.WriteLine(StrOutPut("QG_CS", QG_CS.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        '************************************************

        Dim buttons As Integer
        ' Any answer other than Yes ends the handler here, with all files already written.
        buttons = MsgBox("ANSYS命令文件保存于文件夹<" + Work + ">中！继" & _
                "续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")

        If buttons <> MsgBoxResult.Yes Then Exit Sub


        ' Changing the process's current directory to the work folder lets the program started
        ' below begin there, next to start100.ans and the macros.
        Environment.CurrentDirectory = Work
        Try
            ' The executable is looked for at two fixed paths, C: first. If neither exists,
            ' nothing is launched and no message appears; the Catch handles only a failing
            ' Process.Start.
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch ex As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try

    End Sub

    ''' <summary>
    ''' Returns to FrmMain1. Close also raises Closing below, which calls Show again on the already
    ''' visible form, with no further effect.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        FrmMain1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows FrmMain1 whenever this form closes, including through the window's close box.
    ''' </summary>
    Private Sub FrmZL_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmMain1.Show()
    End Sub

    ''' <summary>
    ''' Writes the pressure-only set. The folder steps, the path, plot, area, leg, shell, all and
    ''' report macros, 1_00.raw and Para.dat are the same as in Button4_Click. ZL.mac comes from
    ''' ZL_1_2Nmac, and the two Load_Pd and Load_PT macros replace the four load cases and the wind,
    ''' snow, N2, leg_2N and shell_2N files.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        '*********************************************
        '*********创建文件****************************
        '*********************************************
        Dim myStreamWriter As StreamWriter
        Dim sMilkFile As String
        '--------------------------------------------------------------
        Dim Work As String
        Dim FolderBrowser As New FolderBrowserDialog
        FolderBrowser.Description = "选择或创建ANSYS工作目录文件夹" + vbLf + vbCr + "请不要使用中文字符！"
        FolderBrowser.SelectedPath = Application.StartupPath()
        If FolderBrowser.ShowDialog = DialogResult.Cancel Then Exit Sub
        Work = FolderBrowser.SelectedPath
        ' Same copy rule as Button4_Click: a zhengli.exe already in the work folder is left in
        ' place.
        If Not File.Exists(Work & "\" & "zhengli.exe") Then
            File.Copy(Application.StartupPath & "\" & "trans\" & "zhengli.exe", Work & "\" & "zhengli.exe")
        End If

        'START100.ans
        sMilkFile = Work & "\" & "start100.ans"
        myStreamWriter = File.CreateText(sMilkFile)
        Try

            ' This start100.ans defines only the abbreviations whose files this handler writes, so
            ' it differs from the one written by Button4_Click in the same folder.
            myStreamWriter.WriteLine("*ABBR,dm_run,/input,ZL,mac")
            myStreamWriter.WriteLine("*ABBR,load_PD,/input,Load_Pd,mac")
            myStreamWriter.WriteLine("*ABBR,load_PT,/input,Load_PT,mac")

            myStreamWriter.WriteLine("*ABBR,D_path,/input,define_path,mac")
            myStreamWriter.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            myStreamWriter.WriteLine("*ABBR,P_a,/input,P_area,mac")

            myStreamWriter.WriteLine("*ABBR,leg,/input,leg_all,mac")
            myStreamWriter.WriteLine("*ABBR,shell,/input,shell_all,mac")
            myStreamWriter.WriteLine("*ABBR,all,/input,all,mac")
            myStreamWriter.WriteLine("*ABBR,to_report,/input,trans,mac")

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'define_path.mac
        sMilkFile = Work & "\" & "define_path.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            ' define_path.mac follows the same LnameFile choice as in Button4_Click.
            If LnameFile = "APDL" Then
                myStreamWriter.WriteLine(ZLpathmac)
            Else
                myStreamWriter.WriteLine(ZLpath2mac)
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        'plot_path.mac
        sMilkFile = Work & "\" & "plot_path.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(plotpathmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'P_area.mac
        sMilkFile = Work & "\" & "P_area.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(P_areamac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'leg_all.mac
        sMilkFile = Work & "\" & "leg_all.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(leg_allmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'shell_all.mac
        sMilkFile = Work & "\" & "shell_all.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(shell_allmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'all.mac
        sMilkFile = Work & "\" & "all.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try

            myStreamWriter.WriteLine("alls")
            myStreamWriter.WriteLine("ALLSEL,BELOW,volu")
            myStreamWriter.WriteLine("/replot")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'trans.mac
        sMilkFile = Work & "\" & "trans.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(transmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        '1_00.raw
        sMilkFile = Work & "\" & "1_00.raw"
        myStreamWriter = New StreamWriter(sMilkFile, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            For i = 1 To 10
                myStreamWriter.WriteLine("0")
            Next
            myStreamWriter.WriteLine("")
            myStreamWriter.WriteLine("球罐设计")
            myStreamWriter.WriteLine("bmp\ZL.jpg")
            myStreamWriter.WriteLine(StrTrans("球罐内半径QG_SR", Me.TxtQG_SR.Text))
            myStreamWriter.WriteLine(StrTrans("球壳厚度QG_T", Me.TxtQG_T.Text))
            myStreamWriter.WriteLine(StrTrans("支柱总高度Ho", Me.TxtQG_H.Text))

            myStreamWriter.WriteLine(StrTrans("支柱数量ZT_N", Me.TxtZT_N.Text))
            myStreamWriter.WriteLine(StrTrans("支柱外半径ZT_R", Me.TxtZT_R.Text))
            myStreamWriter.WriteLine(StrTrans("支柱厚度ZT_T", Me.TxtZT_T.Text))
            myStreamWriter.WriteLine(StrTrans("拉杆直径d", Me.Txtdlagan.Text))
            myStreamWriter.WriteLine(StrTrans("球壳厚度划分数", Me.TxtQG_CS.Text))

            myStreamWriter.WriteLine(StrTrans("设计载荷：", "数据"))
            myStreamWriter.WriteLine(StrTrans("物料密度(Kg/m3)", Me.TxtRou2.Text))
            myStreamWriter.WriteLine(StrTrans("充装系数", Me.TxtKmat.Text))
            myStreamWriter.WriteLine(StrTrans("保温层质量(Kg)", Me.Txtm5.Text))
            myStreamWriter.WriteLine(StrTrans("附件质量(Kg)", Me.Txtm7.Text))
            myStreamWriter.WriteLine(StrTrans("试验液体密度(Kg/m3)", Me.TxtRou3.Text))
            myStreamWriter.WriteLine(StrTrans("设计压力(MPa)", Me.TxtPd.Text))
            myStreamWriter.WriteLine(StrTrans("液压试验压力(MPa)", Me.TxtPT.Text))
            myStreamWriter.WriteLine(StrTrans("基本风压(Pa)", Me.TxtWindP.Text))
            myStreamWriter.WriteLine(StrTrans("基本雪压(Pa)", Me.TxtSnowP.Text))
            myStreamWriter.WriteLine(StrTrans("地面粗糙度类别", Me.CobWindABC.Text))
            myStreamWriter.WriteLine(StrTrans("地震设防烈度", Me.CobSeisDu.Text))
            myStreamWriter.WriteLine(StrTrans("设计地震分组", Me.CobJinYuan.Text))
            myStreamWriter.WriteLine(StrTrans("场地土类别", Me.CobChangDi.Text))

            myStreamWriter.WriteLine("$ $")
            myStreamWriter.WriteLine("#")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'ZL.mac
        sMilkFile = Work & "\" & "ZL.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            ' Here ZL.mac always comes from ZL_1_2Nmac, whatever LnameFile holds.
            myStreamWriter.WriteLine(ZL_1_2Nmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        'Load_Pd.mac
        sMilkFile = Work & "\" & "Load_Pd.mac"
        ' Load_Pd.mac and Load_PT.mac match the load_PD and load_PT abbreviations written to
        ' start100.ans above.
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(Pd_2Nmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        'Load_PT.mac
        sMilkFile = Work & "\" & "Load_PT.mac"
        myStreamWriter = File.CreateText(sMilkFile)
        Try
            myStreamWriter.WriteLine(PT_2Nmac)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()

        '************************************************
        '设计参数
        'Para.dat
        sMilkFile = Work & "\" & "Para.dat"
        ' Same content and order as the Para.dat of Button4_Click, so both exports write identical
        ' parameters for the same calculation.
        myStreamWriter = File.CreateText(sMilkFile)
        'Write to File.
        Try
            myStreamWriter.WriteLine(StrOutPut("QG_SR", QG_SR.ToString))
            myStreamWriter.WriteLine(StrOutPut("QG_T", QG_T.ToString))
            myStreamWriter.WriteLine(StrOutPut("QG_H", QG_H.ToString))

            myStreamWriter.WriteLine(StrOutPut("ZT_N", ZT_N.ToString))
            myStreamWriter.WriteLine(StrOutPut("ZT_R", ZT_R.ToString))
            myStreamWriter.WriteLine(StrOutPut("ZT_T", ZT_T.ToString))


            myStreamWriter.WriteLine(StrOutPut("Alink8", Alink8.ToString))
            myStreamWriter.WriteLine(StrOutPut("Kgeqv", Kgeqv.ToString))
            myStreamWriter.WriteLine(StrOutPut("WindEqv", WindEqv.ToString))
            myStreamWriter.WriteLine(StrOutPut("SnowEqv", SnowEqv.ToString))

            myStreamWriter.WriteLine(StrOutPut("Pd", Pd.ToString))
            myStreamWriter.WriteLine(StrOutPut("PT", PT.ToString))


            myStreamWriter.WriteLine(StrOutPut("ROU2", Rou2.ToString))
            myStreamWriter.WriteLine(StrOutPut("ROU3", Rou3.ToString))

            myStreamWriter.WriteLine(StrOutPut("QG_CS", QG_CS.ToString))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        myStreamWriter.Close()
        '************************************************

        Dim buttons As Integer
        buttons = MsgBox("ANSYS命令文件保存于文件夹<" + Work + ">中！继" & _
                "续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")

        If buttons <> MsgBoxResult.Yes Then Exit Sub


        Environment.CurrentDirectory = Work
        Try
            ' Same two-path lookup as Button4_Click; if neither path exists, the handler ends
            ' silently.
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch ex As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try

    End Sub
End Class
