Public Class ConeTests
    <Fact>
    Sub ComputeWritesCommandFilesAndEnablesReport()
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Compute(form)
        Assert.Equal(CommandFiles, Written())
        Assert.Equal({"Pout=0.4", "dnB=2000", "dnS=1000", "angcone=30", "hztube=400", "dto=200", "theta=90", "Ltube=300", "Tshshang=10",
                      "Tshxia=12", "Tshcone=14", "Ttube=8", "Hshang=500", "Hxia=600", "Eshell=200000", "roushell=7850", "Etube=190000",
                      "routube=7850", "Nmainarc=16", "KSHten=1"}, File.ReadAllLines(Path.Combine(Work, "Para.dat")))
        Assert.Equal({"Browse For Folder", "ANSYS命令文件保存于文件夹<" & Work & ">中！继续运行ANSYS吗？"}, Ui.Said)
        Assert.True(Ui.Run(Function() Ui.Find(form, "Button5").Enabled))
        Ui.Run(Sub() form.Close())
    End Sub

    <Theory>
    <InlineData("TxtAngcone=0", "半锥角输入错误！")>
    <InlineData("TxtdnS=2500", "锥壳大端小端尺寸输入错误！")>
    <InlineData("TxtHztube=50", "开孔过大或位置超限，超过了锥壳长度，请重新输入数据！")>
    Sub BadGeometryStopsWithItsMessage(ByVal bad As String, ByVal message As String)
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Fill(form, bad)
        Clear()
        Ui.Expect()
        Click(form, "Button2")
        Assert.Equal({message}, Ui.Said)
        Assert.Empty(Written())
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub QuestionMarkShowsConeHeight()
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Ui.Expect(Ui.Press("OK"))
        Click(form, "Button6")
        Assert.Equal({"锥壳高度为：866.0"}, Ui.Said)
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub SavedDataOpensAgain()
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Ui.Run(Sub() DirectCast(Ui.Find(form, "CobMatTube"), ComboBox).SelectedItem = "20")
        Dim boxes = ConeInput.Select(Function(b) b.Split("="c)(0)).Concat({"CobMatShell", "CobMatTube"}).ToArray()
        Dim saved = Ui.Run(Function() boxes.Select(Function(b) Ui.Find(form, b).Text).ToArray())
        Assert.Equal(saved, RoundTrip(form, "cone.DKC", boxes))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub ReportTakesLowerNonlinearResult()
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Compute(form)
        PlaceResults("Cone", "10", "1.5", "1.3")
        Dim text As String = Report(form)
        Assert.Contains("| 锥壳大端直径 DN1(mm) | 2000 |", text)
        Assert.Contains("Pcr = 4.000 MPa", text)
        Assert.Contains("[Pcr] = Pcr/Nb = 1.333 MPa", text)
        Assert.Contains("该设备线性失稳分析评定结论为合格。", text)
        Assert.Contains("| 非线性失稳安全系数 | 3 |", text)
        Assert.Contains("Pcr(非线性) = 1.300 MPa", text)
        Assert.Contains("[Pcr] = Pcr(非线性)/Nb = 0.433 MPa", text)
        Assert.Contains("该设备非线性失稳分析评定结论为合格。", text)
        Assert.Empty(Directory.GetFiles(Work, "*.bmp").Concat(Directory.GetFiles(Work, "*.txt")))
        Ui.Run(Sub() form.Close())
    End Sub
End Class
