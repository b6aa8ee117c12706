' Edits two settings stored as two lines in trans\safety.dat, each passed through StrLock when
' saved and StrPass when loaded. Button2 overwrites the file with both boxes and then closes the
' form. Button1 closes the form without saving.
Imports System.IO
Public Class FrmSafety
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

    End Sub

    Private Sub FrmSafety_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 查询主屏幕的大小
        Dim mainScreen As Screen
        ' Set the object to the primary screen
        mainScreen = Screen.PrimaryScreen
        ' With WorkingArea.Right at 1920 and Width at 400, Left becomes (1920 - 400) / 2 = 760.
        Me.Left = (mainScreen.WorkingArea.Right - Me.Width) / 2
        Me.Top = (mainScreen.WorkingArea.Bottom - Me.Height) / 2

        Dim sr As StreamReader = Nothing

        Try
            sr = File.OpenText(Application.StartupPath + "\trans\safety.dat")
            Txtkpout.Text = StrPass(sr.ReadLine()) '线性
            Txtkdefec.Text = StrPass(sr.ReadLine())  '非线性
        Catch exp As Exception
            ' A missing file or a failed StrPass sets both boxes to 10, even if the first line was
            ' already read.
            Txtkpout.Text = 10
            Txtkdefec.Text = 10
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ' sr stays Nothing when OpenText failed, so it is closed only when it was opened.
        If Not sr Is Nothing Then sr.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Write the data to a file.
        Dim path As String = Application.StartupPath + "\trans\safety.dat"
        Dim k As Integer
        Dim sw As StreamWriter = File.CreateText(path)

        Try

            sw.WriteLine(StrLock(Txtkpout.Text))  '线性
            sw.WriteLine(StrLock(Txtkdefec.Text))   '非线性
        Catch exp As Exception
            MsgBox(exp.ToString)
        End Try

        Console.WriteLine("The end of the stream has been reached.")

        sw.Close()

        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
