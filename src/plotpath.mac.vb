''' <summary>
''' Builds a 31-line plotting macro by passing each entry through ApdlPass and appending CRLF.
''' Unlike the other tables, it has no shared opening or closing entry. Three blocks use the same
''' five entries, and only their first line differs.
''' </summary>
Module Moduleplotpath
    '程序自动生成画三根杆
    Function plotpathmac() As String '画线
        Dim str As String = ""
        Dim strall(32) As String
        strall(1) = "L3Bvc3Qx"
        strall(2) = "L0dSQVBISUNTLFBPV0VS"
        strall(3) = "L0RTQ0FMRSxBTEwsT0ZGIA=="
        strall(4) = "L0VGQUNFVCwxICAg"
        ' Empty entries still go through ApdlPass and still get a CRLF, so each one adds a line
        ' between the blocks.
        strall(5) = ""
        strall(6) = "UEFUSCxQQVRIMyA="
        strall(7) = "QVZQUklOLDAsICwg"
        strall(8) = "UERFRiwgLFMsSU5ULEFWRw=="
        strall(9) = "L1BCQyxQQVRILCAsMCAgIA=="
        strall(10) = "UExTRUNULFMsSU5ULCAsMA=="
        strall(11) = "UFJTRUNULCAsMA=="
        strall(12) = ""
        strall(13) = "UEFUSCxQQVRIMiAg"
        strall(14) = "QVZQUklOLDAsICwg"
        strall(15) = "UERFRiwgLFMsSU5ULEFWRw=="
        strall(16) = "L1BCQyxQQVRILCAsMCAgIA=="
        strall(17) = "UExTRUNULFMsSU5ULCAsMA=="
        strall(18) = "UFJTRUNULCAsMA=="
        strall(19) = ""
        strall(20) = "UEFUSCxQQVRIMSAg"
        strall(21) = "QVZQUklOLDAsICwg"
        strall(22) = "UERFRiwgLFMsSU5ULEFWRw=="
        strall(23) = "L1BCQyxQQVRILCAsMCAgIA=="
        strall(24) = "UExTRUNULFMsSU5ULCAsMA=="
        strall(25) = "UFJTRUNULCAsMA=="
        strall(26) = ""
        ' After the three blocks come the four closing entries, 27 to 30, followed by one last
        ' empty entry.
        strall(27) = "UExOU09MLCBTLElOVCwgMSwxLjA="
        strall(28) = "L1BCQyxQQVRILDEg"
        strall(29) = "L1JFUExPVCA="
        strall(30) = "L1BCQyxQQVRILDAg"
        strall(31) = ""


        ' The bound 31 includes the trailing empty entry at index 31; slot 32 is never assigned or
        ' read.
        For i = 1 To 31
            str = str & ApdlPass(strall(i)) & vbCrLf
        Next
        Return str
    End Function

End Module
