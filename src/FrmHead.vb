' Collects the geometry, material and load inputs for a head with a nozzle opening, writes them as
' a parameter file and generated macro files into a working folder the user picks, and can start
' the solver there. Button2 fills the shared variables such as Pout, Dn and AnsysJobFile, which
' are not declared in this class, from the text boxes. It then writes the folder's files and
' enables Button5. Button5 checks that Lrst.ini exists, reads the critical-pressure results and
' safety factors, and builds a Word report with tables, images and pass/fail verdicts. Button1 and
' Button3 save and load the form's fields as a .DKH file in one fixed line order. Choosing a
' material in either combo box looks up its elastic modulus at the temperature currently typed in.
Imports System.Windows.Forms.Form
Imports Microsoft.Office.Interop

Public Class FrmHead

    ''' <summary>
    ''' Centers the form in the primary screen's working area, fills both material combo boxes, and
    ''' disables the report button. For example, a 1920x1040 working area and an 800x600 form give
    ''' Left = 560 and Top = 220. MaterialList is shared and overwritten between the two FillCob
    ''' calls, so each combo box gets the list read just before it is filled: plate names for the
    ''' shell and tube names for the nozzle.
    ''' </summary>
    Private Sub FrmHead_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim screenS As Screen
        screenS = Screen.PrimaryScreen
        'Find the center point of the screen 
        Me.Left = (screenS.WorkingArea.Right - Me.Width) / 2
        Me.Top = (screenS.WorkingArea.Bottom - Me.Height) / 2

        '读取材料库钢板材料名称
        MaterialList = ReadMatName("钢板", "材料名称")
        '在下拉列表中填入材料列表
        FillCob(Me.CobMatShell)
        '读取材料库钢管材料名称
        MaterialList = ReadMatName("钢管", "材料名称")
        '在下拉列表中填入材料列表
        FillCob(Me.CobMatTube)

        ' Button5 stays disabled until Button2 has written the job files and the user has agreed
        ' to start the solver.
        Button5.Enabled = False
    End Sub

    ''' <summary>
    ''' Reads all inputs into the shared variables, then asks for a working folder. It copies the
    ''' fixed macros there, clears old results, and writes start100.ans, the four generated .mac
    ''' files and Para.dat. If the user says yes, it starts the solver in that folder and enables
    ''' Button5.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        '显示几何参数
        Pout = InputTxt(TxtPout)
        Dn = InputTxt(Txtdn)
        Tshell = InputTxt(TxtTshell)
        Hsh = InputTxt(TxtHsh)
        Xoff = InputTxt(TxtXoff)
        dto = InputTxt(Txtdto)
        theta = InputTxt(TxtTheta)
        Ltube = InputTxt(TxtLtube)
        Ttube = InputTxt(TxtTtube)

        Eshell = InputTxt(TxtEshell)
        Etube = InputTxt(TxtEtube)
        ' Both densities are fixed at 7850 rather than taken from the form, and both go into
        ' Para.dat.
        roushell = 7.85 * 10 ^ 3
        routube = 7.85 * 10 ^ 3

        ' Fixed value that is passed on only through Para.dat; the form has no field for it.
        Nmainarc = 24   '主节点拉伸段弧线

        '选择及创建ANSYS工作文件夹
        Dim DirList As String
        Dim dlg As New FolderBrowserDialog
        dlg.Description = "选择或创建ANSYS工作目录文件夹" & vbLf & vbCr & "请不要使用中文字符！" '可加上提示内容
        dlg.SelectedPath = Application.StartupPath '指定默认路径

        ' Cancelling stops before any file is touched, but the shared variables already hold the
        ' values read from the text boxes above.
        If dlg.ShowDialog = DialogResult.Cancel Then
            Exit Sub
        Else
            DirList = dlg.SelectedPath
            ' Remembered for Button5, which reads results, finds images and deletes files in this
            ' same folder.
            AnsysJobFile = DirList

            '拷贝
            If System.IO.File.Exists(DirList & "\ctr.mac") = False Then
                ' Copied only when absent, so a copy already in the folder is kept and not
                ' overwritten.
                System.IO.File.Copy(Application.StartupPath & "\trans\ctr.mac", DirList & "\ctr.mac")
            End If

            If System.IO.File.Exists(DirList & "\Bmp.mac") = False Then
                System.IO.File.Copy(Application.StartupPath & "\trans\Bmp.mac", DirList & "\Bmp.mac")
            End If

            '删除其他文件
            DeleExt(AnsysJobFile, "bmp")
            ' File.Delete raises no error when the file does not exist. Removing Lrst.ini here
            ' means Button5 reports the calculation as unfinished until a new solve writes it
            ' again.
            System.IO.File.Delete(AnsysJobFile & "\Lrst.ini")
            System.IO.File.Delete(AnsysJobFile & "\NonLrst.ini")
            System.IO.File.Delete(AnsysJobFile & "\NonLrst2.ini")
            DeleExt(AnsysJobFile, "txt")
            DeleExt(AnsysJobFile, "BCS")
            DeleExt(AnsysJobFile, "esav")
            DeleExt(AnsysJobFile, "full")
            DeleExt(AnsysJobFile, "mntr")
            DeleExt(AnsysJobFile, "PVTS")
            DeleExt(AnsysJobFile, "rst")
            DeleExt(AnsysJobFile, "stat")

            Dim fileexit As String
            Dim objReader As System.IO.StreamWriter
            Dim resp As Integer

            '生成start100.ans文件
            fileexit = DirList & "\start100.ans"
            ' Each line maps a short command name to an /input of one of the macro files written
            ' below. The file names Linear.mac, Non_Linear.mac and Non_Post.mac must stay in step
            ' with the Writemac paths.
            objReader = System.IO.File.CreateText(fileexit)
            Try
                objReader.WriteLine("*ABBR,Linear,/input,Linear,mac")
                objReader.WriteLine("*ABBR,non_linear,/input,Non_Linear,mac")
                objReader.WriteLine("*ABBR,non_post,/input,Non_Post,mac")
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            '结束
            Console.WriteLine("The end of the stream has been reached.")
            ' Close sits after the Try, so the writer is closed even when one of the WriteLine
            ' calls failed and the error was shown.
            objReader.Close()

            '生成计算模块
            fileexit = DirList & "\Model.mac"
            ' Each Writemac call pairs a target path with the text returned by a builder function.
            ' The builders run after the shared variables above were set, so they see this click's
            ' inputs.
            Writemac(fileexit, Headmac())
            fileexit = DirList & "\Linear.mac"
            Writemac(fileexit, Linearmac())
            fileexit = DirList & "\Non_Linear.mac"
            Writemac(fileexit, Non_Linearmac())
            fileexit = DirList & "\Non_Post.mac"
            Writemac(fileexit, Non_Postmac())

            '生成数据文件
            Dim fileexitdata As String
            fileexitdata = DirList & "\Para.dat"
            Dim objWriter As System.IO.StreamWriter
            ' One line per parameter, built by StrOutPut from a name and its value; KSHten is
            ' always written as 0.
            objWriter = System.IO.File.CreateText(fileexitdata)
            Try
                objWriter.WriteLine(StrOutPut("Pout", Pout.ToString))
                objWriter.WriteLine(StrOutPut("dn", Dn.ToString))
                objWriter.WriteLine(StrOutPut("Tshell", Tshell.ToString))
                objWriter.WriteLine(StrOutPut("Hsh", Hsh.ToString))
                objWriter.WriteLine(StrOutPut("Xoff", Xoff.ToString))
                objWriter.WriteLine(StrOutPut("dto", dto.ToString))
                objWriter.WriteLine(StrOutPut("theta", theta.ToString))
                objWriter.WriteLine(StrOutPut("Ltube", Ltube.ToString))
                objWriter.WriteLine(StrOutPut("Ttube", Ttube.ToString))
                objWriter.WriteLine(StrOutPut("Eshell", Eshell.ToString))
                objWriter.WriteLine(StrOutPut("roushell", roushell.ToString))
                objWriter.WriteLine(StrOutPut("Etube", Etube.ToString))
                objWriter.WriteLine(StrOutPut("routube", routube.ToString))
                objWriter.WriteLine(StrOutPut("Nmainarc", Nmainarc.ToString))
                objWriter.WriteLine(StrOutPut("KSHten", (0).ToString))

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            '结束
            Console.WriteLine("The end of the stream has been reached.")
            objWriter.Close()

            ' Answering No leaves all files in place but keeps Button5 disabled.
            resp = MsgBox("ANSYS命令文件保存于文件夹<" & DirList & ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
            If resp <> vbYes Then
                Exit Sub
            End If

            '更改目录
            Environment.CurrentDirectory = DirList
            '启动ANSYS
            Dim ProcName As String
            ' The working directory was switched to the job folder just before, so the process
            ' started without arguments begins there. The C: path is tried first, then D:. If
            ' neither file exists, nothing starts, no message appears, and Button5 is still
            ' enabled below; the Catch only covers a failed start.
            Try
                If System.IO.File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    ProcName = "C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe"
                    System.Diagnostics.Process.Start(ProcName)
                ElseIf System.IO.File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    ProcName = "D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe"
                    System.Diagnostics.Process.Start(ProcName)
                End If
            Catch ex As Exception
                MsgBox("请检查是否安装ANSYS10.0软件")
            End Try
            Button5.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads a .DKH file into the form: fourteen lines in exactly the order Button1 writes them,
    ''' each passed through StrPass. Any change to the field order must be made in both handlers.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        '开始读取文件！
        '对话框相信用户响应所采取的动作
        Dim FilesOpenDialog As New OpenFileDialog
        Dim ret As Integer
        Dim InPutDingkouFile As String

        '设置默认目录
        FilesOpenDialog.InitialDirectory = Application.StartupPath
        '设置文件类型
        FilesOpenDialog.Filter = "椭圆封头开孔接管数据 文件 (*.DKH)|*.DKH"
        '设置默认文件类型显示顺序
        FilesOpenDialog.FilterIndex = 0

        Dim StrResult As DialogResult
        '按照对话框返回值执行不同动作
        StrResult = FilesOpenDialog.ShowDialog()
        If StrResult = DialogResult.Cancel Then
            Exit Sub
        Else
            InPutDingkouFile = FilesOpenDialog.FileName
            Dim objReader As System.IO.StreamReader

            '读取文件中的数据
            objReader = System.IO.File.OpenText(InPutDingkouFile)
            Try
                ' The temperature is stored on the second line even though it does not go into
                ' Para.dat; it is used for the modulus lookups and the report.
                TxtPout.Text = StrPass(objReader.ReadLine)
                TxtTemp.Text = StrPass(objReader.ReadLine)
                Txtdn.Text = StrPass(objReader.ReadLine)
                TxtTshell.Text = StrPass(objReader.ReadLine)
                TxtHsh.Text = StrPass(objReader.ReadLine)
                TxtXoff.Text = StrPass(objReader.ReadLine)
                Txtdto.Text = StrPass(objReader.ReadLine)
                TxtTheta.Text = StrPass(objReader.ReadLine)
                TxtLtube.Text = StrPass(objReader.ReadLine)
                TxtTtube.Text = StrPass(objReader.ReadLine)

                CobMatShell.Text = StrPass(objReader.ReadLine)
                ' Each modulus line is read after its material name, so the value from the file is
                ' what remains in the box even if setting the combo text changes the selection.
                TxtEshell.Text = StrPass(objReader.ReadLine)
                CobMatTube.Text = StrPass(objReader.ReadLine)
                TxtEtube.Text = StrPass(objReader.ReadLine)


            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            '结束
            Console.WriteLine("The end of the stream has been reached.")
            objReader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Saves the form's fourteen fields to a .DKH file, each line passed through StrLock, in the
    ''' order Button3 reads them back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '开始输入文件！
        '对话框相信用户响应所采取的动作
        Dim FilesSaveDialog As New SaveFileDialog
        Dim OutPutDingkouFile As String
        Dim StrResult As DialogResult
        Dim ret As Integer

        '设置默认目录
        FilesSaveDialog.InitialDirectory = Application.StartupPath
        '设置默认文件名
        FilesSaveDialog.FileName = "椭圆封头开孔接管"
        '设置文件类型
        FilesSaveDialog.Filter = "椭圆封头开孔接管数据 文件 (*.DKH)|*.DKH"
        '设置默认文件类型显示顺序
        FilesSaveDialog.FilterIndex = 0

        '按照对话框返回值执行不同动作
        StrResult = FilesSaveDialog.ShowDialog()
        If StrResult = DialogResult.Cancel Then
            Exit Sub
        Else
            OutPutDingkouFile = FilesSaveDialog.FileName
            Dim objWriter As System.IO.StreamWriter
            ' CreateText replaces any existing file of that name, and the dialog's own overwrite
            ' prompt is the only guard.
            objWriter = System.IO.File.CreateText(OutPutDingkouFile)
            Try
                objWriter.WriteLine(StrLock(TxtPout.Text))
                objWriter.WriteLine(StrLock(TxtTemp.Text))
                objWriter.WriteLine(StrLock(Txtdn.Text))
                objWriter.WriteLine(StrLock(TxtTshell.Text))
                objWriter.WriteLine(StrLock(TxtHsh.Text))
                objWriter.WriteLine(StrLock(TxtXoff.Text))
                objWriter.WriteLine(StrLock(Txtdto.Text))
                objWriter.WriteLine(StrLock(TxtTheta.Text))
                objWriter.WriteLine(StrLock(TxtLtube.Text))
                objWriter.WriteLine(StrLock(TxtTtube.Text))

                objWriter.WriteLine(StrLock(CobMatShell.Text))
                objWriter.WriteLine(StrLock(TxtEshell.Text))
                objWriter.WriteLine(StrLock(CobMatTube.Text))
                objWriter.WriteLine(StrLock(TxtEtube.Text))

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

            '结束
            Console.WriteLine("The end of the stream has been reached.")
            objWriter.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens a new, modeless settings window on every click; nothing from it is read back here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim FrmSetNonlinear1 As New FrmSetNonlinear
        FrmSetNonlinear1.Show()
    End Sub

    ''' <summary>
    ''' Builds the Word report from the latest solve in AnsysJobFile. It refuses to run until
    ''' Lrst.ini exists there, then re-reads the text boxes so the report shows what is currently on
    ''' the form, not what was sent to the solver.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If Not System.IO.File.Exists(AnsysJobFile & "\Lrst.ini") Then
            MsgBox("计算未完成！请进入ANSYS完成计算后重试", , "设备大开孔稳定性分析系统")
            Exit Sub
        End If

        Pout = InputTxt(TxtPout)
        Dn = InputTxt(Txtdn)
        Tshell = InputTxt(TxtTshell)
        Hsh = InputTxt(TxtHsh)
        Xoff = InputTxt(TxtXoff)
        dto = InputTxt(Txtdto)
        theta = InputTxt(TxtTheta)
        Ltube = InputTxt(TxtLtube)
        Ttube = InputTxt(TxtTtube)

        Eshell = InputTxt(TxtEshell)
        Etube = InputTxt(TxtEtube)
        ' Temp is read only here and in the combo handlers, not in Button2, because it is used for
        ' the modulus lookup and the report table.
        Temp = InputTxt(TxtTemp)
        '获取计算书所需结果
        '读取稳定性安全系数
        Dim objReader As System.IO.StreamReader = Nothing

        '读取文件中的数据
        ' safety.dat holds the linear factor on its first line and the nonlinear factor on its
        ' second. Any open, read or conversion failure sets both to 10.
        Try
            ' Read from the program's trans folder, not from the job folder, so the factors are
            ' shared by every job. objReader starts as Nothing so the Close below is skipped when
            ' opening failed.
            objReader = System.IO.File.OpenText(Application.StartupPath & "\trans\safety.dat")
            Nb = CDbl(StrPass(objReader.ReadLine))
            Nb2 = CDbl(StrPass(objReader.ReadLine))
        Catch ex As Exception
            Nb = 10.0
            Nb2 = 10.0
        End Try
        '结束
        Console.WriteLine("The end of the stream has been reached.")
        If objReader IsNot Nothing Then objReader.Close()


        '得到线性临界失稳外压
        KPcr = ReadPcr(AnsysJobFile, "Lrst.ini")
        ' The linear result is a factor on the design pressure, not a pressure. For example, Pout
        ' = 0.5 and KPcr = 4.2 give PcrL = 2.1; with Nb = 3, PcrAllow = 0.7, and since 0.5 <= 0.7
        ' the linear check passes.
        PcrL = Pout * KPcr
        PcrAllow = PcrL / Nb

        ' GetObject attaches to a running Word instance and raises when there is none; the Catch
        ' then starts a new one with CreateObject.
        Dim oWord As Word.Application
        Try
            '   Word already open.
            oWord = GetObject(, "Word.Application")

        Catch
            '   Word not open, so open it.
            oWord = CreateObject("Word.application")

        End Try
        Dim docMain As Word.Document   '定义Word文档
        Dim oParas As Word.Paragraphs
        Dim oPara1 As Word.Paragraph

        With oWord.Documents
            ' A new blank document is added and Word is made visible and brought forward, so the
            ' report is built where the user can see it.
            docMain = .Add
        End With
        oWord.Visible = True
        oWord.Activate()

        oParas = docMain.Content.Paragraphs
        ' Every heading block follows the same pattern: append a paragraph, set its text,
        ' alignment (1 centred, 0 left), font and spacing after, then add a paragraph mark so the
        ' next block starts on a new line.
        oPara1 = oParas.Add    '增加段落
        ' An empty 54-point paragraph with space after acts as a vertical spacer at the top of the
        ' cover page.
        oPara1.Range.Text = ""
        oPara1.Alignment = 1
        oPara1.Range.Font.Bold = True
        oPara1.Range.Font.Name = "楷体_GB2312"
        oPara1.Range.Font.Size = 54
        oPara1.Format.SpaceAfter = 24 '24磅的段后间距
        oPara1.Range.InsertParagraphAfter()

        oWord.Selection.GoTo()


        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "设备大开孔"
        oPara1.Alignment = 1
        oPara1.Range.Font.Bold = True
        oPara1.Range.Font.Name = "楷体_GB2312"
        oPara1.Range.Font.Size = 30
        oPara1.Format.SpaceAfter = 6
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()


        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "稳定性分析报告"
        oPara1.Alignment = 1
        oPara1.Range.Font.Bold = True
        oPara1.Range.Font.Name = "楷体_GB2312"
        oPara1.Range.Font.Size = 30
        oPara1.Format.SpaceAfter = 72
        oPara1.Range.InsertParagraphAfter()
        ' The extra paragraph mark leaves a blank line between the title and the sign-off lines;
        ' the same is done below the last sign-off line.
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()


        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "                编制："
        oPara1.Alignment = 0
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "宋体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 10
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "                校核："
        oPara1.Alignment = 0
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "宋体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 10
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "                审核："
        oPara1.Alignment = 0
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "宋体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 10
        oPara1.Range.InsertParagraphAfter()
        oPara1.Range.InsertParagraphAfter()
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        ' ToLongDateString follows the current culture, so the date format depends on the
        ' machine's regional settings.
        oPara1.Range.Text = Today.ToLongDateString
        oPara1.Alignment = 1
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "宋体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 50
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        '一、设计参数
        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "一、设计参数"
        oPara1.Alignment = 0
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "黑体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 10
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        Dim Dir As String
        Dim la() As String
        ' Index 0 is left as an empty label, and rows 1 to 8 hold the labels, which is why
        ' ParaTable is given a count of 8. labelmat is sized larger and reused for the second
        ' table, where only indexes 1 to 7 or 1 to 8 are filled.
        ReDim la(8)
        '插入图片！
        Dir = Application.StartupPath & "\Pic"
        la(0) = ""
        la(1) = "封头直径 DN"
        la(2) = "封头厚度 Ts"
        la(3) = "直段筒体高度 Hs"
        la(4) = "接管定位距离 Lx"
        la(5) = "接管外径 dt"
        la(6) = "接管壁厚 Tt"
        la(7) = "接管伸出高度 Lt"
        la(8) = "接管夹角 α"

        Dim labelmat() As String
        ReDim labelmat(18)
        '增加单位
        For i = 1 To 7
            la(i) = la(i) & "(mm)"
        Next i
        la(8) = la(8) & "(°)"

        '插入段落文字
        InsertTextBold("1.几何参数", docMain)
        '插入图片
        InsertPicBMP("椭圆封头开孔接管示意图", Dir, "HeadTube", docMain, 0.85)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        '设定表格中数值
        labelmat(1) = Dn.ToString
        labelmat(2) = Tshell.ToString
        labelmat(3) = Hsh.ToString
        labelmat(4) = Xoff.ToString
        labelmat(5) = dto.ToString
        labelmat(6) = Ttube.ToString
        labelmat(7) = Ltube.ToString
        labelmat(8) = theta.ToString

        ParaTable("椭圆封头开孔接管数据表", la, labelmat, 8, docMain, oWord)

        '换行
        InsertEnter(docMain)
        oWord.Selection.GoTo()

        '2.材料及载荷数据
        If System.IO.File.Exists(AnsysJobFile & "\NonLBK000.bmp") = True Then

            ' The nonlinear load-displacement image marks that a nonlinear run produced output.
            ' Then the table has 8 rows, including the nonlinear safety factor; the same file
            ' check later decides whether section four is written at all.
            ReDim la(8)
            '插入材料数据表
            la(0) = ""
            la(1) = "壳体材料"
            la(2) = "壳体弹性模量(MPa)"
            la(3) = "接管材料"
            la(4) = "接管材料弹性模量(MPa)"
            la(5) = "设计外压(MPa)"
            la(6) = "设计温度(℃)"
            la(7) = "线性失稳安全系数"
            la(8) = "非线性失稳安全系数"

            '设定表格中数值
            labelmat(1) = CobMatShell.Text
            labelmat(2) = Eshell.ToString
            labelmat(3) = CobMatTube.Text
            labelmat(4) = Etube.ToString
            labelmat(5) = Pout.ToString
            labelmat(6) = Temp.ToString
            labelmat(7) = Nb.ToString
            labelmat(8) = Nb2.ToString

            '插入段落文字
            InsertTextBold("2.材料及载荷数据", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            ParaTable("材料载荷数据表", la, labelmat, 8, docMain, oWord)
            '换行
            InsertEnter(docMain)
            oWord.Selection.GoTo()
        Else
            ' With no nonlinear output, the table stops at the linear safety factor, and ParaTable
            ' gets a row count of 7 to match.
            ReDim la(7)
            '插入材料数据表
            la(0) = ""
            la(1) = "壳体材料"
            la(2) = "壳体弹性模量(MPa)"
            la(3) = "接管材料"
            la(4) = "接管材料弹性模量(MPa)"
            la(5) = "设计外压(MPa)"
            la(6) = "设计温度(℃)"
            la(7) = "线性失稳安全系数"

            '设定表格中数值
            labelmat(1) = CobMatShell.Text
            labelmat(2) = Eshell.ToString
            labelmat(3) = CobMatTube.Text
            labelmat(4) = Etube.ToString
            labelmat(5) = Pout.ToString
            labelmat(6) = Temp.ToString
            labelmat(7) = Nb.ToString

            '插入段落文字
            InsertTextBold("2.材料及载荷数据", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            ParaTable("材料载荷数据表", la, labelmat, 7, docMain, oWord)
            '换行
            InsertEnter(docMain)
            oWord.Selection.GoTo()

        End If
        '二、有限元模型
        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "二、有限元模型"
        oPara1.Alignment = 0
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "黑体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 10
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        ' The SHELL181 description and the boundary-condition paragraphs are fixed text. They are
        ' written the same way whatever the inputs were.
        InsertTextBold("1.模型", docMain)
        InsertTextNotB("    设备大开孔接管结构分为接管和壳体两部分，均采用SHELL181三维壳单元建立模型。" & _
                       "三维壳单元有很好的收敛特性，有塑性、大变形和大应变的功能，节点规模适中，且能在保证计算精度的同时提高分析效率。", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        InsertTextNotB("    考虑到设备稳定性分析，需要建立设备结构的整个模型。如下图所示：", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        '插入图片
        InsertPicBMP("椭圆封头开孔接管网格模型", AnsysJobFile, "Head000", docMain, 0.8)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        '插入段落文字
        InsertTextBold("2.位移边界条件", docMain)
        InsertTextNotB("    筒体底端所有节点约束轴向位移，筒体底端、筒体顶端以及接管端部所有节点约束切向位移，如下图所示：", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        '插入图片
        InsertPicBMP("椭圆封头开孔接管位移边界条件", AnsysJobFile, "Head001", docMain, 0.8)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        '插入段落文字
        InsertTextBold("3.载荷边界条件", docMain)
        InsertTextNotB("    壳体以及接管外表面施加设计外压；筒体顶端以及接管端部施加由于外压造成的等效拉力。", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        '插入图片
        InsertPicBMP("椭圆封头开孔接管载荷条件", AnsysJobFile, "LineBK000", docMain, 0.8)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        '三、线性分析结果
        oParas = docMain.Content.Paragraphs
        oPara1 = oParas.Add    '增加段落
        oPara1.Range.Text = "三、线性失稳分析结果"
        oPara1.Alignment = 0
        oPara1.Range.Font.Bold = 0
        oPara1.Range.Font.Name = "黑体"
        oPara1.Range.Font.Size = 16
        oPara1.Format.SpaceAfter = 10
        oPara1.Range.InsertParagraphAfter()
        oWord.Selection.GoTo()

        '插入段落文字
        InsertTextBold("1.设备开孔接管失稳模态云图", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        '插入图片
        InsertPicBMP("失稳云图1", AnsysJobFile, "LineBK001", docMain, 0.8)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        '插入图片
        InsertPicBMP("失稳云图2", AnsysJobFile, "LineBK002", docMain, 0.8)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        '插入段落文字
        InsertTextBold("2.结果讨论", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        '插入普通段落文字
        InsertTextNotB("    该设备开孔接管结构线性临界失稳外压为：", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        InsertTextNotB("    Pcr = " & PcrL.ToString("f3") & " MPa", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        InsertTextNotB("    考虑该设备稳定性安全系数 Nb=" & Nb.ToString & "，计算得许用外压为：", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        InsertTextNotB("    [Pcr] = Pcr/Nb = " & PcrAllow.ToString("f3") & " MPa", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()

        '插入段落文字
        InsertTextBold("3.评定结论", docMain)
        '跳转到文件结尾
        oWord.Selection.GoTo()
        ' Pass means Pout is at most the allowable pressure. A failing result is written in red
        ' bold, and RecoverBlack resets the colour so later text is not red.
        If Pout <= PcrAllow Then
            InsertTextNotB("     Po = " & Pout.ToString & " MPa < [Pcr] = " & PcrAllow.ToString("f3") & " MPa", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            InsertTextBold("    该设备线性失稳分析评定结论为合格。", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()

        Else
            InsertTextRedB("     Po = " & Pout.ToString & " MPa > [Pcr] = " & PcrAllow.ToString("f3") & " MPa", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            InsertTextRedB("    该设备线性失稳分析评定结论为不合格！", docMain)
            RecoverBlack(docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
        End If


        '四、非线性分析结果
        If System.IO.File.Exists(AnsysJobFile & "\NonLBK000.bmp") = True Then
            oParas = docMain.Content.Paragraphs
            oPara1 = oParas.Add    '增加段落
            oPara1.Range.Text = "四、非线性失稳分析结果"
            oPara1.Alignment = 0
            oPara1.Range.Font.Bold = 0
            oPara1.Range.Font.Name = "黑体"
            oPara1.Range.Font.Size = 16
            oPara1.Format.SpaceAfter = 10
            oPara1.Range.InsertParagraphAfter()
            oWord.Selection.GoTo()

            '插入段落文字
            InsertTextBold("1.非线性失稳分析载荷位移曲线", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            '插入图片
            InsertPicBMP("载荷位移曲线", AnsysJobFile, "NonLBK000", docMain, 1)
            '跳转到文件结尾
            oWord.Selection.GoTo()

            ' Unlike the linear result, these values are used directly as pressures. A second
            ' result of 0 is treated as missing and replaced by the first, so Min cannot pick 0.
            ' For example, 1.8 and 0 give 1.8, while 1.8 and 1.5 give 1.5, which is then divided
            ' by Nb2.
            PcrNonL1 = ReadPcr(AnsysJobFile, "NonLrst.ini")
            PcrNonL2 = ReadPcr(AnsysJobFile, "NonLrst2.ini")
            If PcrNonL2 = 0 Then PcrNonL2 = PcrNonL1
            PcrNonL = Math.Min(PcrNonL1, PcrNonL2)
            PcrAllowNon = PcrNonL / Nb2

            '插入段落文字
            InsertTextBold("2.结果讨论", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            '插入普通段落文字
            InsertTextNotB("    该设备开孔接管结构非线性临界失稳外压为：", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            InsertTextNotB("    Pcr(非线性) = " & PcrNonL.ToString("f3") & " MPa", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            InsertTextNotB("    考虑该设备稳定性安全系数 Nb=" & Nb2.ToString & "，计算得许用外压为：", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            InsertTextNotB("    [Pcr] = Pcr(非线性)/Nb = " & PcrAllowNon.ToString("f3") & " MPa", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()

            '插入段落文字
            InsertTextBold("3.评定结论", docMain)
            '跳转到文件结尾
            oWord.Selection.GoTo()
            If Pout <= PcrAllowNon Then
                InsertTextNotB("     Po = " & Pout.ToString & " MPa < [Pcr] = " & PcrAllowNon.ToString("f3") & " MPa", docMain)
                '跳转到文件结尾
                oWord.Selection.GoTo()
                InsertTextBold("    该设备非线性失稳分析评定结论为合格。", docMain)
                '跳转到文件结尾
                oWord.Selection.GoTo()

            Else
                InsertTextRedB("     Po = " & Pout.ToString & " MPa > [Pcr] = " & PcrAllowNon.ToString("f3") & " MPa", docMain)
                '跳转到文件结尾
                oWord.Selection.GoTo()
                InsertTextRedB("    该设备非线性失稳分析评定结论为不合格！", docMain)
                RecoverBlack(docMain)
                '跳转到文件结尾
                oWord.Selection.GoTo()
            End If
        End If
        '页尾加入页码 
        docMain.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(1, 1)

        ' The document is not saved here; it stays open in the visible Word window for the user.
        docMain = Nothing
        oWord = Nothing

        '删除图片
        Dim JobDir() As String
        Dim JobFile As String
        ' After the report, every .bmp and .txt file in the job folder is deleted, while Lrst.ini
        ' is kept. A second click would pass the Lrst.ini check but find no images, and it would
        ' take the 7-row branch because NonLBK000.bmp is gone.
        JobDir = System.IO.Directory.GetFiles(AnsysJobFile, "*.bmp")
        For Each JobFile In JobDir
            System.IO.File.Delete(JobFile)
        Next

        '删除列表文件
        JobDir = System.IO.Directory.GetFiles(AnsysJobFile, "*.txt")
        For Each JobFile In JobDir
            System.IO.File.Delete(JobFile)
        Next

    End Sub


    ''' <summary>
    ''' Temperature is read from the form first, so it must be entered before a material is chosen
    ''' to get the right modulus. ReadString finds the material's steel type in the plate table, and
    ''' Eread gives the modulus at that temperature. An empty selection clears only the text box and
    ''' leaves Eshell as it was.
    ''' </summary>
    Private Sub CobMatShell_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatShell.SelectedIndexChanged
        Temp = InputTxt(TxtTemp)

        If CobMatShell.Text = "" Then
            TxtEshell.Text = ""
        Else
            Eshell = Eread(Temp, ReadString("钢材种类", "材料名称", CobMatShell.Text, "钢板"))
            TxtEshell.Text = Eshell.ToString
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for the shell, but against the tube table, filling Etube and its text box.
    ''' </summary>
    Private Sub CobMatTube_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CobMatTube.SelectedIndexChanged
        Temp = InputTxt(TxtTemp)
        If CobMatTube.Text = "" Then
            TxtEtube.Text = ""
        Else
            Etube = Eread(Temp, ReadString("钢材种类", "材料名称", CobMatTube.Text, "钢管"))
            TxtEtube.Text = Etube.ToString
        End If
    End Sub

    ''' <summary>
    ''' Shows the main form first, then closes this one, so the application keeps a visible window.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        FrmMain1.Show()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens a new, modeless safety-factor window on every click.
    ''' </summary>
    Private Sub BtnSafety_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSafety.Click
        Dim frmSaftyF As New FrmSafety
        frmSaftyF.Show()
    End Sub
End Class
