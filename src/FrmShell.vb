' Collects the geometry, material and load data for a cylindrical shell with a nozzle under
' external pressure, then prepares and reports a buckling check. The calculate button validates
' the inputs and picks a working folder, which it records in AnsysJobFile. It clears old results
' there, writes the command macros and a Para.dat parameter file, and can launch the solver. The
' report button needs that folder and the solver's Lrst.ini result. It reads safety factors and
' result files, builds a Word report, and compares the design pressure with the linear and, when
' present, nonlinear allowable pressures. Input sets are saved to and loaded from .DKS text files
' in one fixed field order.
Imports System.IO
Imports System.Math
Imports Microsoft.Office.Interop

Public Class FrmShell

    ''' <summary>
    ''' MaterialList is reloaded before each FillCob call, so keep every ReadMatName call paired
    ''' with the combo box filled right after it.
    ''' </summary>
    Private Sub FrmShell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '窗体显示在屏幕中央
        Dim objrect As Screen = Screen.PrimaryScreen
        ' The division gives a Double that is rounded into the Integer position. For example, a
        ' working area 1920 wide and a form 800 wide gives Left = 560.
        Me.Left = (objrect.WorkingArea.Right - Me.Width) / 2
        Me.Top = (objrect.WorkingArea.Bottom - Me.Height) / 2

        MaterialList = ReadMatName("钢板", "材料名称")
        FillCob(CobMatShell)

        MaterialList = ReadMatName("钢管", "材料名称")
        FillCob(CobMatTube)
        ' The report button stays disabled until the calculate button has chosen a job folder and
        ' reached its end.
        Button5.Enabled = False

    End Sub
    '确定按钮――计算
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The inputs are stored in variables declared outside this class. The report button reads
        ' them again from the text boxes, so later edits are picked up there.
        Pout = InputTxt(TxtPout)
        Dn = InputTxt(Txtdn)
        Tshell = InputTxt(TxtTshell)
        Htotal = InputTxt(TxtHtotal)
        hztube = InputTxt(TxtHztube)
        dto = InputTxt(Txtdto)
        theta = InputTxt(TxtTheta)
        Ltube = InputTxt(TxtLtube)
        Ttube = InputTxt(TxtTtube)
        Eshell = InputTxt(TxtEshell)
        Etube = InputTxt(TxtEtube)

        ' Both parts always get the same fixed density, which goes into Para.dat.
        roushell = 7850
        routube = 7850

        Nmainarc = 8   '圆筒网格设置的周向节点数(默认8个)

        Dim hzup, hzdown As Double
        Dim DeltaH As Double

        ' DeltaH is the axial length the nozzle cuts into the shell, and hzdown and hzup are the
        ' shell lengths left below and above it. For example, dto 200 with Sin(theta) = 1 gives
        ' DeltaH 200. With hztube 500 that makes hzdown 400, and with Htotal 1500 it makes hzup
        ' 800.
        DeltaH = dto / Sin(theta)
        hzdown = hztube - DeltaH / 2
        hzup = Htotal - (hztube + DeltaH / 2)
        ' A nozzle as wide as the shell passes this check and is handled by its own model macro
        ' below. Each side of the opening must keep at least 1 unit of shell length.
        If Dn - dto < 0 Then
            MsgBox("接管直径尺寸过大，请重新输入数据！", , "设备大开孔稳定性分析")
            Exit Sub
        ElseIf hzdown < 1 Or hzup < 1 Then
            MsgBox("开孔过大或位置超限，超过了筒体长度，请重新输入数据！", , "设备大开孔稳定性分析")
            Exit Sub
        End If

        ' Cancelling here leaves the folder untouched, because nothing is copied, deleted or
        ' written before this point.
        Dim FBD As New System.Windows.Forms.FolderBrowserDialog
        FBD.Description = "选择或创建ANSYS工作目录文件夹" & vbLf & vbCr & "请不要使用中文字符！"
        FBD.SelectedPath = Application.StartupPath
        If FBD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim JobFilNam As String = FBD.SelectedPath

        ' Button5 later reads its result files and bitmaps from this remembered folder.
        AnsysJobFile = JobFilNam

        ' The copy is done only when the file is missing. File.Copy without overwrite would throw
        ' on an existing file, and copies already edited in the folder are kept.
        If Not File.Exists(JobFilNam & "\ctr.mac") Then
            File.Copy(Application.StartupPath + "\trans\ctr.mac", JobFilNam + "\ctr.mac")
        End If
        If Not File.Exists(JobFilNam & "\Bmp.mac") Then
            File.Copy(Application.StartupPath + "\trans\Bmp.mac", JobFilNam + "\Bmp.mac")
        End If

        ' Old outputs are removed so that stale results cannot pass the report's checks, which
        ' test for Lrst.ini and for NonLBK000.bmp. File.Delete does not throw when the file is
        ' absent.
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

        Dim snWr As String
        Dim objwri As StreamWriter

        ' The start file defines the abbreviations Linear, non_linear and non_post, so each one
        ' runs the matching macro written below with /input.
        snWr = JobFilNam + "\start100.ans"
        objwri = File.CreateText(snWr)
        Try
            objwri.WriteLine("*ABBR,Linear,/input,Linear,mac")
            objwri.WriteLine("*ABBR,non_linear,/input,Non_Linear,mac")
            objwri.WriteLine("*ABBR,non_post,/input,Non_Post,mac")
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        objwri.Close()

        ' After the earlier diameter check only these two cases remain, so exactly one of the two
        ' shell models is written as Model.mac.
        snWr = JobFilNam + "\Model.mac"
        If Dn - dto > 0 Then
            Writemac(snWr, Shell08mac())
        ElseIf Dn - dto = 0 Then
            Writemac(snWr, Shell10mac())
        End If


        ' The three analysis macros are rewritten on every run, whichever model variant was
        ' chosen.
        snWr = JobFilNam + "\Linear.mac"
        Writemac(snWr, Linearmac())
        snWr = JobFilNam + "\Non_Linear.mac"
        Writemac(snWr, Non_Linearmac())
        snWr = JobFilNam + "\Non_Post.mac"
        Writemac(snWr, Non_Postmac())

        Dim objWParaWri As StreamWriter
        ' Each StrOutPut call writes one named parameter line. Htotal is written under the name h
        ' and hztube under hx, and KSHten is always 1. CDbl(x.ToString) passes each value through
        ' text before writing it.
        snWr = JobFilNam + "\Para.dat"
        objWParaWri = File.CreateText(snWr)
        Try
            objWParaWri.WriteLine(StrOutPut("Pout", CDbl(Pout.ToString)))
            objWParaWri.WriteLine(StrOutPut("dn", CDbl(Dn.ToString)))
            objWParaWri.WriteLine(StrOutPut("Tshell", CDbl(Tshell.ToString)))
            objWParaWri.WriteLine(StrOutPut("h", CDbl(Htotal.ToString)))
            objWParaWri.WriteLine(StrOutPut("hx", CDbl(hztube.ToString)))
            objWParaWri.WriteLine(StrOutPut("dto", CDbl(dto.ToString)))
            objWParaWri.WriteLine(StrOutPut("theta", CDbl(theta.ToString)))
            objWParaWri.WriteLine(StrOutPut("Ltube", CDbl(Ltube.ToString)))
            objWParaWri.WriteLine(StrOutPut("Ttube", CDbl(Ttube.ToString)))
            objWParaWri.WriteLine(StrOutPut("Eshell", CDbl(Eshell.ToString)))
            objWParaWri.WriteLine(StrOutPut("roushell", CDbl(roushell.ToString)))
            objWParaWri.WriteLine(StrOutPut("Etube", CDbl(Etube.ToString)))
            objWParaWri.WriteLine(StrOutPut("routube", CDbl(routube.ToString)))
            objWParaWri.WriteLine(StrOutPut("Nmainarc", CDbl(Nmainarc.ToString)))
            objWParaWri.WriteLine(StrOutPut("KSHten", CDbl(1.ToString)))

        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        objWParaWri.Close()

        Dim iResp As Integer
        ' Answering No leaves the macros for a manual run. It also exits before the report button
        ' is enabled.
        iResp = MsgBox("ANSYS命令文件保存于文件夹<" & JobFilNam & ">中！继续运行ANSYS吗？", MsgBoxStyle.YesNo, "命令完成")
        If iResp <> MsgBoxResult.Yes Then Exit Sub

        ' The launched process starts in the job folder because it inherits this current
        ' directory.
        Environment.CurrentDirectory = JobFilNam

        '启动运行ANSYS
        Try
            ' Only these two fixed install paths are tried. If neither exists, nothing starts and
            ' no message is shown, because the Catch only covers a failed start.
            If File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                System.Diagnostics.Process.Start( _
                    "C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            ElseIf File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                System.Diagnostics.Process.Start( _
                    "D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
            End If
        Catch ex As Exception
            MsgBox("请检查是否安装ANSYS10.0软件")
        End Try

        ' This runs whether or not a solver was actually found, once the user has chosen to
        ' continue.
        Button5.Enabled = True

    End Sub

    ''' <summary>
    ''' Reads the fourteen lines of a .DKS file in the order Button1 writes them, passing each
    ''' through StrPass. Setting a combo box's text may select an item and run its change handler,
    ''' which recomputes the modulus. The stored modulus on the following line then overwrites that
    ''' recomputed value.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim FileNam As String
        Dim OFD As New OpenFileDialog()
        OFD.InitialDirectory = Application.StartupPath
        OFD.Filter = "柱壳开孔接管数据 文件 (*.DKS)|*.DKS"
        OFD.FilterIndex = 0
        If OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub

        FileNam = OFD.FileName
        Dim objStream As StreamReader
        objStream = File.OpenText(FileNam)
        Try
            TxtPout.Text = StrPass(objStream.ReadLine)
            TxtTemp.Text = StrPass(objStream.ReadLine)

            Txtdn.Text = StrPass(objStream.ReadLine)
            TxtTshell.Text = StrPass(objStream.ReadLine)
            TxtHtotal.Text = StrPass(objStream.ReadLine)
            TxtHztube.Text = StrPass(objStream.ReadLine)
            Txtdto.Text = StrPass(objStream.ReadLine)
            TxtTheta.Text = StrPass(objStream.ReadLine)
            TxtLtube.Text = StrPass(objStream.ReadLine)
            TxtTtube.Text = StrPass(objStream.ReadLine)

            CobMatShell.Text = StrPass(objStream.ReadLine)
            TxtEshell.Text = StrPass(objStream.ReadLine)

            CobMatTube.Text = StrPass(objStream.ReadLine)
            TxtEtube.Text = StrPass(objStream.ReadLine)


        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        objStream.Close()

    End Sub

    ''' <summary>
    ''' Writes the same fourteen fields, each passed through StrLock, in the exact order Button3
    ''' reads them back. The temperature is stored as the second line even though the calculate step
    ''' does not use it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim FileNam As String
        Dim SFD As New SaveFileDialog()
        SFD.InitialDirectory = Application.StartupPath
        SFD.FileName = "柱壳开孔接管"
        SFD.Filter = "柱壳开孔接管数据 文件 (*.DKS)|*.DKS"
        SFD.FilterIndex = 0
        If SFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        FileNam = SFD.FileName
        Dim objwrite As StreamWriter
        objwrite = File.CreateText(FileNam)

        Try
            objwrite.WriteLine(StrLock(TxtPout.Text))
            objwrite.WriteLine(StrLock(TxtTemp.Text))

            objwrite.WriteLine(StrLock(Txtdn.Text))
            objwrite.WriteLine(StrLock(TxtTshell.Text))
            objwrite.WriteLine(StrLock(TxtHtotal.Text))
            objwrite.WriteLine(StrLock(TxtHztube.Text))
            objwrite.WriteLine(StrLock(Txtdto.Text))
            objwrite.WriteLine(StrLock(TxtTheta.Text))
            objwrite.WriteLine(StrLock(TxtLtube.Text))
            objwrite.WriteLine(StrLock(TxtTtube.Text))

            objwrite.WriteLine(StrLock(CobMatShell.Text))
            objwrite.WriteLine(StrLock(TxtEshell.Text))

            objwrite.WriteLine(StrLock(CobMatTube.Text))
            objwrite.WriteLine(StrLock(TxtEtube.Text))


        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        objwrite.Close()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The settings form opens without blocking this one.
        Dim FrmNL As New FrmSetNonlinear
        FrmNL.Show()
    End Sub


    ''' <summary>
    ''' Builds the report from the folder chosen in Button2. Linear critical pressure PcrL is Pout
    ''' times the factor read from Lrst.ini, and the allowable pressure is PcrL / Nb. For example,
    ''' Pout 0.5 with a factor of 6 gives PcrL 3.0, and Nb 3 gives PcrAllow 1.0, which passes.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        '先判断文件是否存在！
        If Not File.Exists(AnsysJobFile + "\Lrst.ini") Then
            MsgBox("计算未完成！请进入ANSYS完成计算后重试", , "设备大开孔稳定性分析系统")
            Exit Sub
        End If


        Pout = InputTxt(TxtPout)
        Dn = InputTxt(Txtdn)
        Tshell = InputTxt(TxtTshell)
        Htotal = InputTxt(TxtHtotal)
        hztube = InputTxt(TxtHztube)
        dto = InputTxt(Txtdto)
        theta = InputTxt(TxtTheta)
        Ltube = InputTxt(TxtLtube)
        Ttube = InputTxt(TxtTtube)
        Eshell = InputTxt(TxtEshell)
        Etube = InputTxt(TxtEtube)
        ' Temperature is read only here and in the material handlers; it appears in the report
        ' table.
        Temp = InputTxt(TxtTemp)

        Dim Objx As Word.Application
        Dim MyDoc As Word.Document
        Dim MyPara As Word.Paragraph
        Dim GetBMP As Word.InlineShape
        Dim MyRange As Word.Range
        Dim objTable As Word.Table

        '先读取safety文件
        Dim objstream As StreamReader = Nothing
        Try
            objstream = File.OpenText(Application.StartupPath + "\trans\safety.dat")
            ' When the file cannot be opened or a line cannot be read or converted, both safety factors
            ' fall back to 10.
            Nb = CDbl(StrPass(objstream.ReadLine))
            Nb2 = CDbl(StrPass(objstream.ReadLine))
        Catch ex As Exception
            Nb = 10
            Nb2 = 10
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        If objstream IsNot Nothing Then objstream.Close()
        ' The test compares the shell length with the critical length 1.1·Dn·√(Dn/Tshell) to
        ' choose the long or short cylinder formula. For example, Dn 1000 and Tshell 10 give
        ' 11000. With Htotal 3000 the shell is short, and Eshell 200000 gives Pcr2 = 520000 /
        ' (100000 × 2.955) ≈ 1.760.
        If 1.1 * Dn * (Dn / Tshell) ^ 0.5 <= Htotal Then
            Pcr1 = 2.19 * Eshell * (Tshell / Dn) ^ 3
        Else
            Pcr2 = 2.6 * Eshell / ((Dn / Tshell) ^ 2.5 * (Htotal / Dn - 0.45 * (Tshell / Dn) ^ 0.5))
        End If

        ' ReadPcr reads the linear load factor from the job folder. It multiplies Pout because the
        ' model is loaded with the design pressure.
        KPcr = ReadPcr(AnsysJobFile, "Lrst.ini")
        PcrL = Pout * KPcr
        PcrAllow = PcrL / Nb


        ' A running Word instance is reused if GetObject finds one. Otherwise CreateObject starts
        ' a new one.
        Try
            '创建新文档如果word在运行则直接可用不新建word
            Objx = GetObject(, "Word.Application") '绑定当前活动文档
        Catch
            Objx = CreateObject("Word.application") '创建新文档
        End Try

        '文档监视
        Dim tempdoc As Word.Documents
        tempdoc = Objx.Documents

        '新建空白文档
        MyDoc = tempdoc.Add()
        ' Word is shown and activated so the report can be watched as it is built and saved
        ' afterwards.
        Objx.Visible = True
        Objx.Activate()

        '文档排版
        '建立封面
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = ""
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        MyPara.Range.Font.Bold = True
        MyPara.Range.Font.Name = "楷体_GB2312"
        MyPara.Range.Font.Size = 54
        MyPara.Format.SpaceAfter = 24    '24 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "设备大开孔"
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        MyPara.Range.Font.Bold = True
        MyPara.Range.Font.Name = "楷体_GB2312"
        MyPara.Range.Font.Size = 30
        MyPara.Format.SpaceAfter = 6    '6 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "稳定性分析报告"
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        MyPara.Range.Font.Bold = True
        MyPara.Range.Font.Name = "楷体_GB2312"
        MyPara.Range.Font.Size = 30
        MyPara.Format.SpaceAfter = 72    '72 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "                编制："
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "宋体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "                校核："
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "宋体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "                审核："
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "宋体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()
        MyPara.Range.InsertParagraphAfter()
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        ' The date uses the long date format of the current culture.
        MyPara.Range.Text = Date.Today.ToLongDateString
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphCenter
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "宋体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 50    '50 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '第一部分：设计参数
        '新段落
        Objx.Selection.GoTo()
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "一、设计参数"
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "黑体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        Dim PicPath As String = Application.StartupPath + "\Pic"

        ' Index 0 of each array is left empty. ParaTable is given the count 8 to match the entries
        ' filled from 1 to 8.
        Dim strXLS0(8), strXLS1(18) As String


        Objx.Selection.GoTo()

        strXLS0(0) = ""
        strXLS0(1) = "筒体直径 DN"
        strXLS0(2) = "筒体厚度 Ts"
        strXLS0(3) = "筒体长度 H"
        strXLS0(4) = "接管定位高度 Ht"
        strXLS0(5) = "接管外径 dt"
        strXLS0(6) = "接管壁厚 Tt"
        strXLS0(7) = "接管伸出高度 Lt"
        strXLS0(8) = "接管夹角 α"

        ' Entries 1 to 7 are lengths and get millimetres; entry 8 is the nozzle angle and gets
        ' degrees.
        For i = 1 To 7
            strXLS0(i) = strXLS0(i) & "(mm)"
        Next
        strXLS0(8) = strXLS0(8) & "(°)"


        '几何参数
        InsertTextBold("1.几何参数", MyDoc)

        InsertPicBMP("柱壳开孔接管示意图", PicPath, "ShellTube", MyDoc, 0.85)

        '新段落
        Objx.Selection.GoTo()

        ' The same value array is later overwritten with material data, after this table has
        ' already been inserted.
        strXLS1(1) = Dn.ToString()
        strXLS1(2) = Tshell.ToString()
        strXLS1(3) = Htotal.ToString()
        strXLS1(4) = hztube.ToString()
        strXLS1(5) = dto.ToString()
        strXLS1(6) = Ttube.ToString()
        strXLS1(7) = Ltube.ToString()
        strXLS1(8) = theta.ToString()

        ParaTable("柱壳开孔接管数据表", strXLS0, strXLS1, 8, MyDoc, Objx)

        InsertEnter(MyDoc)

        '新段落
        Objx.Selection.GoTo()
        '材料
        If File.Exists(AnsysJobFile & "\NonLBK000.bmp") Then
            ' The presence of the nonlinear load–displacement bitmap decides whether the table
            ' gets an eighth row for the nonlinear safety factor. The same test later adds section
            ' five, and Button2's cleanup makes sure a plot from an earlier run cannot trigger it.
            Dim strXLS20(8) As String

            strXLS20(0) = ""
            strXLS20(1) = "壳体材料"
            strXLS20(2) = "壳体弹性模量(MPa)"
            strXLS20(3) = "接管材料"
            strXLS20(4) = "接管材料弹性模量(MPa)"
            strXLS20(5) = "设计外压(MPa)"
            strXLS20(6) = "设计温度(℃)"
            strXLS20(7) = "线性失稳安全系数"
            strXLS20(8) = "非线性失稳安全系数"

            strXLS1(1) = CobMatShell.Text()
            strXLS1(2) = Eshell.ToString()
            strXLS1(3) = CobMatTube.Text()
            strXLS1(4) = Etube.ToString()
            strXLS1(5) = Pout.ToString()
            strXLS1(6) = Temp.ToString()
            strXLS1(7) = Nb.ToString()
            strXLS1(8) = Nb2.ToString()

            InsertTextBold("2.材料及载荷数据", MyDoc)
            '新段落
            Objx.Selection.GoTo()

            ParaTable("材料载荷数据表", strXLS20, strXLS1, 8, MyDoc, Objx)

            InsertEnter(MyDoc)

            '新段落
            Objx.Selection.GoTo()

        Else
            ' Without nonlinear results the table stops at seven rows and leaves out the nonlinear
            ' safety factor.
            Dim strXLS10(7) As String

            strXLS10(0) = ""
            strXLS10(1) = "壳体材料"
            strXLS10(2) = "壳体弹性模量(MPa)"
            strXLS10(3) = "接管材料"
            strXLS10(4) = "接管材料弹性模量(MPa)"
            strXLS10(5) = "设计外压(MPa)"
            strXLS10(6) = "设计温度(℃)"
            strXLS10(7) = "线性失稳安全系数"

            strXLS1(1) = CobMatShell.Text()
            strXLS1(2) = Eshell.ToString()
            strXLS1(3) = CobMatTube.Text()
            strXLS1(4) = Etube.ToString()
            strXLS1(5) = Pout.ToString()
            strXLS1(6) = Temp.ToString()
            strXLS1(7) = Nb.ToString()

            InsertTextBold("2.材料及载荷数据", MyDoc)
            '新段落
            Objx.Selection.GoTo()

            ParaTable("材料载荷数据表", strXLS10, strXLS1, 7, MyDoc, Objx)

            InsertEnter(MyDoc)

            Objx.Selection.GoTo()
        End If

        '第二部分：圆柱壳稳定性的理论依据
        '新段落
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "二、外压圆筒稳定性计算的理论依据"
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "黑体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("1.理论公式", MyDoc)

        ' This section is fixed explanatory text and formula images taken from the application's
        ' Pic folder; none of it depends on the inputs.
        InsertTextNotB("    GB150《钢制压力容器》标准中受外压圆筒的稳定许用值是采用临界压力除以稳定安全系数来表达的，即：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("", PicPath, "[p]", MyDoc, 1.0)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    式中：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    [p]为许用外压，Pcr为临界外压，Nb为稳定安全系数，标准中对于圆筒 Nb=3.0。", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    确定临界压力的具体计算方法如下：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    首先计算区分长短圆筒的临界长度，计算式为：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("", PicPath, "Lcr", MyDoc, 1.0)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    当外压圆筒计算长度 L 满足 L≥Lcr 时，用布雷斯-布赖恩(Bresse-Bryan)公式：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("", PicPath, "Pcr1", MyDoc, 1.0)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    当外压圆筒计算长度 L 满足 L<Lcr 时，用美国海军水槽试验公式：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("", PicPath, "Pcr2", MyDoc, 1.0)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    GB150《钢制压力容器》标准中外压圆筒的设计是以布雷斯-布赖恩(Bresse-Bryan)公式和美国海军水槽试验公式为基础，配以材料的拉伸应力-应变曲线制成算图进行计算的。", MyDoc)
        InsertTextBold("2.参考理论计算", MyDoc)

        ' The long or short cylinder formula is evaluated again here so the report states the
        ' no-nozzle value, formatted to three decimals.
        If 1.1 * Dn * (Dn / Tshell) ^ 0.5 <= Htotal Then
            Pcr1 = 2.19 * Eshell * (Tshell / Dn) ^ 3
            InsertTextNotB("    通过计算圆筒临界长度，在无接管情况下，该圆筒为长圆筒，临界外压计算得 Pcr = " & Pcr1.ToString("f3") & " MPa", MyDoc)
        Else
            Pcr2 = 2.6 * Eshell / ((Dn / Tshell) ^ 2.5 * (Htotal / Dn - 0.45 * (Tshell / Dn) ^ 0.5))
            InsertTextNotB("    通过计算圆筒临界长度，在无接管情况下，该圆筒为短圆筒，临界外压计算得 Pcr = " & Pcr2.ToString("f3") & " MPa", MyDoc)
        End If

        '第三部分：有限元模型
        '新段落
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "三、有限元模型"
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "黑体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("1.模型", MyDoc)
        InsertTextNotB("    设备大开孔接管结构分为接管和壳体两部分，均采用SHELL181三维壳单元建立模型。三维壳单元有很好的收敛特性，有塑性、大变形和大应变的功能，节点规模适中，且能在保证计算精度的同时提高分析效率。", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    考虑到设备稳定性分析，需要建立设备结构的整个模型。如下图所示：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        ' These images are taken from the job folder by name, so they must be there when the
        ' report is built.
        InsertPicBMP("柱壳开孔接管网格模型", AnsysJobFile, "Shell000", MyDoc, 0.8)
        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("2.位移边界条件", MyDoc)
        InsertTextNotB("    筒体底端所有节点约束轴向位移，筒体底端、筒体顶端以及接管端部所有节点约束切向位移，如下图所示：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("柱壳开孔接管位移边界条件", AnsysJobFile, "Shell001", MyDoc, 0.8)
        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("3.载荷边界条件", MyDoc)
        InsertTextNotB("    壳体以及接管外表面施加设计外压；筒体顶端以及接管端部施加由于外压造成的等效拉力。", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("柱壳开孔接管载荷条件", AnsysJobFile, "LineBK000", MyDoc, 0.8)
        '新段落
        Objx.Selection.GoTo()
        '第四部分：稳定性分析结果
        '新段落
        MyPara = MyDoc.Content.Paragraphs.Add()
        MyPara.Range.Text = "四、线性失稳分析结果"
        MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
        MyPara.Range.Font.Bold = 0
        MyPara.Range.Font.Name = "黑体"
        MyPara.Range.Font.Size = 16
        MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
        MyPara.Range.InsertParagraphAfter()

        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("1.设备开孔接管失稳模态云图", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("失稳云图1", AnsysJobFile, "LineBK001", MyDoc, 0.8)
        '新段落
        Objx.Selection.GoTo()
        InsertPicBMP("失稳云图2", AnsysJobFile, "LineBK002", MyDoc, 0.8)

        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("2.结果讨论", MyDoc)

        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    该设备开孔接管结构线性临界失稳外压为：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    Pcr = " & PcrL.ToString("f3") & " MPa", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    考虑该设备稳定性安全系数 Nb=" & Nb.ToString & "，计算得许用外压为：", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextNotB("    [Pcr] = Pcr/Nb = " & PcrAllow.ToString("f3") & " MPa", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        InsertTextBold("3.评定结论", MyDoc)
        '新段落
        Objx.Selection.GoTo()
        ' A design pressure exactly equal to the allowable value passes, even though the printed
        ' line uses "<".
        If Pout <= PcrAllow Then
            InsertTextNotB("     Po = " & Pout.ToString & " MPa < [Pcr] = " & PcrAllow.ToString("f3") & " MPa", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertTextBold("    该设备线性失稳分析评定结论为合格。", MyDoc)
            '新段落
            Objx.Selection.GoTo()
        Else
            ' A failing result is written in red. RecoverBlack restores the colour so the text
            ' that follows is not red.
            InsertTextRedB("     Po = " & Pout.ToString & " MPa > [Pcr] = " & PcrAllow.ToString("f3") & " MPa", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertTextRedB("    该设备线性失稳分析评定结论为不合格！", MyDoc)
            RecoverBlack(MyDoc)
            '新段落
            Objx.Selection.GoTo()
        End If

        If File.Exists(AnsysJobFile & "\NonLBK000.bmp") Then
            '第五部分：非线性计算结果
            '新段落
            MyPara = MyDoc.Content.Paragraphs.Add()
            MyPara.Range.Text = "五、非线性失稳分析结果"
            MyPara.Alignment = Word.WdParagraphAlignment.wdAlignParagraphLeft
            MyPara.Range.Font.Bold = 0
            MyPara.Range.Font.Name = "黑体"
            MyPara.Range.Font.Size = 16
            MyPara.Format.SpaceAfter = 10    '10 pt spacing after paragraph.
            MyPara.Range.InsertParagraphAfter()

            '新段落
            Objx.Selection.GoTo()
            InsertTextBold("1.非线性失稳分析载荷位移曲线", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertPicBMP("载荷位移曲线", AnsysJobFile, "NonLBK000", MyDoc, 1)
            '新段落
            Objx.Selection.GoTo()

            ' A zero second result is replaced by the first, and the smaller of the two then
            ' governs. For example, 2.4 and 0 give 2.4, while 2.4 and 2.1 give 2.1. With Nb2 = 2,
            ' the allowable pressure is then 1.05.
            PcrNonL1 = ReadPcr(AnsysJobFile, "NonLrst.ini")
            PcrNonL2 = ReadPcr(AnsysJobFile, "NonLrst2.ini")
            If PcrNonL2 = 0 Then
                PcrNonL2 = PcrNonL1
            End If
            PcrNonL = Min(PcrNonL1, PcrNonL2)
            PcrAllowNon = PcrNonL / Nb2

            InsertTextBold("2.结果讨论", MyDoc)

            '新段落
            Objx.Selection.GoTo()
            InsertTextNotB("    该设备开孔接管结构非线性临界失稳外压为：", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertTextNotB("    Pcr(非线性) = " & PcrNonL.ToString("f3") & " MPa", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertTextNotB("    考虑该设备稳定性安全系数 Nb=" & Nb2.ToString & "，计算得许用外压为：", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertTextNotB("    [Pcr] = Pcr(非线性)/Nb = " & PcrAllowNon.ToString("f3") & " MPa", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            InsertTextBold("3.评定结论", MyDoc)
            '新段落
            Objx.Selection.GoTo()
            If Pout <= PcrAllowNon Then
                InsertTextNotB("     Po = " & Pout.ToString & " MPa < [Pcr] = " & PcrAllowNon.ToString("f3") & " MPa", MyDoc)
                '新段落
                Objx.Selection.GoTo()
                InsertTextBold("    该设备非线性失稳分析评定结论为合格。", MyDoc)
                '新段落
                Objx.Selection.GoTo()
            Else
                InsertTextRedB("     Po = " & Pout.ToString & " MPa > [Pcr] = " & PcrAllowNon.ToString("f3") & " MPa", MyDoc)
                '新段落
                Objx.Selection.GoTo()
                InsertTextRedB("    该设备非线性失稳分析评定结论为不合格！", MyDoc)
                RecoverBlack(MyDoc)
                '新段落
                Objx.Selection.GoTo()
            End If
        End If

        ' Page numbers are added to the primary footer of the first section before the document is
        ' released.
        MyDoc.Sections(1).Footers(Word.WdHeaderFooterIndex.wdHeaderFooterPrimary).PageNumbers.Add(1, 1)
        ' Only the references are cleared. Word and the new document stay open for the user to
        ' save.
        MyDoc = Nothing
        Objx = Nothing

        Dim dirs, Pfileinf As String
        Dim Files() As String
        dirs = AnsysJobFile
        ' All bitmaps and text files in the job folder are deleted after the report. A second
        ' report from the same folder still passes the Lrst.ini check but finds none of those
        ' images, so the analysis must be run again first.
        Files = Directory.GetFiles(dirs, "*.bmp")
        For Each Pfileinf In Files
            File.Delete(Pfileinf)
        Next
        Files = Directory.GetFiles(dirs, "*.txt")
        For Each Pfileinf In Files
            File.Delete(Pfileinf)
        Next
    End Sub

    ''' <summary>
    ''' Changing the shell material looks up the modulus for the entered temperature in the plate
    ''' table. An empty selection clears the field instead.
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
    ''' This is the same lookup as for the shell, but it uses the pipe table for the nozzle
    ''' material.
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
    '返回按钮
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' 1、显示主窗体
        FrmMain1.Show()
        ' 2、关闭当前窗体
        Me.Close()
    End Sub

    ''' <summary>
    ''' The safety form opens non-modally. The report reads trans\safety.dat again each time it is
    ''' built.
    ''' </summary>
    Private Sub BtnSafety_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSafety.Click
        Dim FrmSF As New FrmSafety
        FrmSF.Show()
    End Sub
End Class
