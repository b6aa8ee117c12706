' Loads five numeric settings from trans\ctr.mac under the startup folder into text boxes and
' writes them back on save. Each line is stored as "name=value" passed through StrLock, read back
' through StrPass, and must stay in the same order.
Imports System.IO
Public Class FrmSetNonlinear

    Public Sub New()
        MyBase.New()

        '该调用是 Windows 窗体设计器所必需的。
        InitializeComponent()
    End Sub

    Private Sub FrmSetNonlinear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim scr As Screen
        scr = Screen.PrimaryScreen

        ' Centres on the primary screen's working area, e.g. right 1920 and width 400 give left
        ' 760.
        Me.Left = (scr.WorkingArea.Right - Me.Width) / 2
        Me.Top = (scr.WorkingArea.Bottom - Me.Height) / 2

        Dim filereadr As StreamReader = Nothing
        Dim line As String
        Try
            filereadr = File.OpenText(Application.StartupPath & "\trans\ctr.mac")
            line = StrPass(filereadr.ReadLine)
            ' Strips the six characters of "kpout=", so each Remove count must match its key's
            ' length and position.
            line = line.Remove(0, 6)
            Txtkpout.Text = line
            line = StrPass(filereadr.ReadLine)
            line = line.Remove(0, 7)
            Txtkdefec.Text = line
            line = StrPass(filereadr.ReadLine)
            line = line.Remove(0, 5)
            Txtstep.Text = line
            line = StrPass(filereadr.ReadLine)
            line = line.Remove(0, 7)
            Txtarcmax.Text = line
            line = StrPass(filereadr.ReadLine)
            line = line.Remove(0, 7)
            Txtarcmin.Text = line
        Catch ex As Exception
            ' Any failure, such as a missing file or a short line, resets all five boxes, even
            ' those already filled.
            Txtkpout.Text = 2.4
            Txtkdefec.Text = 50
            Txtstep.Text = 20
            Txtarcmax.Text = 5
            Txtarcmin.Text = 0.0001
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        If filereadr IsNot Nothing Then filereadr.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim path As String = Application.StartupPath & "\trans\ctr.mac"
        ' CreateText overwrites any existing file.
        Dim filewriter As StreamWriter = File.CreateText(path)
        Try
            ' Key names and order must match the Remove counts in the Load handler.
            filewriter.WriteLine(StrLock("kpout=" & Txtkpout.Text))
            filewriter.WriteLine(StrLock("kdefec=" & Txtkdefec.Text))
            filewriter.WriteLine(StrLock("step=" & Txtstep.Text))
            filewriter.WriteLine(StrLock("arcmax=" & Txtarcmax.Text))
            filewriter.WriteLine(StrLock("arcmin=" & Txtarcmin.Text))
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Console.WriteLine("The end of the stream has been reached.")
        filewriter.Close()

        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
