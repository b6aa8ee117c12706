''' <summary>
''' Collects flange dimensions from text boxes, saves and reloads them as a .TUY file, and exports
''' ANSYS input files into a chosen folder. The values are kept in variables outside this class
''' (QG_SR, Dt, H3 and others), which Button2 fills and Button4 later writes out. Export is disabled
''' when the form loads and enabled only after Button2 has run, so Button4 never sees unset
''' variables. Saving and loading both use one fixed order of fourteen fields, passing each through
''' StrLock on write and StrPass on read. Leaving the form by any route shows FrmMain1 again.
''' </summary>
Public Class FrmTUY
    Inherits System.Windows.Forms.Form


#Region " Windows 窗体设计器生成的代码 "

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

#End Region
    '在窗体刚加载时
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '在窗体load 的时候,取得主屏幕的大小
        Dim primaryScreen As Screen = Screen.PrimaryScreen


        '用左侧的数值减去窗体的宽度的一半，可以使窗体水平方向居中；
        'primaryScreen.WorkingArea.Right - Me.Width 则是设置窗体在主屏幕的水平位置，
        'primaryScreen.WorkingArea.Right 为主屏的工作面部分的大小
        Me.Left = (primaryScreen.WorkingArea.Right - Me.Width) / 2
        '上方的数值为，用主屏幕的高度减去窗体高度，可以使窗体垂直方向居中显示，
        'primaryScreen.WorkingArea.Bottom- Me.Height则是设置窗体在主屏幕的垂直位置，
        'primaryScreen.WorkingArea.Bottom为主屏的工作面部分的大小
        Me.Top = (primaryScreen.WorkingArea.Bottom - Me.Height) / 2

        '禁用导ANSYS功能
        Button4.Enabled = False
    End Sub

    '确定按纽
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Only QG_SR, QG_T and QG_P go through InputTxt; the other fields are assigned straight
        ' from their Text property, so any conversion is the implicit one that assignment
        ' performs.
        QG_SR = InputTxt(TxtQG_SR)
        QG_T = InputTxt(TxtQG_T)
        Dt = TxtDt.Text
        delt = Txtdelt.Text
        alf = Txtalf.Text
        R10 = TxtR10.Text
        R20 = TxtR20.Text
        D1 = TxtD1.Text
        D2 = TxtD2.Text
        D3 = TxtD3.Text
        H1 = TxtH1.Text
        H2 = TxtH2.Text
        H3 = TxtH3.Text
        QG_P = InputTxt(TxtQG_P)
        ' Sphere volume 4/3·π·r³, with QG_SR divided by 1000 before cubing.
        Volu_QG = Pi * 4 / 3 * (QG_SR / 1000) ^ 3
        ' Rounds to the nearest hundred; Math.Round rounds exact halves to even. Example: QG_SR =
        ' 13400 gives 13.4³ ≈ 2406.1, times 4.18879 ≈ 10078.9, /100 ≈ 100.79, rounded to 101, so
        ' 10100.
        Volu_QG = System.Math.Round(Volu_QG / 100, 0) * 100
        ' Both bounds are strict, so after rounding only 10000 through 10800 fall here; the 10100
        ' from the example above becomes 10000, while 9900 and 10900 stay as they are.
        If Volu_QG > 9900 And Volu_QG < 10900 Then
            Volu_QG = 10000
        End If

        '允许导ANSYS功能
        Button4.Enabled = True

        ' Shown after Button4 is enabled; the export now uses the values captured here, so later
        ' edits to the boxes are not exported until this button is pressed again.
        MsgBox("数据处理完成！", 0, "凸缘计算")
    End Sub

    '数据保存
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim savefile As New SaveFileDialog()
        savefile.InitialDirectory = Application.StartupPath '设置默认文件路径

        savefile.FileName = "凸缘"  '设置默认文件名
        savefile.Filter = "凸缘 文件 (*.TUY)|*.TUY" '设置文件类型
        savefile.FilterIndex = 0 '设置默认格式（可以不设）
        If savefile.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            '假设用户按取消了按纽
            '无动作
            Exit Sub
        End If

        '将内容写入文件
        '假设用户输入了一个文件名,通过文件名来创建文件.
        Dim filename As String = savefile.FileName
        Dim inFile As System.IO.StreamWriter

        ' CreateText replaces any existing file of that name. It sits outside the Try, so a
        ' failure to create the file is not caught by the handler below.
        inFile = System.IO.File.CreateText(filename)
        Dim ua As Integer

        '可以循环内容写入数据文件
        '读取时,同样顺序读出
        Try

            ' The line order here must match the ReadLine order in Button3_Click exactly, or
            ' fields load into the wrong boxes.
            inFile.WriteLine(StrLock(TxtQG_SR.Text))
            inFile.WriteLine(StrLock(TxtQG_T.Text))
            inFile.WriteLine(StrLock(TxtDt.Text))
            inFile.WriteLine(StrLock(Txtdelt.Text))
            inFile.WriteLine(StrLock(Txtalf.Text))
            inFile.WriteLine(StrLock(TxtR10.Text))
            inFile.WriteLine(StrLock(TxtR20.Text))
            inFile.WriteLine(StrLock(TxtD1.Text))
            inFile.WriteLine(StrLock(TxtD2.Text))
            inFile.WriteLine(StrLock(TxtD3.Text))
            inFile.WriteLine(StrLock(TxtH1.Text))
            inFile.WriteLine(StrLock(TxtH2.Text))
            inFile.WriteLine(StrLock(TxtH3.Text))
            inFile.WriteLine(StrLock(TxtQG_P.Text))

        Catch ex As Exception
            ' After an error is shown, execution falls through to Close, so a partly written file
            ' can remain.
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        ' Close flushes the buffered lines to disk; without it the file may stay empty.
        inFile.Close()

    End Sub

    '数据读取
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim openfile As New OpenFileDialog()
        '假设已经有默认目录和默认文件
        openfile.InitialDirectory = Application.StartupPath
        openfile.Filter = "凸缘 文件 (*.TUY)|*.TUY"
        openfile.FilterIndex = 0

        If openfile.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            '假设用户按取消了按纽
            '无动作
            Exit Sub
        End If

        '将内容读出并显示到各个控件上
        Dim fileName As String = openfile.FileName
        Dim ua As Integer
        Dim outFile As System.IO.StreamReader
        ' Opened outside the Try, so an open failure is not caught by the handler below.
        outFile = System.IO.File.OpenText(fileName)
        '通过outFile.ReadLine()  顺序读取内容
        Try

            ' Loading only fills the text boxes; the shared variables and the Button4 state change
            ' only when Button2 is pressed. If the file has fewer than fourteen lines, ReadLine
            ' returns Nothing for the missing ones.
            TxtQG_SR.Text = StrPass(outFile.ReadLine())
            TxtQG_T.Text = StrPass(outFile.ReadLine())
            TxtDt.Text = StrPass(outFile.ReadLine())
            Txtdelt.Text = StrPass(outFile.ReadLine())
            Txtalf.Text = StrPass(outFile.ReadLine())
            TxtR10.Text = StrPass(outFile.ReadLine())
            TxtR20.Text = StrPass(outFile.ReadLine())
            TxtD1.Text = StrPass(outFile.ReadLine())
            TxtD2.Text = StrPass(outFile.ReadLine())
            TxtD3.Text = StrPass(outFile.ReadLine())
            TxtH1.Text = StrPass(outFile.ReadLine())
            TxtH2.Text = StrPass(outFile.ReadLine())
            TxtH3.Text = StrPass(outFile.ReadLine())
            TxtQG_P.Text = StrPass(outFile.ReadLine())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        outFile.Close()
    End Sub

    '导出ANSYS文件
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        Dim ANSYSPath As String
        Dim folderBD As New FolderBrowserDialog()
        folderBD.Description = "选择或创建ANSYS工作目录文件夹" & vbLf & vbCr & "请不要使用中文字符！"
        folderBD.SelectedPath = Application.StartupPath '设置默认目录

        If folderBD.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
            '假设用户按取消了按纽
            '无动作
            Exit Sub
        End If
        '写入文件
        ANSYSPath = folderBD.SelectedPath
        Dim filePath As String
        Dim ANSYSFile As System.IO.StreamWriter

        ' Writes five files into the folder: start100.ans, whose abbreviations dm_run, D_path and
        ' plot_path each /input one of the three macro files written next, then TUY.mac,
        ' define_path.mac, plot_path.mac and Para.dat.
        filePath = ANSYSPath & "\start100.ans"
        ANSYSFile = System.IO.File.CreateText(filePath)

        Try
            ANSYSFile.WriteLine("*ABBR,dm_run,/input,TUY,mac")
            ANSYSFile.WriteLine("*ABBR,D_path,/input,define_path,mac")
            ANSYSFile.WriteLine("*ABBR,plot_path,/input,plot_path,mac")
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ANSYSFile.Close()

        ' ANSYSFile is reused for each file; every writer is closed before the variable is
        ' reassigned, so no file stays open.
        filePath = ANSYSPath & "\TUY.mac"
        ANSYSFile = System.IO.File.CreateText(filePath)

        Try
            ANSYSFile.WriteLine(TUYmac())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ANSYSFile.Close()

        filePath = ANSYSPath & "\define_path.mac"
        ANSYSFile = System.IO.File.CreateText(filePath)

        Try
            ANSYSFile.WriteLine(TUYpathmac())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ANSYSFile.Close()

        filePath = ANSYSPath & "\plot_path.mac"
        ANSYSFile = System.IO.File.CreateText(filePath)

        Try
            ANSYSFile.WriteLine(plotpathmac())
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ANSYSFile.Close()
        Dim ans As Integer

        '写物性参数到文件中

        Dim filePath2 As String
        Dim ANSYSFile2 As System.IO.StreamWriter

        filePath2 = ANSYSPath & "\Para.dat"

        ANSYSFile2 = System.IO.File.CreateText(filePath2)

        Try
            ' Each variable is turned into a string and back with CDbl so that StrOutPut always
            ' receives a Double; CDbl parses by the current culture, and text that is not a number
            ' raises an error caught below.
            ANSYSFile2.WriteLine(StrOutPut("QG_SR", CDbl(QG_SR.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("QG_T", CDbl(QG_T.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("Dt", CDbl(Dt.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("delt", CDbl(delt.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("alf", CDbl(alf.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("R10", CDbl(R10.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("R20", CDbl(R20.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("D1", CDbl(D1.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("D2", CDbl(D2.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("D3", CDbl(D3.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("H1", CDbl(H1.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("H2", CDbl(H2.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("H3", CDbl(H3.ToString)))
            ANSYSFile2.WriteLine(StrOutPut("QG_P", CDbl(QG_P.ToString)))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ANSYSFile2.Close()

        ' Style 4 shows Yes and No buttons; MsgBox returns vbYes when Yes is pressed.
        ans = MsgBox("ANSYS命令文件保存于文件夹<" & ANSYSPath & ">中！继续运行ANSYS吗？", 4, "命令完成")
        If ans = vbYes Then
            '具体要在客户机中设定的工作方向
            System.Environment.CurrentDirectory = ANSYSPath '设定本程序运行的当前工作目录。
            ' The current directory is set to the export folder before launch, so the relative
            ' file names in the generated files resolve there only if ANSYS starts in that
            ' directory.
            Try
                ' The C: path is tried first, then D:. If neither file exists, nothing is launched
                ' and no message appears; the Catch runs only when Process.Start itself throws.
                If System.IO.File.Exists("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    Process.Start("C:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
                ElseIf System.IO.File.Exists("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe") Then
                    Process.Start("D:\Program Files\Ansys Inc\v100\ANSYS\bin\intel\ansys100.exe")
                End If
            Catch ex As Exception
                MsgBox("请检查是否安装ANSYS10.0软件")
            End Try
        Else
            Exit Sub
        End If
    End Sub

    '按纽，返回到主菜单
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Close also raises the Closing event below, which calls Show a second time on the already
        ' visible main form.
        FrmMain1.Show()
        Me.Close()
    End Sub

    Private Sub FrmTB_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Handling Closing means that closing the window from its title bar also returns to the
        ' main menu, not only Button5.
        FrmMain1.Show()
    End Sub

End Class
