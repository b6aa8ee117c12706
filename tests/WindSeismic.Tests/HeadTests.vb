Public Class HeadTests
    <Fact>
    Sub ComputeWritesCommandFilesAndEnablesReport()
        Dim form As Form = Ui.Open(GetType(FrmHead))
        Fill(form, HeadInput)
        Compute(form)
        Assert.Equal(CommandFiles, Written())
        Assert.Equal({"Pout=0.3", "dn=1000", "Tshell=10", "Hsh=250", "Xoff=200", "dto=200", "theta=90", "Ltube=300", "Ttube=8",
                      "Eshell=200000", "roushell=7850", "Etube=190000", "routube=7850", "Nmainarc=24", "KSHten=0"}, File.ReadAllLines(Path.Combine(Work, "Para.dat")))
        Assert.Equal({"Browse For Folder", "ANSYS命令文件保存于文件夹<" & Work & ">中！继续运行ANSYS吗？"}, Ui.Said)
        Assert.True(Ui.Run(Function() Ui.Find(form, "Button5").Enabled))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub SavedDataOpensAgain()
        Dim form As Form = Ui.Open(GetType(FrmHead))
        Fill(form, HeadInput)
        Ui.Run(Sub() DirectCast(Ui.Find(form, "CobMatShell"), ComboBox).SelectedItem = "S31608")
        Dim boxes = HeadInput.Select(Function(b) b.Split("="c)(0)).Concat({"CobMatShell", "CobMatTube"}).ToArray()
        Dim saved = Ui.Run(Function() boxes.Select(Function(b) Ui.Find(form, b).Text).ToArray())
        Assert.Equal(saved, RoundTrip(form, "head.DKH", boxes))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub ReportFailsWhenPressureAboveAllowable()
        Dim form As Form = Ui.Open(GetType(FrmHead))
        Fill(form, HeadInput)
        Compute(form)
        PlaceResults("Head", "2")
        Dim text As String = Report(form)
        Assert.Contains("Pcr = 0.600 MPa", text)
        Assert.Contains("Po = 0.3 MPa > [Pcr] = 0.200 MPa", text)
        Assert.Contains("该设备线性失稳分析评定结论为不合格！", text)
        Assert.DoesNotContain("评定结论为合格", text)
        Ui.Run(Sub() form.Close())
    End Sub
End Class
