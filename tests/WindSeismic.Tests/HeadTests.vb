''' <summary>
''' Checks that the head screen reports a failure: a factor of 2 on Pout 0.3 gives Pcr 0.600, a
''' safety factor of 3 gives [Pcr] 0.200, and that is below the 0.3 MPa pressure.
''' </summary>
Public Class HeadTests
    <Fact>
    Sub ReportFailsWhenPressureAboveAllowable()
        Dim form As Form = Ui.Open(GetType(FrmHead))
        Fill(form, HeadInput)
        Fill(form, "TxtTemp=150")
        Compute(form)
        PlaceResults("Head", "2")
        Dim text As String = Report(form)
        Assert.Contains("| 设计温度(℃) | 150 |", text)
        Assert.Contains("Pcr = 0.600 MPa", text)
        Assert.Contains("Po = 0.3 MPa > [Pcr] = 0.200 MPa", text)
        Assert.Contains("该设备线性失稳分析评定结论为不合格！", text)
        Assert.DoesNotContain("评定结论为合格", text)
        Ui.Run(Sub() form.Close())
    End Sub
End Class
