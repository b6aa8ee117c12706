Public Class ShellTests
    <Fact>
    Sub ComputeWritesCommandFilesAndEnablesReport()
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Compute(form)
        Assert.Equal(CommandFiles, Written())
        Assert.Equal({"Pout=0.5", "dn=1000", "Tshell=10", "h=2000", "hx=1000", "dto=200", "theta=90", "Ltube=300", "Ttube=8",
                      "Eshell=200000", "roushell=7850", "Etube=190000", "routube=7850", "Nmainarc=8", "KSHten=1"}, File.ReadAllLines(Path.Combine(Work, "Para.dat")))
        Assert.Equal({"Browse For Folder", "ANSYS命令文件保存于文件夹<" & Work & ">中！继续运行ANSYS吗？"}, Ui.Said)
        Assert.True(Ui.Run(Function() Ui.Find(form, "Button5").Enabled))
        Ui.Run(Sub() form.Close())
    End Sub

    <Theory>
    <InlineData("Txtdto=1200", "接管直径尺寸过大，请重新输入数据！")>
    <InlineData("TxtHztube=50", "开孔过大或位置超限，超过了筒体长度，请重新输入数据！")>
    Sub BadGeometryStopsWithItsMessage(ByVal bad As String, ByVal message As String)
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Fill(form, bad)
        Clear()
        Ui.Expect()
        Click(form, "Button2")
        Assert.Equal({message}, Ui.Said)
        Assert.Empty(Written())
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub SavedDataOpensAgain()
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Ui.Run(Sub() DirectCast(Ui.Find(form, "CobMatShell"), ComboBox).SelectedItem = "Q345R")
        Fill(form, "TxtEshell=201000")
        Dim boxes = ShellInput.Select(Function(b) b.Split("="c)(0)).Concat({"CobMatShell", "CobMatTube"}).ToArray()
        Dim saved = Ui.Run(Function() boxes.Select(Function(b) Ui.Find(form, b).Text).ToArray())
        Assert.Equal(saved, RoundTrip(form, "shell.DKS", boxes))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub ReportGivesPcrAllowableAndPass()
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Compute(form)
        PlaceResults("Shell", "12")
        Dim text As String = Report(form)
        Assert.Contains("| 筒体直径 DN(mm) | 1000 |", text)
        Assert.Contains("| 设计外压(MPa) | 0.5 |", text)
        Assert.Contains("[图片 Shell000.bmp 80% x 80%]", text)
        Assert.Contains("Pcr = 6.000 MPa", text)
        Assert.Contains("[Pcr] = Pcr/Nb = 2.000 MPa", text)
        Assert.Contains("该设备线性失稳分析评定结论为合格。", text)
        Assert.DoesNotContain("非线性失稳分析结果", text)
        Assert.Empty(Directory.GetFiles(Work, "*.bmp").Concat(Directory.GetFiles(Work, "*.txt")))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub ReportWithoutResultsSaysNotFinished()
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Compute(form)
        Ui.Expect()
        Assert.Null(Report(form))
        Assert.Equal({"计算未完成！请进入ANSYS完成计算后重试"}, Ui.Said)
        Ui.Run(Sub() form.Close())
    End Sub
End Class
