''' <summary>
''' Builds an eight-line macro by decoding each encoded entry through ApdlPass and appending CRLF in
''' index order. It differs from ModuleLeg_all only at index 3.
''' </summary>
Module Moduleleg_2N
    '底头2N
    Public Function leg_2Nmac() As String
        Dim str As String = ""
        Dim strall(10) As String
        strall(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        strall(2) = "MDF3KEB1WTs="
        ' This is the single entry that differs from the table in ModuleLeg_all.
        strall(3) = "MDIrOmc7Ni1GKXJ6dUglfiFDRyU2M3U8"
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
