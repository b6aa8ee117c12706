''' <summary>
''' Builds one text block by passing each of seven stored strings through ModuleSub.ApdlPass, in
''' order, and joining the results line by line.
''' </summary>
Module Module2N
    '*******************
    '延性系数选择命令
    '*******************
    Function N2mac() As String
        Dim cont, Txt As String
        Dim i As Integer

        ' Only slots 1 to 7 are filled and read; slots 0 and 8 stay unused.
        Dim ApdlTxt(8) As String
        ApdlTxt(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        ApdlTxt(2) = "MDF3KEB1WTs="
        ApdlTxt(3) = "MDIrOmc7Ni1GKXJ6dUglfiFDRyU2M3U8"
        ApdlTxt(4) = "MDNmTnldXWZHRVw3fFB6S0FMeQ=="
        ApdlTxt(5) = "MDRlQiUtRks="
        ApdlTxt(6) = "MDVcfH0sKXIt"
        ApdlTxt(7) = "L0RFQ1JZUFQ="

        For i = 1 To 7
            Txt = ApdlTxt(i)
            ' Each result gets CR LF appended, so the returned text ends with a line break.
            cont = cont & ModuleSub.ApdlPass(Txt) & Chr(13) & Chr(10)
        Next i
        N2mac = cont
    End Function



End Module
