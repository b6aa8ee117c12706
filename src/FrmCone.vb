' Collects the geometry, materials and design load of a conical shell with an inclined nozzle,
' writes an ANSYS macro job into a chosen folder, can start ANSYS, and later turns the ANSYS
' result files into a Word stability report. Input values are parsed into shared variables
' declared outside this class, such as Pout, dnB and Eshell. Button2_Click and Button5_Click each
' refill these from the text boxes before using them. Button2_Click has to run first: it sets
' AnsysJobFile and enables Button5, and Button5_Click will not build a report until ANSYS has left
' Lrst.ini in that folder. Button1_Click and Button3_Click save and reload the form fields as a
' .DKC file with one value per line in a fixed order. The two material combo boxes fill the
' elastic modulus boxes from a material lookup at the current design temperature.
Imports System.IO
Imports Microsoft.Office.Interop
Public Class FrmCone

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub FrmCone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tmpRect As Rectangle = Screen.PrimaryScreen.WorkingArea()
        ' The form is centred in the primary working area; for example, a 1920-wide area and an
        ' 800-wide form give Left = 560.
        Me.Left = (tmpRect.Right - Me.Width) / 2
        Me.Top = (tmpRect.Bottom - Me.Height) / 2
        ' MaterialList is a single shared list, so each FillCob has to follow its own ReadMatName
        ' before the next read overwrites it. Button5 stays disabled until Button2_Click has
        ' prepared a job folder.
        MaterialList = ReadMatName("钢板", "材料名称")
        FillCob(CobMatShell)
        MaterialList = ReadMatName("钢管", "材料名称")
        FillCob(CobMatTube)
        Button5.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '======数据输入===================等==================
        Pout = InputTxt(TxtPout)
        ' Every field is reread from its box on each click, so edits made after an earlier run
        ' take effect. The temperature box is not read here because Para.dat does not carry it.
        dnB = InputTxt(TxtdnB)
        dnS = InputTxt(TxtdnS)
        angcone = InputTxt(TxtAngcone)
        hztube = InputTxt(TxtHztube) : dto = InputTxt(Txtdto)
        theta = InputTxt(TxtTheta) : Ltube = InputTxt(TxtLtube)
        Tshshang = InputTxt(TxtTshshang) : Tshxia = InputTxt(TxtTshxia)
        Tshcone = InputTxt(TxtTshcone) : Ttube = InputTxt(TxtTtube)
        Hshang = InputTxt(TxtHshang) : Hxia = InputTxt(TxtHxia)
        Eshell = InputTxt(TxtEshell) : Etube = InputTxt(TxtEtube)
        ' Both densities and the arc count are fixed here rather than taken from the form, and
        ' they go to Para.dat with the other parameters.
        roushell = 7850 : routube = 7850
        Nmainarc = 16
        '======数据计算===================算==================
        Dim tmp_l, tmp_h, tmp_h2 As Double
        ' tmp_l is derived from the nozzle outside diameter dto and the angles theta and angcone,
        ' and it is treated as the opening's extent along the height, centred on hztube. tmp_h is
        ' the room left below the opening, and tmp_h2 is the room left above it up to the cone
        ' height (dnB - dnS) / 2 / Tan(angcone).
        tmp_l = (dto / (Sin(theta + angcone))) * Cos(angcone)
        tmp_h = hztube - tmp_l / 2
        tmp_h2 = (((dnB - dnS) / 2) / Tan(angcone)) - (hztube + tmp_l / 2)
        If angcone = 0 Then
            MsgBox("半锥角输入错误！", , "设备大开孔稳定性分析") : Exit Sub
        End If
        ' The large-end diameter must be at least the small-end diameter; equal diameters pass
        ' this check.
        If dnB - dnS < 0 Then
            MsgBox("锥壳大端小端尺寸输入错误！", , "设备大开孔稳定性分析") : Exit Sub
        End If
        ' For example, hztube = 300 and tmp_l = 200 give tmp_h = 200, and with a cone height of
        ' 1000, tmp_h2 = 1000 - 400 = 600, so both pass. Either margin below 1 stops here, before
        ' any file is written.
        If tmp_h < 1 Or tmp_h2 < 1 Then
            MsgBox("开孔过大或位置超限，超过了锥壳长度，请重新输入数据！", , "设备大开孔稳定性分析") : Exit Sub
        End If
        Dim openfiledialog1 As New FolderBrowserDialog
        openfiledialog1.Description = "选择或创建ANSYS工作目录文件夹" & vbLf & vbCr & "请不要使用中文字符！"
        openfiledialog1.SelectedPath = Application.StartupPath
        ' Cancelling the folder choice leaves every file untouched.
        If openfiledialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        '===ANSYS分析=============================
        dim MacFileName As String=openfiledialog1.SelectedPath  '枝管开孔分析文件所在的目录
        ' AnsysJobFile is kept in shared state so that Button5_Click later reads results from this
        ' same folder.
        AnsysJobFile = MacFileName
        ' An existing ctr.mac or Bmp.mac in the folder is kept, so a copy the user placed there is
        ' not replaced by the one under trans.
        If Not File.Exists(MacFileName & "\ctr.mac") Then
            File.Copy(Application.StartupPath & "\trans\ctr.mac", MacFileName & "\ctr.mac")
        End If
        If Not File.Exists(MacFileName & "\Bmp.mac") Then
            File.Copy(Application.StartupPath & "\trans\Bmp.mac", MacFileName & "\Bmp.mac")
        End If
        ' Result files and images from any earlier run are removed here so the report step cannot
        ' pick up stale Lrst.ini, NonLrst files or bitmaps. File.Delete raises no error when the
        ' named file does not exist.
        DeleExt(AnsysJobFile, "bmp")
        File.Delete(AnsysJobFile & "\Lrst.ini")
        File.Delete(AnsysJobFile & "\NonLrst.ini")
        File.Delete(AnsysJobFile & "\NonLrst2.ini")
        DeleExt(AnsysJobFile, "txt")
        DeleExt(AnsysJobFile, "BCS")
        DeleExt(AnsysJobFile, "esav")
        DeleExt(AnsysJobFile, "full")
        DeleExt(AnsysJobFile, "mntr")
        DeleExt(AnsysJobFile, "PVTS")
        DeleExt(AnsysJobFile, "rst")
        DeleExt(AnsysJobFile, "stat")
        ' start100.ans defines *ABBR abbreviations that run Linear.mac, Non_Linear.mac and
        ' Non_Post.mac through /input. The file names written just below have to match these
        ' targets.
        Dim FList As StreamWriter = File.CreateText(MacFileName & "\start100.ans")
        Try
            FList.WriteLine("*ABBR,Linear,/input,Linear,mac")
            FList.WriteLine("*ABBR,non_linear,/input,Non_Linear,mac")
            FList.WriteLine("*ABBR,non_post,/input,Non_Post,mac")
        Catch e1 As Exception
            MsgBox(e1.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        FList.Close()
        ' The macro bodies come from the shared strings Conemac, Linearmac, Non_Linearmac and
        ' Non_Postmac.
        Writemac(MacFileName & "\Model.mac", Conemac)
        Writemac(MacFileName & "\Linear.mac", Linearmac)
        Writemac(MacFileName & "\Non_Linear.mac", Non_Linearmac)
        Writemac(MacFileName & "\Non_Post.mac", Non_Postmac)
        ' Each line of Para.dat is built by StrOutPut from a name and a value. KSHten is always
        ' written as 1.
        Dim fileName3 As String = MacFileName & "\Para.dat"
        Dim FList3 As StreamWriter
        FList3 = File.CreateText(fileName3)
        Try
            FList3.WriteLine(StrOutPut("Pout", Pout.ToString()))
            FList3.WriteLine(StrOutPut("dnB", dnB.ToString()))
            FList3.WriteLine(StrOutPut("dnS", dnS.ToString()))
            FList3.WriteLine(StrOutPut("angcone", angcone.ToString()))
            FList3.WriteLine(StrOutPut("hztube", hztube.ToString()))
            FList3.WriteLine(StrOutPut("dto", dto.ToString()))
            FList3.WriteLine(StrOutPut("theta", theta.ToString()))
            FList3.WriteLine(StrOutPut("Ltube", Ltube.ToString()))
            FList3.WriteLine(StrOutPut("Tshshang", Tshshang.ToString()))
            FList3.WriteLine(StrOutPut("Tshxia", Tshxia.ToString()))
            FList3.WriteLine(StrOutPut("Tshcone", Tshcone.ToString()))
            FList3.WriteLine(StrOutPut("Ttube", Ttube.ToString()))
            FList3.WriteLine(StrOutPut("Hshang", Hshang.ToString()))
            FList3.WriteLine(StrOutPut("Hxia", Hxia.ToString()))
            FList3.WriteLine(StrOutPut("Eshell", Eshell.ToString()))
            FList3.WriteLine(StrOutPut("roushell", roushell.ToString()))
            FList3.WriteLine(StrOutPut("Etube", Etube.ToString()))
            FList3.WriteLine(StrOutPut("routube", routube.ToString()))
            FList3.WriteLine(StrOutPut("Nmainarc", Nmainarc.ToString()))
            FList3.WriteLine(StrOutPut("KSHten", (1).ToString()))
        Catch e1 As Exception
            MsgBox(e1.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        FList3.Close()

        '======结果返回===================回==================
        Dim ans As Integer = MsgBox("ANSYS命令文件保存于文件夹<" & MacFileName & ">中！继续运行ANSYS吗？", 4, "命令完成")
        ' MsgBox style 4 asks Yes/No, and 6 is the Yes answer. Any other answer ends here, with
        ' the job files already written.
        If ans <> 6 Then Exit Sub
        ' Process.Start is given no working directory, so the launched program starts in the
        ' current directory; that is why the folder is set first.
        Environment.CurrentDirectory = MacFileName  '将工作目录设置到项目文件所在文件夹
        Try
            ' Only the two fixed install locations are tried. If neither exists, nothing starts
            ' and no message appears, yet Button5 is still enabled below.
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch exc As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try
        Button5.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim FName As String
        Dim openfiledialog1 As New OpenFileDialog
        openfiledialog1.InitialDirectory = Application.StartupPath
        openfiledialog1.Filter = "锥壳开孔接管数据 文件 (*.DKC)|*.DKC"
        openfiledialog1.FilterIndex = 0
        If openfiledialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        FName = openfiledialog1.FileName
        ' Lines are read back in exactly the order Button1_Click writes them, and each passes
        ' through StrPass. A file with a different order fills the wrong boxes.
        Dim FList2 As StreamReader = File.OpenText(FName)
        Try
            TxtPout.Text = StrPass(FList2.ReadLine())
            TxtTemp.Text = StrPass(FList2.ReadLine())
            TxtdnB.Text = StrPass(FList2.ReadLine())
            TxtdnS.Text = StrPass(FList2.ReadLine())
            TxtAngcone.Text = StrPass(FList2.ReadLine())
            TxtHztube.Text = StrPass(FList2.ReadLine())
            Txtdto.Text = StrPass(FList2.ReadLine())
            TxtTheta.Text = StrPass(FList2.ReadLine())
            TxtLtube.Text = StrPass(FList2.ReadLine())
            TxtTshshang.Text = StrPass(FList2.ReadLine())
            TxtTshxia.Text = StrPass(FList2.ReadLine())
            TxtTshcone.Text = StrPass(FList2.ReadLine())
            TxtTtube.Text = StrPass(FList2.ReadLine())
            TxtHshang.Text = StrPass(FList2.ReadLine())
            TxtHxia.Text = StrPass(FList2.ReadLine())
            ' TxtEshell is set after CobMatShell, and TxtEtube after CobMatTube, so the saved
            ' modulus is what stays in each box even if a combo change recomputes it.
            CobMatShell.Text = StrPass(FList2.ReadLine())
            TxtEshell.Text = StrPass(FList2.ReadLine())
            CobMatTube.Text = StrPass(FList2.ReadLine())
            TxtEtube.Text = StrPass(FList2.ReadLine())
        Catch e1 As Exception
            MsgBox(e1.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        FList2.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FName As String
        Dim savefiledialog1 As New SaveFileDialog
        savefiledialog1.InitialDirectory = Application.StartupPath
        savefiledialog1.FileName = "锥壳开孔接管"
        savefiledialog1.Filter = "锥壳开孔接管数据 文件 (*.DKC)|*.DKC"
        savefiledialog1.FilterIndex = 0
        If savefiledialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        FName = savefiledialog1.FileName
        ' One line is written per field, each through StrLock. This order must stay identical to
        ' the order in Button3_Click. The design temperature is saved too, although Button2_Click
        ' does not use it.
        Dim FList2 As StreamWriter = File.CreateText(FName)
        Try
            FList2.WriteLine(StrLock(TxtPout.Text))
            FList2.WriteLine(StrLock(TxtTemp.Text))
            FList2.WriteLine(StrLock(TxtdnB.Text))
            FList2.WriteLine(StrLock(TxtdnS.Text))
            FList2.WriteLine(StrLock(TxtAngcone.Text))
            FList2.WriteLine(StrLock(TxtHztube.Text))
            FList2.WriteLine(StrLock(Txtdto.Text))
            FList2.WriteLine(StrLock(TxtTheta.Text))
            FList2.WriteLine(StrLock(TxtLtube.Text))
            FList2.WriteLine(StrLock(TxtTshshang.Text))
            FList2.WriteLine(StrLock(TxtTshxia.Text))
            FList2.WriteLine(StrLock(TxtTshcone.Text))
            FList2.WriteLine(StrLock(TxtTtube.Text))
            FList2.WriteLine(StrLock(TxtHshang.Text))
            FList2.WriteLine(StrLock(TxtHxia.Text))
            FList2.WriteLine(StrLock(CobMatShell.Text))
            FList2.WriteLine(StrLock(TxtEshell.Text))
            FList2.WriteLine(StrLock(CobMatTube.Text))
            FList2.WriteLine(StrLock(TxtEtube.Text))
        Catch e1 As Exception
            MsgBox(e1.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        FList2.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim fo As New FrmSetNonlinear
        fo.Show()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Button2_Click deletes Lrst.ini, and it reappears only when ANSYS writes it. Its presence
        ' therefore marks a finished linear analysis for this folder.
        If File.Exists(AnsysJobFile & "\Lrst.ini") = False Then
            MsgBox("计算未完成！请进入ANSYS完成计算后重试", , "设备大开孔稳定性分析系统") : Exit Sub
        End If
        '------数据读取-------------
        Pout = InputTxt(TxtPout)
        ' The inputs, including Temp, are reread so the report prints the current box values
        ' rather than those in force when the macros were written.
        dnB = InputTxt(TxtdnB)
        dnS = InputTxt(TxtdnS)
        angcone = InputTxt(TxtAngcone)
        hztube = InputTxt(TxtHztube) : dto = InputTxt(Txtdto)
        theta = InputTxt(TxtTheta) : Ltube = InputTxt(TxtLtube)
        Tshshang = InputTxt(TxtTshshang) : Tshxia = InputTxt(TxtTshxia)
        Tshcone = InputTxt(TxtTshcone) : Ttube = InputTxt(TxtTtube)
        Hshang = InputTxt(TxtHshang) : Hxia = InputTxt(TxtHxia)
        Eshell = InputTxt(TxtEshell) : Etube = InputTxt(TxtEtube)
        Temp = InputTxt(TxtTemp)
        '------安全系数----------
        Dim FSafety As StreamReader = Nothing
        ' safety.dat gives the linear factor on its first line and the nonlinear factor on its
        ' second. Any failure while opening or reading it sets both to 10, even if the first line
        ' had already been read.
        Try
            FSafety = File.OpenText(Application.StartupPath & "\trans\safety.dat")
            Nb = StrPass(FSafety.ReadLine())
            Nb2 = StrPass(FSafety.ReadLine())
        Catch e1 As Exception
            Nb = 10 : Nb2 = 10
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        If FSafety IsNot Nothing Then FSafety.Close()
        '------线性失稳报告----------
        KPcr = ReadPcr(AnsysJobFile, "Lrst.ini")
        ' The value from Lrst.ini is a multiplier on the design pressure. For example, Pout = 0.1
        ' and KPcr = 25 give PcrL = 2.5, and with Nb = 10, PcrAllow = 0.25, so the check below
        ' passes.
        PcrL = Pout * KPcr
        PcrAllow = PcrL / Nb
        '====WORD表格生成=============================================
        Dim wdApp As Word.Application 'Word 应用程序变量 
        Dim wdDoc As Word.Document 'Word 文档变量 
        Try 'Continue With an Open instance of Word if Available 
            ' GetObject reuses a running Word and throws if there is none; the catch then creates
            ' a new instance.
            wdApp = GetObject(, "Word.Application")
        Catch ex As Exception 'Create a New instance of Word 
            wdApp = CreateObject("Word.application", "")
        End Try
        Dim PWORD As Word.Documents = wdApp.Documents  '开始创建文档 
        wdDoc = PWORD.Add
        wdApp.Visible = True
        wdApp.Activate()
        '以下为WORD表格生成部分==============================================================================
        Dim para As Word.Paragraph
        ' The cover page is built from appended paragraphs: an empty 54-point spacer, two title
        ' lines, three sign-off lines and today's date, followed by the first section heading.
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = ""
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        para.Range.Font.Bold = True
        para.Range.Font.Name = "楷体_GB2312"
        para.Range.Font.Size = 54
        para.Format.SpaceAfter = 24
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "设备大开孔"
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        para.Range.Font.Bold = True
        para.Range.Font.Name = "楷体_GB2312"
        para.Range.Font.Size = 30
        para.Format.SpaceAfter = 6
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "稳定性分析报告"
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        para.Range.Font.Bold = True
        para.Range.Font.Name = "楷体_GB2312"
        para.Range.Font.Size = 30
        para.Format.SpaceAfter = 72
        para.Range.InsertParagraphAfter()
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "                编制："
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = False
        para.Range.Font.Name = "宋体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 10
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "                校核："
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = False
        para.Range.Font.Name = "宋体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 10
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "                审核："
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = False
        para.Range.Font.Name = "宋体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 10
        para.Range.InsertParagraphAfter()
        para.Range.InsertParagraphAfter()
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = DateTime.Today.ToLongDateString()
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        para.Range.Font.Bold = False
        para.Range.Font.Name = "宋体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 50
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "一、设计参数"
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = False
        para.Range.Font.Name = "黑体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 10
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        Dim S1 As String = Application.StartupPath & "\Pic"  '文件存放文件夹
        ' Label index 0 is left empty, and rows 1 to 13 pair with SA(1) to SA(13).
        Dim s(13) As String
        s(0) = "" : s(1) = "锥壳大端直径 DN1"
        s(2) = "大端筒体厚度 Ts1"
        s(3) = "大端筒体长度 H1"
        s(4) = "锥壳小端直径 DN2"
        s(5) = "小端筒体厚度 Ts2"
        s(6) = "小端筒体长度 H2"
        s(7) = "锥壳厚度 Tc"
        s(8) = "接管定位高度 Ht"
        s(9) = "接管外径 dt"
        s(10) = "接管壁厚 Tt"
        s(11) = "接管伸出高度 Lt"
        s(12) = "接管夹角 α"
        s(13) = "锥壳半锥角 β"
        ' SA is sized for the largest table and reused for the second one. ParaTable is passed the
        ' row count for each table.
        Dim SA(18) As String
        ' Rows 1 to 11 are lengths and get (mm) appended; rows 12 and 13 are angles and get (°).
        For i = 1 To 11
            s(i) = s(i) & "(mm)"
        Next
        s(12) = s(12) & "(°)"
        s(13) = s(13) & "(°)"
        InsertTextBold("1.几何参数", wdDoc)
        InsertPicBMP("锥壳开孔接管示意图", S1, "ConeTube", wdDoc, 0.85)
        wdApp.Selection.GoTo()
        ' Values are matched to labels by index; for example, SA(1) dnB pairs with DN1 and SA(2)
        ' Tshxia pairs with Ts1. The s and SA arrays must therefore change together.
        SA(1) = dnB.ToString() : SA(2) = Tshxia.ToString() : SA(3) = Hxia.ToString() : SA(4) = dnS.ToString()
        SA(5) = Tshshang.ToString()
        SA(6) = Hshang.ToString() : SA(7) = Tshcone.ToString() : SA(8) = hztube.ToString()
        SA(9) = dto.ToString() : SA(10) = Ttube.ToString() : SA(11) = Ltube.ToString() : SA(12) = theta.ToString() : SA(13) = angcone.ToString()
        ParaTable("锥壳开孔接管数据表", s, SA, 13, wdDoc, wdApp)
        InsertEnter(wdDoc)
        wdApp.Selection.GoTo()
        ' The presence of NonLBK000.bmp is taken as the sign that a nonlinear analysis was run. It
        ' selects an eight-row table showing both safety factors; otherwise a seven-row table
        ' shows only Nb.
        If File.Exists(AnsysJobFile & "\NonLBK000.bmp") Then
            Dim s6c(8) As String
            s6c(0) = "" : s6c(1) = "壳体材料"
            s6c(2) = "壳体弹性模量(MPa)"
            s6c(3) = "接管材料"
            s6c(4) = "接管材料弹性模量(MPa)"
            s6c(5) = "设计外压(MPa)"
            s6c(6) = "设计温度(℃)"
            s6c(7) = "线性失稳安全系数"
            s6c(8) = "非线性失稳安全系数"
            SA(1) = CobMatShell.Text : SA(2) = Eshell.ToString() : SA(3) = CobMatTube.Text : SA(4) = Etube.ToString()
            SA(5) = Pout.ToString()
            SA(6) = Temp.ToString() : SA(7) = Nb.ToString() : SA(8) = Nb2.ToString()
            InsertTextBold("2.材料及载荷数据", wdDoc)
            wdApp.Selection.GoTo()
            ParaTable("材料载荷数据表", s6c, SA, 8, wdDoc, wdApp)
            InsertEnter(wdDoc)
            wdApp.Selection.GoTo()
        Else
            Dim s6c(7) As String
            s6c(0) = "" : s6c(1) = "壳体材料"
            s6c(2) = "壳体弹性模量(MPa)"
            s6c(3) = "接管材料"
            s6c(4) = "接管材料弹性模量(MPa)"
            s6c(5) = "设计外压(MPa)"
            s6c(6) = "设计温度(℃)"
            s6c(7) = "稳定性安全系数"
            SA(1) = CobMatShell.Text : SA(2) = Eshell.ToString() : SA(3) = CobMatTube.Text : SA(4) = Etube.ToString()
            SA(5) = Pout.ToString()
            SA(6) = Temp.ToString() : SA(7) = Nb.ToString()
            InsertTextBold("2.材料及载荷数据", wdDoc)
            wdApp.Selection.GoTo()
            ParaTable("材料载荷数据表", s6c, SA, 7, wdDoc, wdApp)
            InsertEnter(wdDoc)
            wdApp.Selection.GoTo()
        End If
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "二、有限元模型"
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = False
        para.Range.Font.Name = "黑体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 10
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        InsertTextBold("1.模型", wdDoc)
        InsertTextNotB("    设备大开孔接管结构分为接管和壳体两部分，均采用SHELL181三维壳单元建立模型。三维壳单元有很好的收敛特性，有塑性、大变形和大应变的功能，节点规模适中，且能在保证计算精度的同时提高分析效率。", wdDoc)
        wdApp.Selection.GoTo()
        InsertTextNotB("    考虑到设备稳定性分析，需要建立设备结构的整个模型。如下图所示：", wdDoc)
        wdApp.Selection.GoTo()
        ' Images are looked up by base name in the job folder, so the names here must match the
        ' bitmaps the ANSYS macros produce.
        InsertPicBMP("锥壳开孔接管网格模型", AnsysJobFile, "Cone000", wdDoc, 0.8)
        wdApp.Selection.GoTo()
        InsertTextBold("2.位移边界条件", wdDoc)
        InsertTextNotB("    筒体底端所有节点约束轴向位移，筒体底端、筒体顶端以及接管端部所有节点约束切向位移，如下图所示：", wdDoc)
        wdApp.Selection.GoTo()
        InsertPicBMP("锥壳开孔接管位移边界条件", AnsysJobFile, "Cone001", wdDoc, 0.8)
        wdApp.Selection.GoTo()
        InsertTextBold("3.载荷边界条件", wdDoc)
        InsertTextNotB("    壳体以及接管外表面施加设计外压；筒体顶端以及接管端部施加由于外压造成的等效拉力。", wdDoc)
        wdApp.Selection.GoTo()
        InsertPicBMP("锥壳开孔接管载荷条件", AnsysJobFile, "LineBK000", wdDoc, 0.8)
        wdApp.Selection.GoTo()
        para = wdDoc.Content.Paragraphs.Add
        para.Range.Text = "三、线性失稳分析结果"
        para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        para.Range.Font.Bold = False
        para.Range.Font.Name = "黑体"
        para.Range.Font.Size = 16
        para.Format.SpaceAfter = 10
        para.Range.InsertParagraphAfter()
        wdApp.Selection.GoTo()
        InsertTextBold("1.设备开孔接管失稳模态云图", wdDoc)
        wdApp.Selection.GoTo()
        InsertPicBMP("失稳云图1", AnsysJobFile, "LineBK001", wdDoc, 0.8)
        wdApp.Selection.GoTo()
        InsertPicBMP("失稳云图2", AnsysJobFile, "LineBK002", wdDoc, 0.8)
        wdApp.Selection.GoTo()
        InsertTextBold("2.结果讨论", wdDoc)
        wdApp.Selection.GoTo()
        InsertTextNotB("    该设备开孔接管结构线性临界失稳外压为：", wdDoc)
        wdApp.Selection.GoTo()
        InsertTextNotB("    Pcr = " & PcrL.ToString("f3") & " MPa", wdDoc)
        wdApp.Selection.GoTo()
        InsertTextNotB("    考虑该设备稳定性安全系数 Nb=" & Nb.ToString() & "，计算得许用外压为：", wdDoc)
        wdApp.Selection.GoTo()
        InsertTextNotB("    [Pcr] = Pcr/Nb = " & PcrAllow.ToString("f3") & " MPa", wdDoc)
        wdApp.Selection.GoTo()
        InsertTextBold("3.评定结论", wdDoc)
        wdApp.Selection.GoTo()
        ' The result passes when Pout is at most PcrAllow, so equality also passes. A failing
        ' result is written in red, followed by RecoverBlack.
        If Pout <= PcrAllow Then
            InsertTextNotB("     Po = " & Pout.ToString() & " MPa < [Pcr] = " & PcrAllow.ToString("f3") & " MPa", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextBold("    该设备线性失稳分析评定结论为合格。", wdDoc)
            wdApp.Selection.GoTo()
        Else
            InsertTextRedB("     Po = " & Pout.ToString() & " MPa > [Pcr] = " & PcrAllow.ToString("f3") & " MPa", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextRedB("    该设备线性失稳分析评定结论为不合格！", wdDoc)
            RecoverBlack(wdDoc)
            wdApp.Selection.GoTo()
        End If
        If File.Exists(AnsysJobFile & "\NonLBK000.bmp") Then
            para = wdDoc.Content.Paragraphs.Add
            para.Range.Text = "四、非线性失稳分析结果"
            para.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
            para.Range.Font.Bold = False
            para.Range.Font.Name = "黑体"
            para.Range.Font.Size = 16
            para.Format.SpaceAfter = 10
            para.Range.InsertParagraphAfter()
            wdApp.Selection.GoTo()
            InsertTextBold("1.非线性失稳分析载荷位移曲线", wdDoc)
            wdApp.Selection.GoTo()
            InsertPicBMP("载荷位移曲线", AnsysJobFile, "NonLBK000", wdDoc, 1)
            wdApp.Selection.GoTo()
            ' The nonlinear values are used directly as pressures, unlike the linear value, which
            ' is scaled by Pout.
            PcrNonL1 = ReadPcr(AnsysJobFile, "NonLrst.ini")
            PcrNonL2 = ReadPcr(AnsysJobFile, "NonLrst2.ini")
            ' A zero second value falls back to the first, and the smaller of the two governs. For
            ' example, 1.8 and 2.1 give 1.8, and with Nb2 = 10 the allowable pressure is 0.18 MPa.
            If PcrNonL2 = 0 Then PcrNonL2 = PcrNonL1
            PcrNonL = Math.Min(PcrNonL1, PcrNonL2)
            PcrAllowNon = PcrNonL / Nb2
            InsertTextBold("2.结果讨论", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextNotB("    该设备开孔接管结构非线性临界失稳外压为：", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextNotB("    Pcr(非线性) = " & PcrNonL.ToString("f3") & " MPa", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextNotB("    考虑该设备稳定性安全系数 Nb=" & Nb2.ToString() & "，计算得许用外压为：", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextNotB("    [Pcr] = Pcr(非线性)/Nb = " & PcrAllowNon.ToString("f3") & " MPa", wdDoc)
            wdApp.Selection.GoTo()
            InsertTextBold("3.评定结论", wdDoc)
            wdApp.Selection.GoTo()
            If Pout <= PcrAllowNon Then
                InsertTextNotB("     Po = " & Pout.ToString() & " MPa < [Pcr] = " & PcrAllowNon.ToString("f3") & " MPa", wdDoc)
                wdApp.Selection.GoTo()
                InsertTextBold("    该设备非线性失稳分析评定结论为合格。", wdDoc)
                wdApp.Selection.GoTo()
            Else
                InsertTextRedB("     Po = " & Pout.ToString() & " MPa > [Pcr] = " & PcrAllowNon.ToString("f3") & " MPa", wdDoc)
                wdApp.Selection.GoTo()
                InsertTextRedB("    该设备非线性失稳分析评定结论为不合格！", wdDoc)
                RecoverBlack(wdDoc)
                wdApp.Selection.GoTo()
            End If
        End If
        'Word 加页脚 
        wdDoc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(1, 1)
        '清理互操作引用
        wdDoc = Nothing
        ' Only the references are dropped. The document is not closed, so Word stays open and
        ' visible with the report.
        wdApp = Nothing
        '清理临时文件
        Dim filelist1() As String, i1 As String
        ' All bitmaps and text files in the job folder are deleted, so this cleanup must stay
        ' after every image insert. A later report from the same folder finds no NonLBK000.bmp and
        ' takes the linear-only layout.
        filelist1 = Directory.GetFiles(AnsysJobFile, "*.bmp")     '清理临时图片文件 
        For Each i1 In filelist1
            File.Delete(i1)
        Next
        Dim filelist4() As String, i4 As String
        filelist4 = Directory.GetFiles(AnsysJobFile, "*.txt")     '清理临时文本文件 
        For Each i4 In filelist4
            File.Delete(i4)
        Next
    End Sub

    Private Sub CobMatShell_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatShell.SelectedIndexChanged
        ' Temperature is read at the moment of selection, so changing TxtTemp afterwards does not
        ' update the modulus until a material is selected again. An empty material clears the box.
        Temp = InputTxt(TxtTemp)
        If CobMatShell.Text = "" Then
            TxtEshell.Text = "" : Exit Sub
        End If
        ' ReadString looks up the steel type of the chosen name in the plate table, and Eread
        ' returns the modulus for that type at Temp.
        Eshell = Eread(Temp, ReadString("钢材种类", "材料名称", CobMatShell.Text, "钢板"))
        TxtEshell.Text = Eshell.ToString()
    End Sub

    Private Sub CobMatTube_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatTube.SelectedIndexChanged
        Temp = InputTxt(TxtTemp)
        If CobMatTube.Text = "" Then
            TxtEtube.Text = "" : Exit Sub
        End If
        ' Same lookup as for the shell, but in the tube table.
        Etube = Eread(Temp, ReadString("钢材种类", "材料名称", CobMatTube.Text, "钢管"))
        TxtEtube.Text = Etube.ToString()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim tmp_h As Double
        dnB = InputTxt(TxtdnB)
        dnS = InputTxt(TxtdnS)
        angcone = InputTxt(TxtAngcone)
        ' This is the cone height used in Button2_Click's check. For example, dnB = 2000 and dnS =
        ' 1000 give 500 / Tan(angcone), shown to one decimal.
        tmp_h = (((dnB - dnS) / 2) / Tan(angcone))
        MsgBox("锥壳高度为：" & tmp_h.ToString("f1"), , "设备大开孔稳定性分析")
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' FrmMain1 is shown before this form closes.
        FrmMain1.Show()
        Me.Close()
    End Sub

    Private Sub BtnSafety_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSafety.Click
        ' The safety-factor form opens without blocking this one.
        Dim fo As New FrmSafety
        fo.Show()
    End Sub

End Class
