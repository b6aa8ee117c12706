' Collects inputs for a spherical tank on columns with tie rods, derives masses, a period and
' equivalent seismic, wind and snow values, and exports them with generated macro text as an ANSYS
' working folder. Button2 parses the boxes into shared variables, prints results to RichResult and
' enables Button4 and Button6, which load and Button3 disable. Those two handlers read the shared
' values and write the same kind of file set into a folder the user picks, then may launch ANSYS.
' Button4 writes the wind, snow and load-case set and Button6 the pressure-only set. Button1 and
' Button3 save and reload the raw box text as a 26-line .TB file.
Option Explicit On
Imports System.IO

''' <summary>
''' QG_SR, m0, Volu_QG, LnameFile, str1 to str4 and the other results are used by these methods with
''' no local declaration, so they keep their values between clicks: Button2 fills them and the
''' export handlers read them.
''' </summary>
Public Class FrmTB

    Public Sub New()
        MyBase.New()
        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim PC As System.Windows.Forms.Screen
        PC = System.Windows.Forms.Screen.PrimaryScreen
        ' The division yields a Double that is rounded into the integer position, so an odd
        ' difference such as (1366 - 801) / 2 = 282.5 becomes 282 under banker's rounding.
        Me.Left = (PC.WorkingArea.Right - Me.Width) / 2
        Me.Top = (PC.WorkingArea.Bottom - Me.Height) / 2

        '窗体加载
        Me.TxtWindP.TabIndex = 0
        ' Tab order is set here only for the wind pressure box and the roughness, intensity,
        ' earthquake-group and site combos; other controls keep their designer order.
        Me.CobWindABC.TabIndex = 1
        Me.CobSeisDu.TabIndex = 2
        Me.CobJinYuan.TabIndex = 3
        Me.CobChangDi.TabIndex = 5

        ' The exact text of these four site classes must match the Case labels that choose Tg in
        ' Button2, since Tg is found by comparing the combo's Text.
        Me.CobChangDi.Items.Add("Ⅰ类")
        Me.CobChangDi.Items.Add("Ⅱ类")
        Me.CobChangDi.Items.Add("Ⅲ类")
        Me.CobChangDi.Items.Add("Ⅳ类")

        ' DropDownList stops free typing, so a user can only pick one of the four classes just
        ' added.
        Me.CobChangDi.DropDownStyle = ComboBoxStyle.DropDownList
        ' Index 1 preselects the second mesh-density entry, so str1 to str4 get values on the
        ' first calculation as long as that entry's text is 疏 or 密.
        Me.CobMeshGrid.SelectedIndex = 1

        ' Both export buttons stay disabled until Button2 has filled the shared values they write.
        Me.Button4.Enabled = False
        Me.Button6.Enabled = False
    End Sub

    ''' <summary>
    ''' All results go into shared variables that Button4 and Button6 read later, so editing an
    ''' input box after this runs does not change Para.dat until this handler is clicked again.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '输出计算结果

        Me.RichResult.Clear()

        ' Each box passes through InputTxt and CDbl; text that CDbl cannot convert raises an
        ' exception that this handler does not catch, and the assignments made before it remain.
        QG_SR = CDbl(InputTxt(Me.TxtQG_SR))
        QG_T = CDbl(InputTxt(Me.TxtQG_T))
        QG_H = CDbl(InputTxt(Me.TxtQG_H))
        ZT_N = CDbl(InputTxt(Me.TxtZT_N))
        ZT_R = CDbl(InputTxt(Me.TxtZT_R))
        ZT_T = CDbl(InputTxt(Me.TxtZT_T))
        QG_A = CDbl(InputTxt(Me.TxtQG_A))
        laganoff = CDbl(InputTxt(Me.Txtlaganoff))
        TB_T = CDbl(InputTxt(Me.TxtTB_T))
        TB_B = CDbl(InputTxt(Me.TxtTB_B))
        dlagan = CDbl(InputTxt(Me.Txtdlagan))

        Rou2 = CDbl(InputTxt(Me.TxtRou2))
        Kmat = CDbl(InputTxt(Me.TxtKmat))
        m5 = CDbl(InputTxt(Me.Txtm5))
        m7 = CDbl(InputTxt(Me.Txtm7))
        Rou3 = CDbl(InputTxt(Me.TxtRou3))
        Pd = CDbl(InputTxt(Me.TxtPd))
        PT = CDbl(InputTxt(Me.TxtPT))

        WindP = CDbl(InputTxt(Me.TxtWindP))
        SnowP = CDbl(InputTxt(Me.TxtSnowP))

        ' These steel constants are reassigned on every run, so the masses and the period below
        ' always use density 7850 and modulus 200000 whatever the boxes hold.
        RouSteel = 7850
        ESteel = 200000
        PrxySteel = 0.3

        ' QGDi is twice the inner radius, QGDcp adds one shell thickness and QGDo adds two; QG_SR
        ' 7100 with QG_T 40 gives 14200, 14240 and 14280.
        QGDi = 2 * QG_SR
        QGDcp = QGDi + QG_T
        QGDo = QGDi + QG_T * 2

        ' ZT_R 200 with ZT_T 10 gives ZTdo 400 and ZTdi 380; a ZT_T of 0 makes the two equal and
        ' I_ZT zero, which then sits in the denominator of T1.
        ZTdi = (ZT_R - ZT_T) * 2
        ZTdo = (ZT_R) * 2
        I_ZT = Pi / 64 * (ZTdo ^ 4 - ZTdi ^ 4)
        ' Ls is the column height left after QG_A and laganoff, e.g. 8000 - 1500 - 500 = 6000; it
        ' feeds both the tie-rod length and KesaiL.
        Ls = QG_H - QG_A - laganoff

        ' Volu_QG cubes QG_SR / 1000 and is rounded to the nearest 100, then snapped; QG_SR 13400
        ' gives 13.4 cubed = 2406.1, about 10078.7 after the factor, 101 after dividing by 100 and
        ' rounding, so 10100. In this class it only selects the TB.mac generator in Button4 and
        ' Button6.
        Volu_QG = Pi * 4 / 3 * ((QG_SR / 1000) ^ 3)
        Volu_QG = System.Math.Round(Volu_QG / 100, 0) * 100
        ' After rounding to hundreds, every value from 10000 to 10800 falls inside this open
        ' window and becomes 10000, while 9900 and 10900 stay as they are.
        If ((Volu_QG > 9900) And (Volu_QG < 10900)) Then
            Volu_QG = 10000
        End If

        '拉杆长度
        Dim B1 As Double = QG_SR * System.Math.Sin(Pi / ZT_N) * 2 - 2 * ZT_R
        ' The rod runs diagonally across a horizontal span B1 over the height Ls, so its length is
        ' the hypotenuse; B1 of 4500 with Ls of 6000 gives 7500.
        Dim C1 As Double = Ls
        Dim L_lagan As Double = (B1 ^ 2 + C1 ^ 2) ^ 0.5

        '计算各部件质量
        m1 = Pi * QGDcp ^ 2 * QG_T * RouSteel * 1.0E-9
        ' m1 above multiplies QGDcp squared by QG_T and the steel density, and m2 multiplies QGDi
        ' cubed by Rou2 and Kmat. The 1.0E-9 is (1/1000) cubed, the same length scaling as the /
        ' 1000 used for Volu_QG.
        m2 = Pi / 6 * QGDi ^ 3 * Rou2 * Kmat * 1.0E-9
        ' m4 turns SnowP on the QGDo squared term into mass by dividing by gravity and scaling by
        ' Cs; only two lengths are multiplied here, so the scale is (1/1000) squared.
        m4 = Pi / 4 / gravity * QGDo ^ 2 * SnowP * Cs * 0.000001
        ' m6ZT takes the tube's annular area over the full height QG_H, and m6lagan a solid rod of
        ' diameter dlagan over L_lagan; both are multiplied by ZT_N.
        m6ZT = Pi * (ZTdo ^ 2 - ZTdi ^ 2) / 4 * QG_H * RouSteel * 1.0E-9 * ZT_N
        m6lagan = Pi * (dlagan ^ 2) / 4 * L_lagan * RouSteel * 1.0E-9 * ZT_N

        ' Alink8 is the same rod cross-section, kept apart from the masses and rounded to one
        ' decimal; the export handlers write it to Para.dat.
        Alink8 = Pi * (dlagan ^ 2) / 4
        Alink8 = System.Math.Round(Alink8, 1)
        m6 = m6ZT + m6lagan

        ' m0 adds the user-entered m5 and m7 to the computed masses and drives both T1 and the
        ' seismic ratio below.
        m0 = m1 + m2 + m4 + m5 + m6 + m7

        '拉杆影响系数
        KesaiL = 1 - (Ls / QG_H) ^ 2 * (3 - 2 * Ls / QG_H)

        '计算基本自振时间
        T1 = Pi * (m0 * QG_H ^ 3 * KesaiL * 0.001 / (3 * ZT_N * ESteel * I_ZT)) ^ 0.5

        '输出结果
        OutPut(RichResult, "球壳质量m1", System.Math.Round(m1, 2).ToString())
        ' Rounding to two decimals is for display only; the shared variables keep full precision
        ' except Kgeqv, WindEqv, SnowEqv and Alink8, which are rounded before they are exported.
        OutPut(RichResult, "物料质量m2", System.Math.Round(m2, 2).ToString())
        OutPut(RichResult, "积雪质量m4", System.Math.Round(m4, 2).ToString())
        OutPut(RichResult, "保温层质量m5", System.Math.Round(m5, 2).ToString())
        OutPut(RichResult, "支柱质量m6_1", System.Math.Round(m6ZT, 2).ToString())
        OutPut(RichResult, "拉杆质量m6_2", System.Math.Round(m6lagan, 2).ToString())
        OutPut(RichResult, "支柱和拉杆质量m6", System.Math.Round(m6, 2).ToString())
        OutPut(RichResult, "附件质量m7", System.Math.Round(m7, 2).ToString())
        OutPut(RichResult, "操作质量m0", System.Math.Round(m0, 2).ToString())
        OutPut(RichResult, "底面至上支耳销子中心距离l", System.Math.Round(Ls, 2).ToString())
        OutPut(RichResult, "支柱截面惯性矩I", System.Math.Round(I_ZT, 2).ToString())
        ' KesaiL is 1 - r^2 * (3 - 2r) with r = Ls / QG_H; r = 0.75 gives 1 - 0.5625 * 1.5 =
        ' 0.15625, and r = 0 gives 1, so a higher rod attachment lowers the factor and with it T1.
        OutPut(RichResult, "拉杆影响系数ξ", System.Math.Round(KesaiL, 2).ToString())
        ' T1 grows with the square root of m0 * QG_H^3 * KesaiL and falls with ZT_N * ESteel *
        ' I_ZT; a zero I_ZT or ZT_N divides by zero and gives an infinite T1 rather than an error.
        OutPut(RichResult, "基本自振周期T", System.Math.Round(T1, 2).ToString())

        '-----------------------------------------------------------------
        'SEIS工况
        Select Case Me.CobSeisDu.Text
            ' alfmax comes only from the intensity text; text matching none of the three cases
            ' leaves alfmax at whatever it held before.
            Case "7度"
                alfmax = 0.23
            Case "8度"
                alfmax = 0.45
            Case "9度"
                alfmax = 0.9
        End Select

        ' Tg is looked up by earthquake group and then by site class, e.g. 近震 with Ⅲ类 gives 0.4
        ' and 远震 with Ⅲ类 gives 0.55; for each class the 远震 value is the larger, and unmatched text
        ' leaves Tg unchanged.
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

        ' Seisalf combines alfmax, Tg and the period just computed into alf, so the seismic result
        ' depends on every mass and stiffness input above.
        alf = Seisalf(alfmax, Tg, T1)
        ' Kgeqv scales alf by Cz and by m0 over the steel masses m1 + m6; it keeps three decimals
        ' for Para.dat although the screen shows two.
        Kgeqv = alf * Cz * m0 / (m1 + m6)
        Kgeqv = System.Math.Round(Kgeqv, 3)

        '-----------------------------------------------------------------
        '输出地震工况
        OutPut(RichResult, "地震影响系数a", System.Math.Round(alf, 2).ToString())
        OutPut(RichResult, "当量加速度", System.Math.Round(Kgeqv, 2).ToString())
        '-----------------------------------------------------------------

        '计算风工况
        WKesai1 = WindKesai1(T1)
        ' WKesai1 is derived from T1, so the wind factor also depends on the period; Wk2 = 1 +
        ' 0.35 * WKesai1, e.g. 2.0 gives 1.7, while Wk1 and Wf2 are fixed.
        Wk1 = 0.4
        Wk2 = 1 + 0.35 * WKesai1
        ' Windfi receives the roughness category text and QG_H / 1000, the same length scaling
        ' used elsewhere in this method.
        Wf1 = Windfi(Me.CobWindABC.Text, QG_H / 1000)
        Wf2 = 1.1

        ' WindEqv is WindP times the four factors, rounded to one decimal; 500 * 0.4 * 1.7 * 1.0 *
        ' 1.1 gives 374.
        WindEqv = WindP * Wk1 * Wk2 * Wf1 * Wf2
        WindEqv = System.Math.Round(WindEqv, 1)

        OutPut(RichResult, "当量风压", System.Math.Round(WindEqv, 2).ToString())

        ' SnowEqv scales SnowP by the same Cs that enters m4 and keeps one decimal.
        SnowEqv = Cs * SnowP
        SnowEqv = System.Math.Round(SnowEqv, 1)
        OutPut(RichResult, "当量雪压", System.Math.Round(SnowEqv, 2).ToString())

        '---------------------------------------------------------------------------------
        '输出网格控制数据
        QG_CS = CDbl(InputTxt(Me.TxtQG_CS))

        ' QG_CS is only exported, not used in any formula. The mesh choice selects four key=value
        ' lines for CtrMesh.dat, 3/4/4/4 for 疏 and 2/2/2/2 for 密; any other text leaves str1 to
        ' str4 as they were.
        Select Case Me.CobMeshGrid.Text
            Case "疏"
                str1 = "khatarc=3"
                str2 = "khat2free=4"
                str3 = "kTB2=4"
                str4 = "kqiu1=4"
            Case "密"
                str1 = "khatarc=2"
                str2 = "khat2free=2"
                str3 = "kTB2=2"
                str4 = "kqiu1=2"
        End Select

        '----------------------------------------------------------------------------------

        Me.Button4.Enabled = True
        ' Enabling comes last, so a box that fails to convert above leaves both export buttons in
        ' their previous state.
        Me.Button6.Enabled = True

    End Sub

    ''' <summary>
    ''' Exactly 26 control texts are saved, one per line through StrLock, and this order is the file
    ''' format; Button3 reads them back in the same order, so adding or moving a field means
    ''' changing both handlers together.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim strFile As String

        Dim FileDialog1 As System.Windows.Forms.SaveFileDialog

        FileDialog1 = New System.Windows.Forms.SaveFileDialog
        FileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath
        ' The default name and the *.TB filter match what Button3 offers when opening.
        FileDialog1.FileName = "托板球罐"
        FileDialog1.Filter = "托板球罐 文件 (*.TB)|*.TB"
        FileDialog1.FilterIndex = 0

        ' The empty Then branch makes Cancel do nothing; any other result goes on to write.
        If FileDialog1.ShowDialog = DialogResult.Cancel Then
        Else
            strFile = (FileDialog1.FileName)
            ' CreateText overwrites an existing file of that name and sits outside the Try, so an
            ' error opening the file is not reported by the message box below.
            Dim sw As StreamWriter = File.CreateText(strFile)

            Try
                sw.WriteLine(StrLock(TxtQG_SR.Text))
                sw.WriteLine(StrLock(TxtQG_T.Text))
                sw.WriteLine(StrLock(TxtQG_H.Text))
                sw.WriteLine(StrLock(TxtZT_N.Text))
                sw.WriteLine(StrLock(TxtZT_R.Text))
                sw.WriteLine(StrLock(TxtZT_T.Text))
                sw.WriteLine(StrLock(TxtQG_A.Text))
                sw.WriteLine(StrLock(Txtlaganoff.Text))
                sw.WriteLine(StrLock(TxtTB_T.Text))
                sw.WriteLine(StrLock(TxtTB_B.Text))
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
                sw.WriteLine(StrLock(Me.CobWindABC.Text))
                sw.WriteLine(StrLock(Me.CobSeisDu.Text))
                sw.WriteLine(StrLock(Me.CobJinYuan.Text))
                sw.WriteLine(StrLock(Me.CobChangDi.Text))
                sw.WriteLine(StrLock(Me.CobMeshGrid.Text))
                sw.WriteLine(StrLock(Me.TxtQG_CS.Text))

            Catch ex As Exception
                ' An error while writing shows the exception and skips the remaining lines, but
                ' the writer is still closed below, leaving a shorter file.
                MsgBox(ex.ToString())
            End Try

            ' This only writes to the console after every save, whatever happened; it checks
            ' nothing about the stream.
            Console.WriteLine("The end of the stream has been reached.")
            sw.Close()
        End If

    End Sub

    ''' <summary>
    ''' Reads a .TB file back into the same 26 controls in the order Button1 wrote them, passing
    ''' each line through StrPass.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        Dim strFile As String

        Dim FileDialog1 As System.Windows.Forms.OpenFileDialog

        FileDialog1 = New System.Windows.Forms.OpenFileDialog
        FileDialog1.InitialDirectory = System.Windows.Forms.Application.StartupPath

        FileDialog1.Filter = "托板球罐 文件 (*.TB)|*.TB"
        FileDialog1.FilterIndex = 0

        If FileDialog1.ShowDialog = DialogResult.Cancel Then
        Else
            strFile = (FileDialog1.FileName)

            Dim fs As StreamReader = File.OpenText(strFile)

            Try
                ' If reading fails partway, controls before the failure hold loaded values and
                ' later ones keep their old text, so the form can mix two sets of inputs.
                Me.TxtQG_SR.Text = (StrPass(fs.ReadLine()))
                Me.TxtQG_T.Text = (StrPass(fs.ReadLine()))
                Me.TxtQG_H.Text = (StrPass(fs.ReadLine()))
                Me.TxtZT_N.Text = (StrPass(fs.ReadLine()))
                Me.TxtZT_R.Text = (StrPass(fs.ReadLine()))
                Me.TxtZT_T.Text = (StrPass(fs.ReadLine()))
                Me.TxtQG_A.Text = (StrPass(fs.ReadLine()))
                Me.Txtlaganoff.Text = (StrPass(fs.ReadLine()))
                Me.TxtTB_T.Text = (StrPass(fs.ReadLine()))
                Me.TxtTB_B.Text = (StrPass(fs.ReadLine()))
                Me.Txtdlagan.Text = (StrPass(fs.ReadLine()))
                Me.TxtRou2.Text = (StrPass(fs.ReadLine()))
                Me.TxtKmat.Text = (StrPass(fs.ReadLine()))
                Me.Txtm5.Text = (StrPass(fs.ReadLine()))
                Me.Txtm7.Text = (StrPass(fs.ReadLine()))
                Me.TxtRou3.Text = (StrPass(fs.ReadLine()))
                Me.TxtPd.Text = (StrPass(fs.ReadLine()))
                Me.TxtPT.Text = (StrPass(fs.ReadLine()))
                Me.TxtWindP.Text = (StrPass(fs.ReadLine()))
                Me.TxtSnowP.Text = (StrPass(fs.ReadLine()))
                ' Combo boxes are restored by setting Text, so the saved value must match the Case
                ' labels in Button2 for alfmax, Tg and the mesh lines to be chosen.
                Me.CobWindABC.Text = (StrPass(fs.ReadLine()))
                Me.CobSeisDu.Text = (StrPass(fs.ReadLine()))
                Me.CobJinYuan.Text = (StrPass(fs.ReadLine()))
                Me.CobChangDi.Text = (StrPass(fs.ReadLine()))
                Me.CobMeshGrid.Text = (StrPass(fs.ReadLine()))
                Me.TxtQG_CS.Text = (StrPass(fs.ReadLine()))

            Catch ex As Exception
                MsgBox(ex.ToString())
            End Try

            Console.WriteLine("The end of the stream has been reached.")
            fs.Close()
            ' Freshly loaded inputs have not been calculated, so exporting is blocked until
            ' Button2 runs again and refreshes the shared values.
            Me.Button4.Enabled = False
            Me.Button6.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the load-case command set into a chosen folder: an abbreviation file, a series of
    ''' .mac macros, a GB2312 data file, mesh controls and a parameter list, then offers to start
    ''' ANSYS there.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim strDir, FileName, filetext As String
        Dim answer As Integer
        '选择工作目录
        Dim MyBrows As System.Windows.Forms.FolderBrowserDialog
        MyBrows = New System.Windows.Forms.FolderBrowserDialog
        MyBrows.Description = "选择或创建ANSYS工作目录文件夹" & vbLf & vbCr & "请不要使用中文字符！"
        MyBrows.SelectedPath = System.Windows.Forms.Application.StartupPath
        ' Cancelling leaves before any file is copied or written.
        If MyBrows.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        strDir = MyBrows.SelectedPath

        ' zhengli.exe is copied from the trans folder under the startup path only when the work
        ' folder lacks it; the copy has no Try, so a missing source file ends the handler before
        ' anything is written.
        If File.Exists(strDir & "\zhengli.exe") = False Then
            File.Copy(System.Windows.Forms.Application.StartupPath & "\trans\zhengli.exe", strDir & "\zhengli.exe")
        End If

        ' Each *ABBR line maps a name to /input of one macro, and every macro named here (TB,
        ' Load_Case1 to 4, define_path, plot_path, P_area, wind, snow, N2, leg_2N, shell_2N,
        ' leg_all, shell_all, all, trans) is written later in this handler, so renaming a file
        ' means changing both places.
        FileName = "\start100.ans"
        filetext = strDir & FileName
        'Here we are going to write something inside the file
        Dim sw As StreamWriter = File.CreateText(filetext)
        Try
            sw.WriteLine("*ABBR,dm_run,/input,TB,mac")
            sw.WriteLine("*ABBR,ld_case1,/input,Load_Case1,mac")
            sw.WriteLine("*ABBR,ld_case2,/input,Load_Case2,mac")
            sw.WriteLine("*ABBR,ld_case3,/input,Load_Case3,mac")
            sw.WriteLine("*ABBR,ld_case4,/input,Load_Case4,mac")

            sw.WriteLine("*ABBR,D_path,/input,define_path,mac")
            sw.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            sw.WriteLine("*ABBR,P_a,/input,P_area,mac")

            sw.WriteLine("*ABBR,wind,/input,wind,mac")
            sw.WriteLine("*ABBR,snow,/input,snow,mac")

            sw.WriteLine("*ABBR,1/2N,/input,N2,mac")
            sw.WriteLine("*ABBR,leg_1/2n,/input,leg_2N,mac")
            sw.WriteLine("*ABBR,shell_1/2n,/input,shell_2N,mac")

            sw.WriteLine("*ABBR,leg,/input,leg_all,mac")
            sw.WriteLine("*ABBR,shell,/input,shell_all,mac")
            sw.WriteLine("*ABBR,all,/input,all,mac")

            sw.WriteLine("*ABBR,to_report,/input,trans,mac")


        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        ' Each block below follows one pattern: build the path, create or overwrite the file,
        ' write one generated text, show any write error, and close the writer before sw is
        ' reused.
        FileName = "\define_path.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)

        Try
            '-----------以下是不同路径
            If LnameFile = "APDL" Then
                ' A LnameFile of APDL picks the first generator of each pair, here and for wind,
                ' snow, TB and the load cases; any other value picks the second.
                sw.WriteLine(TBUZpathmac())
            Else
                sw.WriteLine(TBUZpath2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\plot_path.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(plotpathmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\P_area.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(P_areamac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\wind.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            '-----------以下是不同路径
            If LnameFile = "APDL" Then
                sw.WriteLine(windmac())
            Else
                sw.WriteLine(wind2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\snow.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            '-----------以下是不同路径
            If LnameFile = "APDL" Then
                sw.WriteLine(snowmac())
            Else
                sw.WriteLine(snow2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\N2.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(N2mac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\leg_2N.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(leg_2Nmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\shell_2N.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(shell_2Nmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\leg_all.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(leg_allmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\shell_all.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(shell_allmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\all.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            ' all.mac is the only macro in this handler written inline rather than by a generator
            ' function; start100.ans maps it to the all abbreviation.
            sw.WriteLine("alls")
            sw.WriteLine("ALLSEL,BELOW,volu")
            sw.WriteLine("/replot")

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\trans.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(transmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\1_00.raw"
        filetext = strDir & FileName
        ' The GB2312 encoding writes the Chinese labels in that code page; the layout is ten 0
        ' lines, a blank line, a title, an image path, label/value pairs from StrTrans, and the
        ' closing $ $ and # lines.
        Dim sw2 As StreamWriter = New StreamWriter(filetext, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            For i = 1 To 10
                sw2.WriteLine("0")
            Next

            sw2.WriteLine("")
            sw2.WriteLine("球罐设计")
            sw2.WriteLine("bmp\TB.jpg")

            ' These values come from the boxes as they are now, not from the last calculation, so
            ' editing a box after Button2 makes this file and Para.dat disagree.
            sw2.WriteLine(StrTrans("球罐内半径QG_SR", Me.TxtQG_SR.Text))
            sw2.WriteLine(StrTrans("球壳厚度QG_T", Me.TxtQG_T.Text))
            sw2.WriteLine(StrTrans("支柱总高度Ho", Me.TxtQG_H.Text))
            sw2.WriteLine(StrTrans("支柱数量ZT_N", Me.TxtZT_N.Text))
            sw2.WriteLine(StrTrans("支柱外半径ZT_R", Me.TxtZT_R.Text))
            sw2.WriteLine(StrTrans("支柱厚度ZT_T", Me.TxtZT_T.Text))
            sw2.WriteLine(StrTrans("U形柱高度H", Me.TxtQG_A.Text))
            sw2.WriteLine(StrTrans("距离L1", Me.Txtlaganoff.Text))
            sw2.WriteLine(StrTrans("托板厚度t1", Me.TxtTB_T.Text))
            sw2.WriteLine(StrTrans("托板宽度W", Me.TxtTB_B.Text))
            sw2.WriteLine(StrTrans("拉杆直径d", Me.Txtdlagan.Text))
            sw2.WriteLine(StrTrans("支撑连接处疏密程度", Me.CobMeshGrid.Text))
            sw2.WriteLine(StrTrans("球壳厚度划分数", Me.TxtQG_CS.Text))

            ' This pair is a section heading written through the same StrTrans format as the
            ' values around it.
            sw2.WriteLine(StrTrans("设计载荷：", "数据"))

            sw2.WriteLine(StrTrans("物料密度(Kg/m3)", Me.TxtRou2.Text))
            sw2.WriteLine(StrTrans("充装系数", Me.TxtKmat.Text))
            sw2.WriteLine(StrTrans("保温层质量(Kg)", Me.Txtm5.Text))
            sw2.WriteLine(StrTrans("附件质量(Kg)", Me.Txtm7.Text))
            sw2.WriteLine(StrTrans("试验液体密度(Kg/m3)", Me.TxtRou3.Text))
            sw2.WriteLine(StrTrans("设计压力(MPa)", Me.TxtPd.Text))
            sw2.WriteLine(StrTrans("液压试验压力(MPa)", Me.TxtPT.Text))

            sw2.WriteLine(StrTrans("基本风压(Pa)", Me.TxtWindP.Text))
            sw2.WriteLine(StrTrans("基本雪压(Pa)", Me.TxtSnowP.Text))
            sw2.WriteLine(StrTrans("地面粗糙度类别", Me.CobWindABC.Text))
            sw2.WriteLine(StrTrans("地震设防烈度", Me.CobSeisDu.Text))
            sw2.WriteLine(StrTrans("设计地震分组", Me.CobJinYuan.Text))
            sw2.WriteLine(StrTrans("场地土类别", Me.CobChangDi.Text))

            sw2.WriteLine("$ $")
            sw2.WriteLine("#")
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw2.Close()

        FileName = "\TB.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            ' Rounded Volu_QG picks the model: below 2500 it is TB4 inside (1250, 1750) and TB1
            ' otherwise; from 2500 up it is TB2 inside (4500, 5500) and TB3 otherwise. So 1500
            ' gives TB4, 1200 and 2000 give TB1, 5000 gives TB2, and a snapped 10000 gives TB3.
            If Volu_QG < 2500 Then
                If (Volu_QG < 1750) And (Volu_QG > 1250) Then
                    If LnameFile = "APDL" Then
                        sw.WriteLine(TB4_1mac())
                    Else
                        sw.WriteLine(TB4_2mac())
                    End If
                Else
                    If LnameFile = "APDL" Then
                        sw.WriteLine(TB1_1mac())
                    Else
                        sw.WriteLine(TB1_2mac())
                    End If
                End If
            Else
                If ((Volu_QG < 5500) And (Volu_QG > 4500)) Then
                    If LnameFile = "APDL" Then
                        sw.WriteLine(TB2_1mac())
                    Else
                        sw.WriteLine(TB2_2mac())
                    End If
                Else
                    If LnameFile = "APDL" Then
                        sw.WriteLine(TB3_1mac())
                    Else
                        sw.WriteLine(TB3_2mac())
                    End If
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        ' The four load-case files each get their own generator pair split by LnameFile, matching
        ' ld_case1 to ld_case4 in start100.ans.
        FileName = "\Load_Case1.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            If LnameFile = "APDL" Then
                sw.WriteLine(LC1_1mac())
            Else
                sw.WriteLine(LC1_2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\Load_Case2.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            If LnameFile = "APDL" Then
                sw.WriteLine(LC2_1mac())
            Else
                sw.WriteLine(LC2_2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\Load_Case3.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            If LnameFile = "APDL" Then
                sw.WriteLine(LC3_1mac())
            Else
                sw.WriteLine(LC3_2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()


        FileName = "\Load_Case4.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            If LnameFile = "APDL" Then
                sw.WriteLine(LC4_1mac())
            Else
                sw.WriteLine(LC4_2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        '导出网格控制数据文件
        FileName = "\CtrMesh.dat"
        filetext = strDir & FileName
        ' CtrMesh.dat receives the four key=value lines chosen from the mesh combo during the last
        ' Button2 run.
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(str1)
            sw.WriteLine(str2)
            sw.WriteLine(str3)
            sw.WriteLine(str4)

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        Dim sw3 As StreamWriter
        FileName = "\Para.dat"
        filetext = strDir & FileName
        ' Para.dat lists name/value pairs built by StrOutPut from the shared results;
        ' Double.ToString follows the current culture, so the decimal separator depends on the
        ' system settings.
        sw3 = File.CreateText(filetext)
        Try
            'cyl
            sw3.WriteLine(StrOutPut("QG_SR", QG_SR.ToString()))
            sw3.WriteLine(StrOutPut("QG_T", QG_T.ToString()))
            sw3.WriteLine(StrOutPut("QG_H", QG_H.ToString()))
            sw3.WriteLine(StrOutPut("ZT_N", ZT_N.ToString()))
            sw3.WriteLine(StrOutPut("ZT_R", ZT_R.ToString()))
            sw3.WriteLine(StrOutPut("ZT_T", ZT_T.ToString()))
            sw3.WriteLine(StrOutPut("QG_A", QG_A.ToString()))
            sw3.WriteLine(StrOutPut("laganoff", laganoff.ToString()))
            sw3.WriteLine(StrOutPut("TB_T", TB_T.ToString()))
            sw3.WriteLine(StrOutPut("TB_B", TB_B.ToString()))
            sw3.WriteLine(StrOutPut("Alink8", Alink8.ToString()))
            '地震
            sw3.WriteLine(StrOutPut("Kgeqv", Kgeqv.ToString()))
            '风  雪
            sw3.WriteLine(StrOutPut("WindEqv", WindEqv.ToString()))
            sw3.WriteLine(StrOutPut("SnowEqv", SnowEqv.ToString()))
            '压力
            sw3.WriteLine(StrOutPut("Pd", Pd.ToString()))
            sw3.WriteLine(StrOutPut("PT", PT.ToString()))

            '介质密度和其他密度 （此用于水压时）
            sw3.WriteLine(StrOutPut("ROU2", Rou2.ToString()))
            sw3.WriteLine(StrOutPut("ROU3", Rou3.ToString()))

            '网格划分的疏密
            sw3.WriteLine(StrOutPut("QG_CS", QG_CS.ToString()))
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw3.Close()

        answer = MsgBox("ANSYS命令文件保存于文件夹<" & strDir & ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        '运行ANSYS
        If answer <> MsgBoxResult.Yes Then Exit Sub
        ' The current directory is switched to the export folder first, so a process started
        ' without its own working directory begins beside start100.ans.
        System.Environment.CurrentDirectory = strDir
        Try
            ' Only two fixed install paths are tried, C: then D:; if neither exists nothing starts
            ' and no message appears, since the message below shows only when starting throws.
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") = True Then
                System.Diagnostics.Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") = True Then
                System.Diagnostics.Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch ex As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try

    End Sub

    Private Sub TxtZT_R_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtZT_R.TextChanged

    End Sub

    Private Sub TxtZT_T_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtZT_T.TextChanged

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The main form is shown before this one closes; the Closing handler below also shows it,
        ' so closing from the window's close box returns there too.
        FrmMain1.Show()
        Me.Close()
    End Sub

    Private Sub FrmTB_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        FrmMain1.Show()
    End Sub

    ''' <summary>
    ''' Same flow as Button4 for the pressure cases: start100.ans maps load_PD and load_PT instead
    ''' of the wind, snow, half-model and load-case macros, and Load_Pd.mac and Load_PT.mac replace
    ''' the four load-case files. Files that Button4 wrote to the same folder, such as wind.mac, are
    ''' left in place.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim strDir, FileName, filetext As String
        Dim answer As Integer
        '选择工作目录
        Dim MyBrows As System.Windows.Forms.FolderBrowserDialog
        MyBrows = New System.Windows.Forms.FolderBrowserDialog
        MyBrows.Description = "选择或创建ANSYS工作目录文件夹" & vbLf & vbCr & "请不要使用中文字符！"
        MyBrows.SelectedPath = System.Windows.Forms.Application.StartupPath
        If MyBrows.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        End If
        strDir = MyBrows.SelectedPath

        If File.Exists(strDir & "\zhengli.exe") = False Then
            File.Copy(System.Windows.Forms.Application.StartupPath & "\trans\zhengli.exe", strDir & "\zhengli.exe")
        End If

        FileName = "\start100.ans"
        filetext = strDir & FileName
        'Here we are going to write something inside the file
        Dim sw As StreamWriter = File.CreateText(filetext)
        Try
            sw.WriteLine("*ABBR,dm_run,/input,TB,mac")
            ' These two abbreviations must match the Load_Pd.mac and Load_PT.mac names written
            ' near the end of this handler.
            sw.WriteLine("*ABBR,load_PD,/input,Load_Pd,mac")
            sw.WriteLine("*ABBR,load_PT,/input,Load_PT,mac")

            sw.WriteLine("*ABBR,D_path,/input,define_path,mac")
            sw.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
            sw.WriteLine("*ABBR,P_a,/input,P_area,mac")

            sw.WriteLine("*ABBR,leg,/input,leg_all,mac")
            sw.WriteLine("*ABBR,shell,/input,shell_all,mac")
            sw.WriteLine("*ABBR,all,/input,all,mac")

            sw.WriteLine("*ABBR,to_report,/input,trans,mac")


        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\define_path.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)

        Try
            '-----------以下是不同路径
            If LnameFile = "APDL" Then
                ' define_path still depends on LnameFile here, unlike TB.mac further down, which
                ' has a single generator per volume range.
                sw.WriteLine(TBUZpathmac())
            Else
                sw.WriteLine(TBUZpath2mac())
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()


        FileName = "\plot_path.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(plotpathmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\P_area.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(P_areamac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\leg_all.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(leg_allmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\shell_all.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(shell_allmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\all.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine("alls")
            sw.WriteLine("ALLSEL,BELOW,volu")
            sw.WriteLine("/replot")

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\trans.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(transmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\1_00.raw"
        filetext = strDir & FileName
        Dim sw2 As StreamWriter = New StreamWriter(filetext, False, System.Text.Encoding.GetEncoding("GB2312"))
        Try
            For i = 1 To 10
                sw2.WriteLine("0")
            Next

            sw2.WriteLine("")
            sw2.WriteLine("球罐设计")
            sw2.WriteLine("bmp\TB.jpg")

            sw2.WriteLine(StrTrans("球罐内半径QG_SR", Me.TxtQG_SR.Text))
            sw2.WriteLine(StrTrans("球壳厚度QG_T", Me.TxtQG_T.Text))
            sw2.WriteLine(StrTrans("支柱总高度Ho", Me.TxtQG_H.Text))
            sw2.WriteLine(StrTrans("支柱数量ZT_N", Me.TxtZT_N.Text))
            sw2.WriteLine(StrTrans("支柱外半径ZT_R", Me.TxtZT_R.Text))
            sw2.WriteLine(StrTrans("支柱厚度ZT_T", Me.TxtZT_T.Text))
            sw2.WriteLine(StrTrans("U形柱高度H", Me.TxtQG_A.Text))
            sw2.WriteLine(StrTrans("距离L1", Me.Txtlaganoff.Text))
            sw2.WriteLine(StrTrans("托板厚度t1", Me.TxtTB_T.Text))
            sw2.WriteLine(StrTrans("托板宽度W", Me.TxtTB_B.Text))
            sw2.WriteLine(StrTrans("拉杆直径d", Me.Txtdlagan.Text))
            sw2.WriteLine(StrTrans("支撑连接处疏密程度", Me.CobMeshGrid.Text))
            sw2.WriteLine(StrTrans("球壳厚度划分数", Me.TxtQG_CS.Text))

            sw2.WriteLine(StrTrans("设计载荷：", "数据"))

            sw2.WriteLine(StrTrans("物料密度(Kg/m3)", Me.TxtRou2.Text))
            sw2.WriteLine(StrTrans("充装系数", Me.TxtKmat.Text))
            sw2.WriteLine(StrTrans("保温层质量(Kg)", Me.Txtm5.Text))
            sw2.WriteLine(StrTrans("附件质量(Kg)", Me.Txtm7.Text))
            sw2.WriteLine(StrTrans("试验液体密度(Kg/m3)", Me.TxtRou3.Text))
            sw2.WriteLine(StrTrans("设计压力(MPa)", Me.TxtPd.Text))
            sw2.WriteLine(StrTrans("液压试验压力(MPa)", Me.TxtPT.Text))

            sw2.WriteLine(StrTrans("基本风压(Pa)", Me.TxtWindP.Text))
            sw2.WriteLine(StrTrans("基本雪压(Pa)", Me.TxtSnowP.Text))
            sw2.WriteLine(StrTrans("地面粗糙度类别", Me.CobWindABC.Text))
            sw2.WriteLine(StrTrans("地震设防烈度", Me.CobSeisDu.Text))
            sw2.WriteLine(StrTrans("设计地震分组", Me.CobJinYuan.Text))
            sw2.WriteLine(StrTrans("场地土类别", Me.CobChangDi.Text))

            sw2.WriteLine("$ $")
            sw2.WriteLine("#")
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw2.Close()

        FileName = "\TB.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            ' The volume thresholds are the same as in Button4, but each range maps to its _2N
            ' generator whatever LnameFile holds.
            If Volu_QG < 2500 Then
                If (Volu_QG < 1750) And (Volu_QG > 1250) Then
                    sw.WriteLine(TB4_1_2Nmac())
                Else
                    sw.WriteLine(TB1_1_2Nmac())
                End If
            Else
                If ((Volu_QG < 5500) And (Volu_QG > 4500)) Then
                    sw.WriteLine(TB2_1_2Nmac())
                Else
                    sw.WriteLine(TB3_1_2Nmac())
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()


        FileName = "\Load_Pd.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            ' Pd_2Nmac and PT_2Nmac fill the two pressure macros, while the Pd and PT values
            ' themselves reach ANSYS through Para.dat.
            sw.WriteLine(Pd_2Nmac())
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        FileName = "\Load_PT.mac"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(PT_2Nmac())

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()


        '导出网格控制数据文件
        FileName = "\CtrMesh.dat"
        filetext = strDir & FileName
        sw = File.CreateText(filetext)
        Try
            sw.WriteLine(str1)
            sw.WriteLine(str2)
            sw.WriteLine(str3)
            sw.WriteLine(str4)

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw.Close()

        Dim sw3 As StreamWriter
        FileName = "\Para.dat"
        filetext = strDir & FileName
        sw3 = File.CreateText(filetext)
        Try
            'cyl
            sw3.WriteLine(StrOutPut("QG_SR", QG_SR.ToString()))
            sw3.WriteLine(StrOutPut("QG_T", QG_T.ToString()))
            sw3.WriteLine(StrOutPut("QG_H", QG_H.ToString()))
            sw3.WriteLine(StrOutPut("ZT_N", ZT_N.ToString()))
            sw3.WriteLine(StrOutPut("ZT_R", ZT_R.ToString()))
            sw3.WriteLine(StrOutPut("ZT_T", ZT_T.ToString()))
            sw3.WriteLine(StrOutPut("QG_A", QG_A.ToString()))
            sw3.WriteLine(StrOutPut("laganoff", laganoff.ToString()))
            sw3.WriteLine(StrOutPut("TB_T", TB_T.ToString()))
            sw3.WriteLine(StrOutPut("TB_B", TB_B.ToString()))
            sw3.WriteLine(StrOutPut("Alink8", Alink8.ToString()))
            '地震
            sw3.WriteLine(StrOutPut("Kgeqv", Kgeqv.ToString()))
            '风  雪
            sw3.WriteLine(StrOutPut("WindEqv", WindEqv.ToString()))
            sw3.WriteLine(StrOutPut("SnowEqv", SnowEqv.ToString()))
            '压力
            sw3.WriteLine(StrOutPut("Pd", Pd.ToString()))
            sw3.WriteLine(StrOutPut("PT", PT.ToString()))

            '介质密度和其他密度 （此用于水压时）
            sw3.WriteLine(StrOutPut("ROU2", Rou2.ToString()))
            sw3.WriteLine(StrOutPut("ROU3", Rou3.ToString()))

            '网格划分的疏密
            sw3.WriteLine(StrOutPut("QG_CS", QG_CS.ToString()))
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        sw3.Close()


        ' Launching works as in Button4: the same two fixed paths, and silence when neither
        ' exists.
        answer = MsgBox("ANSYS命令文件保存于文件夹<" & strDir & ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        '运行ANSYS
        If answer <> MsgBoxResult.Yes Then Exit Sub
        System.Environment.CurrentDirectory = strDir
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
