''' <summary>
''' Builds a seven-line macro by passing each encoded entry through ApdlPass and appending CRLF,
''' framed by the shared opening and closing entries.
''' </summary>
Module ModuleP_area
    '投影面积后处理宏程序
    Public Function P_areamac() As String
        Dim str As String = ""
        Dim strall(8) As String
        strall(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        strall(2) = "MDF3KEB1WTtJ"
        strall(3) = "MDJ0Omc7Ni1GKXJ6dUclQTxRU3ZXQ1d8dGpUTnxWJlIrMA=="
        strall(4) = "MDMqdUh9REo="
        strall(5) = "MDRjP3YpMA=="
        strall(6) = "MDVcfH0sKXIt"
        strall(7) = "L0RFQ1JZUFQ="
        ' The bound 7 matches the closing entry's index; slots 0 and 8 are never read.
        For i = 1 To 7
            str = str & ApdlPass(strall(i)) & vbCrLf
        Next
        Return str
    End Function
End Module
