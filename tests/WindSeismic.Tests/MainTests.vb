Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class MainTests
    <Fact>
    Sub StartWithoutLicenceShowsOnlyRegisterAndExit()
        ' Without license.ini in the program folder, the main window has to open in its unlicensed
        ' state.
        File.Delete(Application.StartupPath & "/license.ini")
        Dim main As Form = Ui.Run(
            Function()
                Dim app As New Global.WindSeismic.My.MyApplication()
                ' OnCreateMainForm and MainForm are protected members of the application base
                ' class, so they are reached by reflection; this sets the startup form without
                ' starting the application's message loop.
                GetType(Global.WindSeismic.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
                Dim form As Form = GetType(Global.WindSeismic.My.MyApplication).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
                form.Show()
                Return form
            End Function)
        ' The override must hand over the shared FrmMain1 from ModuleDog, not a new window.
        Assert.Same(ModuleDog.FrmMain1, main)
        Ui.Run(Sub()
                   Assert.Equal("设备大开孔稳定性分析系统", main.Text)
                   Assert.True(FrmMain1.BtnReg.Visible)
                   Assert.True(FrmMain1.BtnClose.Visible)
                   Assert.False(FrmMain1.BtnShell.Visible)
                   Assert.False(FrmMain1.BtnUZ.Visible)
                   Assert.False(FrmMain1.BtnHead.Visible)
               End Sub)
    End Sub

    ' 退出 ends the whole process, so the click runs in a child run of this test.
    <Fact>
    Sub ExitEndsTheProgram()
        ' Only the child process has the variable set, so only there does the click run; the
        ' process should end before this method returns.
        If Environment.GetEnvironmentVariable("WINDSEISMIC_CHILD") = "exit" Then
            Ui.Run(Sub()
                       FrmMain1.Show()
                       FrmMain1.BtnClose.PerformClick()
                   End Sub)
            Return
        End If
        Dim dir As String = Application.StartupPath
        ' -method runs just this test again, and -noappdomain keeps it in the runner's own
        ' process, so ending the program ends that process.
        Dim start As New ProcessStartInfo("mono", "xunit.console.exe WindSeismic.Tests.dll -noappdomain -method WindSeismic.Tests.MainTests.ExitEndsTheProgram") With {
            .WorkingDirectory = dir, .UseShellExecute = False, .RedirectStandardOutput = True}
        start.EnvironmentVariables("WINDSEISMIC_CHILD") = "exit"
        Dim child As Process = Process.Start(start)
        ' Output is read to its end before WaitForExit, so a full output pipe cannot hold the
        ' child up.
        Dim output As String = child.StandardOutput.ReadToEnd()
        Assert.True(child.WaitForExit(60000))
        Assert.Equal(0, child.ExitCode)
        ' "Starting:" without "Finished:" shows the runner began but the process ended inside the
        ' test, and exit code 0 shows it ended normally.
        Assert.Contains("Starting:", output)
        Assert.DoesNotContain("Finished:", output)
    End Sub
End Class
