''' <summary>
''' Checks the shell screen's report: with inputs computed and result files placed it includes
''' inputs, the stability values and a pass verdict, and without results it returns Nothing and
''' shows one warning.
''' </summary>
Public Class ShellTests
    <Fact>
    Sub ReportGivesPcrAllowableAndPass()
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Fill(form, "TxtTemp=150")
        Compute(form)
        PlaceResults("Shell", "12")
        Dim text As String = Report(form)
        Assert.Contains("| 设计温度(℃) | 150 |", text)
        Assert.Contains("| 筒体直径 DN(mm) | 1000 |", text)
        Assert.Contains("| 设计外压(MPa) | 0.5 |", text)
        Assert.Contains("[图片 Shell000.bmp 80% x 80%]", text)
        Assert.Contains("Pcr = 6.000 MPa", text)
        ' Pcr of 6.000 divided by Nb gives 2.000, so Nb is 3 here.
        Assert.Contains("[Pcr] = Pcr/Nb = 2.000 MPa", text)
        Assert.Contains("该设备线性失稳分析评定结论为合格。", text)
        Assert.DoesNotContain("非线性失稳分析结果", text)
        ' Building the report must leave no .bmp or .txt files in the work folder.
        Assert.Empty(Directory.GetFiles(Work, "*.bmp").Concat(Directory.GetFiles(Work, "*.txt")))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub ReportWithoutResultsSaysNotFinished()
        Dim form As Form = Ui.Open(GetType(FrmShell))
        Fill(form, ShellInput)
        Compute(form)
        ' No replies are queued, so the warning is cancelled and only its text lands in Said.
        Ui.Expect()
        Assert.Null(Report(form))
        Assert.Equal({"计算未完成！请进入ANSYS完成计算后重试"}, Ui.Said)
        Ui.Run(Sub() form.Close())
    End Sub
End Class
