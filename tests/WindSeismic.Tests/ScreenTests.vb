''' <summary>What the three analysis screens share: materials, settings screens and 返回.</summary>
Public Class ScreenTests
    ''' <summary>
    ''' Gives the names in the order Material.sql inserts them into the given table, taking the
    ''' first quoted value of each INSERT INTO … VALUES row; these are the lists the material boxes
    ''' must show.
    ''' </summary>
    Private Shared Function Rows(ByVal table As String) As String()
        Dim script As String = File.ReadAllText(Path.Combine(Work, "Material.sql"))
        Return Text.RegularExpressions.Regex.Matches(script, "INSERT INTO " & table & " VALUES \('([^']*)'").Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    ''' <summary>
    ''' On a pick, each screen writes the modulus for the temperature in TxtTemp, which is why the
    ''' temperature is set to 100 before either pick.
    ''' </summary>
    <Theory>
    <InlineData(GetType(FrmShell))>
    <InlineData(GetType(FrmCone))>
    <InlineData(GetType(FrmHead))>
    Sub LoadFillsMaterialListsAndPickingFillsModulus(ByVal screen As Type)
        Dim form As Form = Ui.Open(screen)
        Ui.Run(Sub()
                   Dim plates As ComboBox = Ui.Find(form, "CobMatShell"), tubes As ComboBox = Ui.Find(form, "CobMatTube")
                   Assert.Equal(Rows("钢板"), plates.Items.Cast(Of String).ToArray())
                   Assert.Equal(Rows("钢管"), tubes.Items.Cast(Of String).ToArray())
                   Ui.Find(form, "TxtTemp").Text = "100"
                   plates.SelectedItem = "Q345R"
                   Assert.Equal(ECMn(100).ToString(), Ui.Find(form, "TxtEshell").Text)
                   tubes.SelectedItem = "S30408"
                   Assert.Equal(EAuCrNi(100).ToString(), Ui.Find(form, "TxtEtube").Text)
                   form.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The Para.dat lines expected after 确定计算 on each screen; the values come from InputOf plus the
    ''' keys the screen adds, so the shell's TxtHtotal=2000 and TxtHztube=1000 appear as h=2000 and
    ''' hx=1000.
    ''' </summary>
    Public Shared ReadOnly Computations As Object()() = {
        New Object() {GetType(FrmShell), New String() {"Pout=0.5", "dn=1000", "Tshell=10", "h=2000", "hx=1000", "dto=200", "theta=90", "Ltube=300", "Ttube=8",
            "Eshell=200000", "roushell=7850", "Etube=190000", "routube=7850", "Nmainarc=8", "KSHten=1"}},
        New Object() {GetType(FrmCone), New String() {"Pout=0.4", "dnB=2000", "dnS=1000", "angcone=30", "hztube=400", "dto=200", "theta=90", "Ltube=300",
            "Tshshang=10", "Tshxia=12", "Tshcone=14", "Ttube=8", "Hshang=500", "Hxia=600", "Eshell=200000", "roushell=7850", "Etube=190000",
            "routube=7850", "Nmainarc=16", "KSHten=1"}},
        New Object() {GetType(FrmHead), New String() {"Pout=0.3", "dn=1000", "Tshell=10", "Hsh=250", "Xoff=200", "dto=200", "theta=90", "Ltube=300", "Ttube=8",
            "Eshell=200000", "roushell=7850", "Etube=190000", "routube=7850", "Nmainarc=24", "KSHten=0"}}}

    <Theory>
    <MemberData(NameOf(Computations))>
    Sub ComputeWritesCommandFilesAndEnablesReport(ByVal screen As Type, ByVal para() As String)
        Dim form As Form = Ui.Open(screen)
        Fill(form, InputOf(screen))
        Compute(form)
        ' Every file in CommandFiles must now exist in the work folder.
        Assert.Equal(CommandFiles, Written())
        Assert.Equal(para, File.ReadAllLines(Path.Combine(Work, "Para.dat")))
        ' Two dialogs come in order: the folder browser, then the question whether to run ANSYS,
        ' which names the work folder.
        Assert.Equal({"Browse For Folder", "ANSYS命令文件保存于文件夹<" & Work & ">中！继续运行ANSYS吗？"}, Ui.Said)
        Assert.True(Ui.Run(Function() Ui.Find(form, "Button5").Enabled))
        ' 确定计算 again in the same folder clears the results that the earlier run left there.
        File.WriteAllText(Path.Combine(Work, "Lrst.ini"), "12" & vbCrLf)
        Ui.Expect(Ui.Press("OK"), Ui.Press("Yes"))
        Click(form, "Button2")
        Ui.Expect()
        Assert.Null(Report(form))
        Assert.Equal({"计算未完成！请进入ANSYS完成计算后重试"}, Ui.Said)
        Ui.Run(Sub() form.Close())
    End Sub

    ''' <summary>
    ''' Each bad value must stop 确定计算 with its own message; because Clear removed the old command
    ''' files first, Written must stay empty. For example, dto 1200 exceeds dn 1000, and dnS 2500
    ''' exceeds dnB 2000.
    ''' </summary>
    <Theory>
    <InlineData(GetType(FrmShell), "Txtdto=1200", "接管直径尺寸过大，请重新输入数据！")>
    <InlineData(GetType(FrmShell), "TxtHztube=50", "开孔过大或位置超限，超过了筒体长度，请重新输入数据！")>
    <InlineData(GetType(FrmCone), "TxtAngcone=0", "半锥角输入错误！")>
    <InlineData(GetType(FrmCone), "TxtdnS=2500", "锥壳大端小端尺寸输入错误！")>
    <InlineData(GetType(FrmCone), "TxtHztube=50", "开孔过大或位置超限，超过了锥壳长度，请重新输入数据！")>
    Sub BadGeometryStopsWithItsMessage(ByVal screen As Type, ByVal bad As String, ByVal message As String)
        Dim form As Form = Ui.Open(screen)
        Fill(form, InputOf(screen))
        Fill(form, bad)
        Clear()
        Ui.Expect()
        Click(form, "Button2")
        Assert.Equal({message}, Ui.Said)
        Assert.Empty(Written())
        Ui.Run(Sub() form.Close())
    End Sub

    <Theory>
    <InlineData(GetType(FrmShell), "shell.DKS", "CobMatShell", "Q345R")>
    <InlineData(GetType(FrmCone), "cone.DKC", "CobMatTube", "20")>
    <InlineData(GetType(FrmHead), "head.DKH", "CobMatShell", "S31608")>
    Sub SavedDataOpensAgain(ByVal screen As Type, ByVal file As String, ByVal list As String, ByVal material As String)
        Dim form As Form = Ui.Open(screen)
        Fill(form, InputOf(screen))
        Ui.Run(Sub() DirectCast(Ui.Find(form, list), ComboBox).SelectedItem = material)
        ' TxtEshell is changed after the pick, so the round trip only passes if opening keeps
        ' 201000 rather than a modulus filled in by the pick.
        Fill(form, "TxtEshell=201000")
        Dim boxes = InputOf(screen).Select(Function(b) b.Split("="c)(0)).Concat({"CobMatShell", "CobMatTube"}).ToArray()
        Dim saved = Ui.Run(Function() boxes.Select(Function(b) Ui.Find(form, b).Text).ToArray())
        Assert.Equal(saved, RoundTrip(form, file, boxes))
        Ui.Run(Sub() form.Close())
    End Sub

    <Theory>
    <InlineData(GetType(FrmShell))>
    <InlineData(GetType(FrmCone))>
    <InlineData(GetType(FrmHead))>
    Sub NonlinearSettingsShowAndSaveCtrMac(ByVal screen As Type)
        ' ctr.mac is read first and written back in Finally, so later tests see the shipped values
        ' whatever this test does.
        Dim ctr As String = Path.Combine(Work, "trans", "ctr.mac"), shipped As String = File.ReadAllText(ctr)
        Dim form As Form = Ui.Open(screen)
        Try
            Dim boxes() As String = {"Txtkpout", "Txtkdefec", "Txtstep", "Txtarcmax", "Txtarcmin"}
            Dim settings As Form = Ui.Run(Function() OpenedBy(form, "Button4"))
            Assert.Equal({"2.4", "50", "20", "5", "0.0001"}, Ui.Run(Function() boxes.Select(Function(b) Ui.Find(settings, b).Text).ToArray()))
            Fill(settings, "Txtkpout=3", "Txtstep=40")
            Click(settings, "Button2")
            ' Saving writes all five settings as name=value lines, including the ones left
            ' untouched.
            Assert.Equal({"kpout=3", "kdefec=50", "step=40", "arcmax=5", "arcmin=0.0001"}, File.ReadAllLines(ctr))
            settings = Ui.Run(Function() OpenedBy(form, "Button4"))
            Assert.Equal({"3", "50", "40", "5", "0.0001"}, Ui.Run(Function() boxes.Select(Function(b) Ui.Find(settings, b).Text).ToArray()))
            Click(settings, "Button1")
        Finally
            File.WriteAllText(ctr, shipped)
            Ui.Run(Sub() form.Close())
        End Try
    End Sub

    <Theory>
    <InlineData(GetType(FrmShell))>
    <InlineData(GetType(FrmCone))>
    <InlineData(GetType(FrmHead))>
    Sub SafetySettingsShowAndSaveSafetyDat(ByVal screen As Type)
        ' safety.dat is restored in Finally as well; the cone and head reports divide by its
        ' shipped factor of 3.
        Dim safety As String = Path.Combine(Work, "trans", "safety.dat"), shipped As String = File.ReadAllText(safety)
        Dim form As Form = Ui.Open(screen)
        Try
            Dim settings As Form = Ui.Run(Function() OpenedBy(form, "BtnSafety"))
            Assert.Equal({"3.0", "3.0"}, Ui.Run(Function() {Ui.Find(settings, "Txtkpout").Text, Ui.Find(settings, "Txtkdefec").Text}))
            Fill(settings, "Txtkpout=2.5", "Txtkdefec=4")
            Click(settings, "Button2")
            ' The two factors are kept one per line exactly as typed, so 4 stays 4 and is not
            ' written as 4.0.
            Assert.Equal({"2.5", "4"}, File.ReadAllLines(safety))
            settings = Ui.Run(Function() OpenedBy(form, "BtnSafety"))
            Assert.Equal({"2.5", "4"}, Ui.Run(Function() {Ui.Find(settings, "Txtkpout").Text, Ui.Find(settings, "Txtkdefec").Text}))
            Click(settings, "Button1")
        Finally
            File.WriteAllText(safety, shipped)
            Ui.Run(Sub() form.Close())
        End Try
    End Sub

    Private Shared Function OpenedBy(ByVal form As Form, ByVal button As String) As Form
        ' Snapshot of the open forms before the click; Single then throws unless the click opened
        ' exactly one new form.
        Dim before = Application.OpenForms.Cast(Of Form).ToList()
        DirectCast(Ui.Find(form, button), Button).PerformClick()
        Return Application.OpenForms.Cast(Of Form).Single(Function(f) Not before.Contains(f))
    End Function

    <Theory>
    <InlineData(GetType(FrmShell), "Button6")>
    <InlineData(GetType(FrmCone), "Button7")>
    <InlineData(GetType(FrmHead), "Button6")>
    Sub BackShowsMainWindowAndClosesScreen(ByVal screen As Type, ByVal back As String)
        Dim form As Form = Ui.Open(screen)
        ' The main window is hidden first, so its being visible afterwards comes from the back
        ' button.
        Ui.Run(Sub() FrmMain1.Hide())
        Click(form, back)
        Assert.True(Ui.Run(Function() FrmMain1.Visible))
        ' The screen must be closed and disposed, not just hidden.
        Assert.True(form.IsDisposed)
    End Sub
End Class
