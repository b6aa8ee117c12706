''' <summary>
''' Builds an eight-line macro by decoding each encoded entry through ApdlPass and appending CRLF in
''' index order. Only index 3 separates it from ModuleLeg_2N.
''' </summary>
Module Moduleleg_all
    '全部主管验算.查询结果写入
    Public Function leg_allmac() As String
        Dim str As String = ""
        Dim strall(10) As String
        strall(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        strall(2) = "MDF3KEB1WTs="
        ' The only entry not shared with ModuleLeg_2N; the other seven entries are identical.
        strall(3) = "MDIrOmc7Ni1GKXJ6dUglfiEjOFQ="
        strall(4) = "MDMqdUh9REtM"
        strall(5) = "MDR4Qm8mRi8vJVoyJWghQ0clfSFxWzF4YXg/c21oa2NSMmgmYA=="
        strall(6) = "MDVuVmRtYE9DLXJFP0x8VnN2JA=="
        strall(7) = "MDZtLTUwL0c="
        strall(8) = "MDdHLiJzJVpD"

        strall(9) = "L0RFQ1JZUFQ="

        For i = 1 To 9
            str = str & ApdlPass(strall(i)) & vbCrLf
        Next
        Return str
    End Function
End Module
