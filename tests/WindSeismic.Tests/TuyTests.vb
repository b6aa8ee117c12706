''' <summary>
''' Tests the TUY screen: confirming the entered data enables export, export writes five ANSYS files
''' into the chosen folder, and saved data reloads into the same boxes.
''' </summary>
Public Class TuyTests
    ''' <summary>
    ''' Each entry is a control name and value; Para.dat lists them in this order without the Txt
    ''' prefix, so Txtdelt=30 becomes delt=30.
    ''' </summary>
    Private Shared ReadOnly Input() As String = {"TxtQG_SR=13000", "TxtQG_T=40", "TxtDt=800", "Txtdelt=30", "Txtalf=45", "TxtR10=50", "TxtR20=60",
        "TxtD1=900", "TxtD2=1000", "TxtD3=1100", "TxtH1=200", "TxtH2=300", "TxtH3=400", "TxtQG_P=1.6"}

    <Fact>
    Sub ConfirmThenExportWritesAnsysFiles()
        Dim form As Form = Ui.Open(GetType(FrmTUY))
        Fill(form, Input)
        ' Export stays disabled until Button2 has processed the data.
        Assert.False(Ui.Run(Function() Ui.Find(form, "Button4").Enabled))
        Ui.Expect(Ui.Press("OK"))
        Click(form, "Button2")
        Assert.Equal({"数据处理完成！"}, Ui.Said)
        Dim files() As String = {"start100.ans", "TUY.mac", "define_path.mac", "plot_path.mac", "Para.dat"}
        ' Deleting earlier copies makes the existence checks prove this export wrote them.
        For Each old In files
            File.Delete(Path.Combine(Work, old))
        Next
        ' OK accepts the folder browser with Work selected; No declines going on to ANSYS.
        Ui.Expect(Ui.Press("OK"), Ui.Press("No"))
        Click(form, "Button4")
        Assert.Equal({"Browse For Folder", "ANSYS命令文件保存于文件夹<" & Work & ">中！继续运行ANSYS吗？"}, Ui.Said)
        Assert.All(files, Sub(f) Assert.True(File.Exists(Path.Combine(Work, f)), f))
        Assert.Equal({"QG_SR=13000", "QG_T=40", "Dt=800", "delt=30", "alf=45", "R10=50", "R20=60", "D1=900", "D2=1000", "D3=1100",
                      "H1=200", "H2=300", "H3=400", "QG_P=1.6"}, File.ReadAllLines(Path.Combine(Work, "Para.dat")))
        Ui.Run(Sub() form.Close())
    End Sub

    <Fact>
    Sub SavedDataOpensAgain()
        Dim form As Form = Ui.Open(GetType(FrmTUY))
        Fill(form, Input)
        Dim boxes = Input.Select(Function(b) b.Split("="c)(0)).ToArray()
        Assert.Equal(Input.Select(Function(b) b.Split("="c)(1)).ToArray(), RoundTrip(form, "flange.TUY", boxes))
        Ui.Run(Sub() form.Close())
    End Sub
End Class
