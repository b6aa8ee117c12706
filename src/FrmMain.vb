' Main form of the program, which gates access and opens the analysis forms. On load it centres
' itself, checks license.ini against a key built from the disk ID, and enables the analysis
' buttons and pictures only when the stored code matches. It then enforces a 30-day trial window
' counted from the date stored in that file. The three analysis buttons each create a new form and
' hide this one; when Edition is nonzero they first require a dongle read to succeed. Button1
' loads a chosen .wsp project's geometry, load and material values and echoes them into
' RichTextBox1, while closing the form or BtnClose ends the whole process.
Imports WindSeismic.ModuleVariable
Imports WindSeismic.ModuleDog
Imports WindSeismic.ModuleSub
Imports WindSeismic.ModuleRegister
Imports WindSeismic.ModuleReadgeo
Public Class FrmMain

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化
    End Sub

    ''' <summary>
    ''' Load always sets this to 0, which selects the license-file path; any other value would make
    ''' the open buttons require the dongle instead.
    ''' </summary>
    Public Edition As Integer

    Private Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xbound As Rectangle = Screen.PrimaryScreen.WorkingArea   '获得屏体大小
        ' Centres on the working area, for example Right 1920 and Width 800 give Left 560.
        Me.Left = (xbound.Right - Me.Width) / 2
        Me.Top = (xbound.Bottom - Me.Height) / 2
        Me.BtnReg.Visible = False
        Edition = 0
        ' Edition was just set to 0, so this branch always runs on load.
        If Edition = 0 Then ' 硬盘身份测试版
            Me.BtnReg.Visible = True
            Me.BtnUZ.Visible = False
            Me.BtnShell.Visible = False
            Me.BtnHead.Visible = False
            Me.PicZL.Enabled = False
            Me.PicUZ.Enabled = False
            ' Reference date from which the stored license date is counted in days.
            Dim FreeDate01 As Date = CDate("2010-1-1 23:59:55")
            Dim smode As System.IO.StreamReader
            Dim kk, value As Long
            Dim FreeDateStr As String
            Dim ddate As Date
            Dim lddate As Long
            Dim tmpstr As String
            Dim i As Long
            Dim tmp As Long
            Try
                ' If license.ini cannot be opened the handler returns, leaving only the register
                ' button usable.
                smode = System.IO.File.OpenText(Application.StartupPath + "\license.ini")
            Catch ex As Exception
                Exit Sub
            End Try
            ' The first line is decoded by StrPass and parsed as a date; text that CDate cannot
            ' parse throws out of the Load handler.
            FreeDateStr = StrPass(smode.ReadLine())                                      '  分解读取密码文件
            ddate = CDate(FreeDateStr)
            smode.Close()
            lddate = DateDiff("d", FreeDate01, ddate)
            ' The key depends on both the disk ID and the day offset of the stored date, so a
            ' change in either changes the expected code.
            i = CLng(GetHardDiskID() + lddate)
            kk = i
            Try
                ' The file is reopened because the first reader was closed; the first line is
                ' skipped to reach the stored code on the second.
                smode = System.IO.File.OpenText(Application.StartupPath + "\license.ini")
            Catch ex As Exception
                Exit Sub
            End Try
            smode.ReadLine()          '读取第一个字符串 
            tmpstr = Trim(smode.ReadLine())                                 '  读取密码
            smode.Close()
            ' CLng throws on a non-numeric code, and this line sits outside the Try below.
            value = CLng(tmpstr)
            Try
                ' Only an exact match with Password(kk) unlocks the controls; a mismatch relocks
                ' them and returns before the trial check runs.
                If value = Password(kk) Then
                    Me.BtnReg.Visible = False
                    Me.BtnUZ.Visible = True
                    Me.BtnShell.Visible = True
                    Me.BtnHead.Visible = True
                    Me.PicZL.Enabled = True
                    Me.PicUZ.Enabled = True
                Else
                    MsgBox(" 您尚未注册，不能使用。如果您需要使用该软件请联系我们注册！", , "设备大开孔软件")
                    Me.BtnReg.Visible = True
                    Me.BtnUZ.Visible = False
                    Me.BtnShell.Visible = False
                    Me.BtnHead.Visible = False
                    Me.PicZL.Enabled = False
                    Me.PicUZ.Enabled = False

                    Exit Sub
                End If
            Catch ex As Exception
                ' An exception here is reported as code 003, and execution still continues into
                ' the trial-period check.
                MsgBox(ex.Message + "错误编码：003")
            End Try

            ' ─────────────────────────检查是否超过使用期
            Dim tempDate As Date = Now
            ' Days elapsed since the license date: tmp = 10 shows 29-10+1 = 20 days left, and tmp
            ' = 30 shows 0 but still passes. From 31 on, license.ini is deleted and the program
            ' ends, so a new registration is needed.
            tmp = DateDiff("d", ddate, tempDate)
            If tmp <= 30 Then
                MsgBox("本测试版还可用" + (29 - tmp + 1).ToString + "天！", , "设备大开孔软件")
                Me.Activate()
            Else
                MsgBox("本测试版已过期！", , "设备大开孔软件")
                If System.IO.File.Exists(Application.StartupPath + "\license.ini") Then
                    System.IO.File.Delete(Application.StartupPath + "\license.ini")
                End If
                End
            End If

        End If
    End Sub

    ''' <summary>
    ''' Ending here terminates the application even while other forms exist hidden.
    ''' </summary>
    Private Sub FrmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        End
    End Sub

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        End
    End Sub

    Private Sub BtnUZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUZ.Click
        ' A new FrmCone is built on every click, before the edition check.
        Dim FrmCone As New WindSeismic.FrmCone
        If Edition = 0 Then
            FrmCone.Show()
            Me.Hide()
            Exit Sub
        Else
            Dim Pin1 As Integer
            Dim Len As Integer, Pos As Integer
            Len = 10
            Pos = 0
            Dim Str_Read As String
            Str_Read = "0123456789"
            ' Reads 10 characters at offset 0 from the dongle; only a return value of 0 lets the
            ' form open.
            Pin1 = Dog.DogRead_Str(Len, Pos, Str_Read)
            If Pin1 = 0 Then
                FrmCone.Show()
                Me.Hide()
            Else
                MsgBox("请检查是否插入软件狗！", , "设备大开孔分析")
            End If
        End If
    End Sub

    Private Sub BtnReg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReg.Click
        '输入注册密码，确定客户身份
        Me.Hide()
        ' FrmReg1 is used through its default instance, unlike the analysis forms, which are
        ' created with New.
        FrmReg1.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim filename, Dirpassfile, Din, strtmp, strload, strMat As String
        Dim openfile As OpenFileDialog
        Dirpassfile = Application.StartupPath
        Din = "4"
        Try    '查找在Verify中打开的文件的路径
            ' path.ini stores the last project folder; on failure or an empty result the startup
            ' folder is used instead.
            Dirpassfile = ReadStr(Application.StartupPath, "path.ini", 1)
        Catch ex As Exception
            Dirpassfile = ""
        End Try
        If Dirpassfile = "" Then
            Dirpassfile = Application.StartupPath
        End If
        openfile = New OpenFileDialog
        openfile.InitialDirectory = Dirpassfile
        openfile.Filter = "Vas 工程文件 (*.wsp)|*.wsp"
        openfile.FilterIndex = 0
        If openfile.ShowDialog() = DialogResult.Cancel Then Return
        filename = openfile.FileName
        ' Cuts the file name off to leave the folder, for example proj\x.wsp becomes proj, and
        ' saves that folder back to path.ini.
        Dirpassfile = filename.Remove(filename.LastIndexOf("\"), filename.Length - filename.LastIndexOf("\"))
        WriteStr(Application.StartupPath + "\path.ini", Dirpassfile)
        ' Din becomes the base name without its extension, for example x from proj\x.wsp, and
        ' prefixes the _00.mat and _00.y1 names below.
        Din = filename.Substring(filename.LastIndexOf("\") + 1, filename.Length - filename.LastIndexOf("\") - 1)
        Din = Din.Remove(Din.LastIndexOf("."), Din.Length - Din.LastIndexOf("."))
        Dn = ReadPara(Dirpassfile, Din, "geo", 4)       '筒体外径D0
        Htotal = ReadPara(Dirpassfile, Din, "geo", 5)       '筒体高度D0
        Tshell = ReadPara(Dirpassfile, Din, "geo", 6)       '筒体壁厚   
        Nmainarc = ReadPara(Dirpassfile, Din, "geo", 7)
        dti = ReadPara(Dirpassfile, Din, "geo", 14)      '设备接管外径
        Ttube = ReadPara(Dirpassfile, Din, "geo", 15)
        Ltube = ReadPara(Dirpassfile, Din, "geo", 16)
        theta = ReadPara(Dirpassfile, Din, "geo", 24)

        ' Index 0 is a placeholder, so the loop from 1 to 8 pairs each name with its value.
        Dim title1() As String = {"", "Dn", "Htotal", "Tshell", "Nmainarc", "dti", "Ttube", "Ltube", "theta"}
        Dim values() As Double = {0, Dn, Htotal, Tshell, Nmainarc, dti, Ttube, Ltube, theta}
        For i = 1 To 8
            Me.RichTextBox1.AppendText(title1(i) + " = " + values(i).ToString + vbCr)
        Next
        Pout = ReadParaCom(Dirpassfile, "load", 1, 0, 12)                     '读取压力
        strtmp = ReadStr(Dirpassfile, "load", 1)
        Try
            Tdesign = CDbl(strtmp.Remove(0, 12))
        Catch ex As Exception
            Tdesign = 0
        End Try

        Me.RichTextBox1.AppendText("Pout = " + Pout.ToString + vbCr)
        Me.RichTextBox1.AppendText("Tdesign = " + Tdesign.ToString + vbCr)

        strload = ReadStrCom(Dirpassfile, Din + "_00.mat", 1, 0, 1)
        If strload = " " Then    '新有限元程序mat工作单元相连，采用下面的pro文件写法
            Etube = ReadParaCom(Dirpassfile, Din + "_00.mat", 2, 0, 16)    '读取弹模
            Eshell = ReadParaCom(Dirpassfile, Din + "_00.mat", 4, 0, 16)    '读取弹模
        Else                    '旧有限元程序mat工作单元相连，采用下面的geo文件写法
            Etube = ReadPara(Dirpassfile, Din, "mat", 2)
            Eshell = ReadPara(Dirpassfile, Din, "mat", 9)
        End If
        Me.RichTextBox1.AppendText("Etube = " + Etube.ToString + vbCr)
        Me.RichTextBox1.AppendText("Eshell = " + Eshell.ToString + vbCr)

        Try
            strMat = ReadStr(Dirpassfile, Din + "_00.y1", 3)
            MatShell = strMat.Remove(strMat.IndexOf("   "), strMat.Length - strMat.IndexOf("   "))
            strMat = ReadStr(Dirpassfile, Din + "_00.y1", 2)
            MatTube = strMat.Remove(strMat.IndexOf("   "), strMat.Length - strMat.IndexOf("   "))
        Catch ex As Exception
            MatShell = ""
            MatTube = ""
        End Try

        Me.RichTextBox1.AppendText("壳体材料 = " + MatShell + vbCr)
        Me.RichTextBox1.AppendText("接管材料 = " + MatTube + vbCr)

    End Sub

    ''' <summary>
    ''' Same gating as BtnUZ_Click, but it opens a new FrmShell.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShell.Click
        Dim FrmShell As New WindSeismic.FrmShell
        If Edition = 0 Then
            FrmShell.Show()
            Me.Hide()
            Exit Sub
        Else
            Dim Pin1 As Integer
            Dim Len As Integer, Pos As Integer
            Len = 10
            Pos = 0
            Dim Str_Read As String
            Str_Read = "0123456789"
            Pin1 = Dog.DogRead_Str(Len, Pos, Str_Read)
            If Pin1 = 0 Then
                FrmShell.Show()
                Me.Hide()
            Else
                MsgBox("请检查是否插入软件狗！", , "设备大开孔分析")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same gating as BtnUZ_Click, but it opens a new FrmHead.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHead.Click
        Dim FrmHead As New WindSeismic.FrmHead

        If Edition = 0 Then
            FrmHead.Show()
            Me.Hide()
            Exit Sub
        Else
            Dim Pin1 As Integer
            Dim Len As Integer, Pos As Integer
            Len = 10
            Pos = 0
            Dim Str_Read As String
            Str_Read = "0123456789"
            Pin1 = Dog.DogRead_Str(Len, Pos, Str_Read)
            If Pin1 = 0 Then
                FrmHead.Show()
                Me.Hide()
            Else
                MsgBox("请检查是否插入软件狗！", , "设备大开孔分析")
            End If
        End If
    End Sub


End Class
