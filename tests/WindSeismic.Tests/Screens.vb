''' <summary>
''' What a user does on the three analysis screens: fills the boxes, runs 确定计算 into the program
''' folder, places the result files that ANSYS would leave, and reads the report that Word writes.
''' </summary>
Module Screens
    Public ReadOnly Work As String = Application.StartupPath
    Public ReadOnly CommandFiles() As String = {"start100.ans", "Model.mac", "Linear.mac", "Non_Linear.mac", "Non_Post.mac", "Para.dat", "ctr.mac", "Bmp.mac"}

    Public ReadOnly ShellInput() As String = {"TxtPout=0.5", "TxtTemp=100", "Txtdn=1000", "TxtTshell=10", "TxtHtotal=2000", "TxtHztube=1000",
        "Txtdto=200", "TxtTheta=90", "TxtLtube=300", "TxtTtube=8", "TxtEshell=200000", "TxtEtube=190000"}
    Public ReadOnly ConeInput() As String = {"TxtPout=0.4", "TxtTemp=100", "TxtdnB=2000", "TxtdnS=1000", "TxtAngcone=30", "TxtHztube=400",
        "Txtdto=200", "TxtTheta=90", "TxtLtube=300", "TxtTshshang=10", "TxtTshxia=12", "TxtTshcone=14", "TxtTtube=8",
        "TxtHshang=500", "TxtHxia=600", "TxtEshell=200000", "TxtEtube=190000"}
    Public ReadOnly HeadInput() As String = {"TxtPout=0.3", "TxtTemp=100", "Txtdn=1000", "TxtTshell=10", "TxtHsh=250", "TxtXoff=200",
        "Txtdto=200", "TxtTheta=90", "TxtLtube=300", "TxtTtube=8", "TxtEshell=200000", "TxtEtube=190000"}

    Function InputOf(ByVal screen As Type) As String()
        If screen Is GetType(FrmCone) Then Return ConeInput
        Return If(screen Is GetType(FrmHead), HeadInput, ShellInput)
    End Function

    Sub Fill(ByVal form As Form, ByVal ParamArray boxes() As String)
        Ui.Run(Sub()
                   For Each box In boxes
                       Dim pair() As String = box.Split("="c)
                       Ui.Find(form, pair(0)).Text = pair(1)
                   Next
               End Sub)
    End Sub

    Sub Click(ByVal form As Form, ByVal button As String)
        Ui.Run(Sub() DirectCast(Ui.Find(form, button), Button).PerformClick())
    End Sub

    ''' <summary>确定计算 into the program folder, answering Yes to running ANSYS.</summary>
    Sub Compute(ByVal form As Form)
        Clear()
        Ui.Expect(Ui.Press("OK"), Ui.Press("Yes"))
        Click(form, "Button2")
    End Sub

    ''' <summary>Removes the command and result files of an earlier run from the work folder.</summary>
    Sub Clear()
        For Each old In CommandFiles.Concat({"Lrst.ini", "NonLrst.ini", "NonLrst2.ini"})
            File.Delete(Path.Combine(Work, old))
        Next
    End Sub

    Function Written() As String()
        Return CommandFiles.Where(Function(f) File.Exists(Path.Combine(Work, f))).ToArray()
    End Function

    ''' <summary>保存数据 to a file, then 打开数据 of it into cleared boxes; gives the boxes' text.</summary>
    Function RoundTrip(ByVal form As Form, ByVal file As String, ByVal boxes() As String) As String()
        IO.File.Delete(Path.Combine(Work, file))
        Ui.Expect(Ui.FileName(Path.Combine(Work, file), "Save"))
        Click(form, "Button1")
        Fill(form, boxes.Select(Function(b) b & "=").ToArray())
        Ui.Expect(Ui.FileName(Path.Combine(Work, file), "Open"))
        Click(form, "Button3")
        Return Ui.Run(Function() boxes.Select(Function(b) Ui.Find(form, b).Text).ToArray())
    End Function

    ''' <summary>The files that ANSYS leaves in the work folder; pictures are blank.</summary>
    Sub PlaceResults(ByVal model As String, ByVal factor As String, ByVal ParamArray nonlinear() As String)
        File.WriteAllText(Path.Combine(Work, "Lrst.ini"), factor & vbCrLf)
        Dim pictures As New List(Of String) From {model & "000", model & "001", "LineBK000", "LineBK001", "LineBK002"}
        If nonlinear.Length > 0 Then
            pictures.Add("NonLBK000")
            File.WriteAllText(Path.Combine(Work, "NonLrst.ini"), nonlinear(0) & vbCrLf)
            File.WriteAllText(Path.Combine(Work, "NonLrst2.ini"), nonlinear(1) & vbCrLf)
        End If
        For Each picture In pictures
            File.Copy(Path.Combine(Work, "Pic", "Lcr.bmp"), Path.Combine(Work, picture & ".bmp"), True)
        Next
        File.WriteAllText(Path.Combine(Work, "ansys.txt"), "")
    End Sub

    ''' <summary>生成报告; gives the text of the document that it wrote, or Nothing.</summary>
    Function Report(ByVal form As Form) As String
        Dim documents = Function() Directory.GetFiles(Path.GetTempPath(), "Document*.txt").Select(Function(f) f & "|" & File.GetLastWriteTimeUtc(f).Ticks)
        Dim before = documents().ToList()
        Click(form, "Button5")
        Dim written = documents().Where(Function(f) Not before.Contains(f)).ToList()
        If written.Count = 0 Then Return Nothing
        Return File.ReadAllText(written.Single().Split("|"c)(0))
    End Function
End Module
