''' <summary>
''' Drives the cone screen through the Ui helpers: the question-mark button has to report the cone
''' height worked out from ConeInput, and a full compute-then-report run, with result files placed
''' as ANSYS would leave them, is checked against the text of the Word report.
''' </summary>
Public Class ConeTests
    <Fact>
    Sub QuestionMarkShowsConeHeight()
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Ui.Expect(Ui.Press("OK"))
        Click(form, "Button6")
        ' 866.0 is (2000 − 1000) / 2 ÷ tan 30°, taken from TxtdnB, TxtdnS and TxtAngcone in
        ' ConeInput.
        Assert.Equal({"锥壳高度为：866.0"}, Ui.Said)
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub ReportTakesLowerNonlinearResult()
        Dim form As Form = Ui.Open(GetType(FrmCone))
        Fill(form, ConeInput)
        Fill(form, "TxtTemp=150")
        Compute(form)
        ' Model.mac draws each line once, so the area commands name the lines the loops made.
        Dim lines() As String = File.ReadAllLines(Path.Combine(Work, "Model.mac")).Where(Function(l) l.StartsWith("L,")).ToArray()
        Assert.Equal(lines.Distinct(), lines)
        ' With Pout 0.4 and factor 10, Pcr is 4.000 and 4.000 / 3 is 1.333; of the nonlinear
        ' values 1.5 and 1.3 the lower one, 1.300, is taken, and 1.3 / 3 is 0.433.
        PlaceResults("Cone", "10", "1.5", "1.3")
        Dim text As String = Report(form)
        Assert.Contains("| 设计温度(℃) | 150 |", text)
        Assert.Contains("| 锥壳大端直径 DN1(mm) | 2000 |", text)
        Assert.Contains("Pcr = 4.000 MPa", text)
        Assert.Contains("[Pcr] = Pcr/Nb = 1.333 MPa", text)
        Assert.Contains("该设备线性失稳分析评定结论为合格。", text)
        Assert.Contains("| 非线性失稳安全系数 | 3 |", text)
        Assert.Contains("Pcr(非线性) = 1.300 MPa", text)
        Assert.Contains("[Pcr] = Pcr(非线性)/Nb = 0.433 MPa", text)
        Assert.Contains("该设备非线性失稳分析评定结论为合格。", text)
        ' Making the report must leave no .bmp or .txt file behind in the work folder.
        Assert.Empty(Directory.GetFiles(Work, "*.bmp").Concat(Directory.GetFiles(Work, "*.txt")))
        Ui.Run(Sub() form.Close())
    End Sub
End Class
