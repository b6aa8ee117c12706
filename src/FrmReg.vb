' Registration form: on load it saves the current time to license.ini and shows GetHardDiskID plus
' a day count from a fixed 2010 reference time. On submit it rebuilds that number from the saved
' time and accepts the typed code only if it equals Password of that number. Submit depends on the
' first line that load wrote. A correct code is stored, the main form is shown, and disposing this
' form ends the program.
Imports System.IO
Public Class FrmReg

  Inherits System.Windows.Forms.Form

  Public Sub New()
    MyBase.New()

    '该调用是 Windows 窗体设计器所必需的。
    InitializeComponent()

  End Sub

    Private Sub FrmReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim liqian As Long

        Dim t0 As Date = CDate("2010-1-1 23:59:55")
        Dim t As Date = Date.Now

        ' liqian is DateDiff's "d" count from the fixed t0 to now, so the number shown for the
        ' same disk changes from day to day.
        liqian = DateDiff("d", t0, t)

        Dim lhd As Long

        lhd = GetHardDiskID() + liqian

        Dim sw As StreamWriter

        Try
            sw = File.CreateText(Application.StartupPath + "\license.ini")  'StreamWriter类提供用于将字符写入流的方法
        Catch e1 As Exception
            MsgBox(e1.ToString)
        End Try

        sw.WriteLine(StrLock(t.ToString()))  'Lock a string

        sw.WriteLine("2010")  '默认一年
        sw.Close()

        txtbxHarddiskID.Text = CStr(lhd)
        Dim fs As Stream

        Try
            fs = New FileStream(Application.StartupPath + "\注册方法.txt", FileMode.OpenOrCreate)
        Catch exc As Exception
            MsgBox(exc.ToString)
        End Try

        ' OpenOrCreate creates an empty instructions file if it is missing, so the box then shows
        ' nothing.
        richtxtReg.LoadFile(fs, RichTextBoxStreamType.PlainText)
        fs.Close()
    End Sub

    Private Sub bnSubmitMima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnSubmitMima.Click

        Dim t0 As Date = CDate("2010-1-1 23:59:55")

        Dim sr As StreamReader
        Dim liqian As Long
        Dim lhd As Long
        Dim t As Date

        Try
            sr = File.OpenText(Application.StartupPath + "\license.ini")
        Catch e1 As Exception
            MsgBox(e1.ToString)
        End Try


        Dim dsd As String
        dsd = StrPass(sr.ReadLine())  'Open a string
        t = CDate(dsd)

        sr.Close()
        ' Using the stored time instead of Date.Now keeps lhd equal to the number shown on load,
        ' even if the day has changed since then.
        liqian = DateDiff("d", t0, t)
        lhd = GetHardDiskID() + liqian

        Dim sw As StreamWriter

        If (txtbxMima.Text = "") Then

            MsgBox("注册密码不可为空，请仔细阅读下方获取注册密码的途径。", MsgBoxStyle.OKOnly, "快开法兰软件注册")

        Else
            Dim lm As Long
            Dim hd As Long = GetHardDiskID()

            Try
                lm = CLng(txtbxMima.Text)
            Catch exc As Exception
                MsgBox("输入不正确" + exc.ToString(), MsgBoxStyle.OKOnly, "快开法兰软件注册")
            End Try

            If lm <> Password(lhd) Then
                MsgBox("密码错误，不能注册！", MsgBoxStyle.OKOnly, "快开法兰软件注册")
                txtbxMima.Clear()

            Else
                Try
                    sw = File.CreateText(Application.StartupPath + "\license.ini")   '此处将license.ini重新保存一遍，已消除节点安装软件的写文件的权限残留
                Catch e1 As Exception
                    MsgBox(e1.ToString)
                End Try

                ' The stored time is written back unchanged, and the accepted code replaces the
                ' default "2010" second line.
                sw.WriteLine(StrLock(dsd))  ''保留当前天数
                sw.WriteLine(txtbxMima.Text)

                sw.Close()


                MsgBox("注册成功！", MsgBoxStyle.OKOnly, "快开法兰软件注册")
                Me.Hide()
                FrmMain1.Show()

            End If

        End If

    End Sub

    ''' <summary>
    ''' End stops the whole application, so closing this form without registering quits the program.
    ''' </summary>
    Private Sub FrmReg_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed

        End

    End Sub
End Class
