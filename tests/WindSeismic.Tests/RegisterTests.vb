''' <summary>注册 and the trial check. No valid code is ever made or entered here.</summary>
Public Class RegisterTests
    Implements IClassFixture(Of RegisterTests.Registering)

    ''' <summary>A new user with no license.ini presses 注册, once for all these tests.</summary>
    Public Class Registering
        ''' <summary>
        ''' xUnit builds this fixture once before the class's tests run, so every test here starts
        ''' from the state that one 注册 press with no license.ini leaves.
        ''' </summary>
        Sub New()
            File.Delete(Path.Combine(Work, "license.ini"))
            Ui.Run(Sub()
                       FrmMain1.Show()
                       FrmMain1.BtnReg.PerformClick()
                   End Sub)
        End Sub
    End Class

    <Fact>
    Sub RegisterShowsThisMachinesSerialAndWritesLicence()
        ' The serial shown must be the disk ID plus the whole days counted by DateDiff from the
        ' fixed start time; an ID of 1000 and 3000 days give 4000.
        Dim days As Long = DateDiff(DateInterval.Day, CDate("2010-1-1 23:59:55"), Date.Now)
        Assert.NotEqual(0L, CLng(GetHardDiskID()))
        Assert.Equal(CStr(GetHardDiskID() + days), Ui.Run(Function() FrmReg1.txtbxHarddiskID.Text))
        ' Pressing 注册 hides the main window and leaves the registration window shown.
        Assert.False(Ui.Run(Function() FrmMain1.Visible))
        Assert.True(Ui.Run(Function() FrmReg1.Visible))
        ' The press wrote license.ini, with today's date on the first line and the text 2010 on
        ' the second.
        Dim lines() As String = File.ReadAllLines(Path.Combine(Work, "license.ini"))
        Assert.Equal(Date.Today, CDate(lines(0)).Date)
        Assert.Equal("2010", lines(1))
    End Sub

    <Fact>
    Sub SubmitRefusesEmptyAndWrongCodes()
        ' The OK answer is set before the click that raises the message box.
        Ui.Expect(Ui.Press("OK"))
        Ui.Run(Sub()
                   FrmReg1.txtbxMima.Text = ""
                   FrmReg1.bnSubmitMima.PerformClick()
               End Sub)
        Assert.Equal({"注册密码不可为空，请仔细阅读下方获取注册密码的途径。"}, Ui.Said)
        Ui.Expect(Ui.Press("OK"))
        Ui.Run(Sub()
                   FrmReg1.txtbxMima.Text = "1"
                   FrmReg1.bnSubmitMima.PerformClick()
               End Sub)
        Assert.Equal({"密码错误，不能注册！"}, Ui.Said)
        ' A wrong code is cleared from the box after the message.
        Assert.Equal("", Ui.Run(Function() FrmReg1.txtbxMima.Text))
    End Sub

    <Fact>
    Sub MainWindowWithUnregisteredLicenceSaysNotRegistered()
        Ui.Expect(Ui.Press("OK"))
        ' A new FrmMain, not FrmMain1, loads with the license.ini that the fixture wrote and
        ' reports it unregistered; the message text starts with a space.
        Dim main As FrmMain = Ui.Run(Function()
                                         Dim form As New FrmMain()
                                         form.Show()
                                         Return form
                                     End Function)
        Assert.Equal({" 您尚未注册，不能使用。如果您需要使用该软件请联系我们注册！"}, Ui.Said)
        Ui.Run(Sub()
                   Assert.True(main.BtnReg.Visible)
                   Assert.False(main.BtnShell.Visible)
                   Assert.False(main.BtnUZ.Visible)
                   Assert.False(main.BtnHead.Visible)
                   main.Hide()
               End Sub)
    End Sub
End Class
