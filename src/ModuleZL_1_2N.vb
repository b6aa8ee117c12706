''' <summary>
''' Builds one multi-line text block from ninety-two fixed encoded entries. Each entry goes through
''' ApdlPass, and the results are joined in index order with a vbCrLf after each. It takes no input
''' and keeps no state between calls, so every call rebuilds the same text from scratch. ZLpathmac,
''' windmac and wind2mac follow the same pattern and differ only in how many entries they hold and
''' what those entries contain.
''' </summary>
Module ModuleZL_1_2N
    ''' <summary>
    ''' The caller gets one line per entry, and each line ends in vbCrLf, so the string ends with a
    ''' trailing line break.
    ''' </summary>
    Function ZL_1_2Nmac() As String
        ' Declared with upper bound 93. The entries sit at indices 1 through 92, which is the
        ' range the loop below walks.
        Dim varArray(93) As String

        ' This entry is the same string that opens ZLpathmac, windmac and wind2mac. The entry at
        ' index 92 is likewise shared by all four, so every generated block starts and ends with
        ' the same pair of lines.
        varArray(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        varArray(2) = "MDE1PU8sVzRCREUtQXNXI3h9eipOVFdwNHJD"
        varArray(3) = "MDJ5MHA4"
        varArray(4) = "MDNUZTtveS4="
        varArray(5) = "MDQxIU9oZmpXQz1yTDlPNw=="
        varArray(6) = "MDVcWmpfazo="
        varArray(7) = "MDY5bWNuL2Q+dEk/RXwz"
        varArray(8) = "MDdHYW1EZzN2PEMhOFVwdg=="
        varArray(9) = "MDhEXElsOVk9NTw="
        varArray(10) = "MDlbQw=="
        varArray(11) = "MEEyIlk/bmQhQmE4LVlMa14="
        varArray(12) = "MEJXKw=="
        varArray(13) = "MENfPmstJX4wVQ=="
        varArray(14) = "MEQpTU9JND1VWl12"
        varArray(15) = "MEVKN1Q8RGFdY3Y5RG1sPQ=="
        varArray(16) = "MEYwNQ=="
        varArray(17) = "MTA1Mg=="
        varArray(18) = "MTFxKk5UV3A0ckM3d1MuJWZERntn"
        varArray(19) = "MTJFeFZeckN9"
        varArray(20) = "MTNpfll+NiI="
        varArray(21) = "MTR8WX42Kyd2XTY8"
        varArray(22) = "MTVtKA=="
        varArray(23) = "MTZVenR+J3laMC1DTw=="
        varArray(24) = "MTd3WkV9YUN9J21GTCFw"
        varArray(25) = "MThXKzlTMHJuaEtII2tGLF4meG1iXg=="
        varArray(26) = "MTlZTQ=="
        varArray(27) = "MUEud1MuJWZERntnQCZYfnJgVFNpcg=="
        varArray(28) = "MUIyJFBELF5ITTN1TlpQPjd8Vjs+e09qJztfJTlLWXckU091dA=="
        varArray(29) = "MUMhS0AsRlx9bkI8WjZ0KXEqNDxIO2o3O05oeC9e"
        varArray(30) = "MUQlOHlXWTB6UzlrMydzZ2Z8J1k4ezRMS3l1QGomNQ=="
        varArray(31) = "MUVRMGlwNDNCLlo2dHZWaWsqSDtqLjtGaHEzWSkk"
        varArray(32) = "MUZdV1kwelM5azMnc2dmfCdZOHs0TEt5dUBqJjVfVA=="
        varArray(33) = "MjBxbDYyb09aI3liWg=="
        varArray(34) = "MjE1Y058YloidClxKik="
        varArray(35) = "MjJGL15BIjt0KXEqNDxITCdWYmBnK0ouPSRSQzgxb2g7VEt3Izc="
        varArray(36) = "MjNeUzlrMydzZ2Z8J1k4ezRMS3l1QGomNV9UJCdNWw=="
        varArray(37) = "MjRsT3BNdHZqaSEqXDtx"
        varArray(38) = "MjV7azMnc2dmfCdZOHs0TEt5dUBqJjVfVCQnTVs0Yg=="
        varArray(39) = "MjYmSSx3VmkhKlw7fjdAOnx4Q20pOFNL"
        varArray(40) = "MjdMPXhrVSEqXDt+N09AaHhDbSk4Ykh+"
        varArray(41) = "MjgwJH19a3pILWotO10wfEhZeQ=="
        varArray(42) = "Mjl8c30mN0gtaig="
        varArray(43) = "MkFwcjUvaSdwI0I="
        varArray(44) = "MkIhJS9oQGpHRD82ZENZKSRT"
        varArray(45) = "MkNgJ1k4ezRMS3l1QGomNV9UJCdNWzRiVigwSHcrTw=="
        varArray(46) = "MkQwaE40I0E6bmQ4WThKZlxxeg=="
        varArray(47) = "MkViRDQ8XDpuZDk="
        varArray(48) = "MkZBKUtUW2hqL196"
        varArray(49) = "MzA2PGdiaCo4XkEkYkMndD14SyZtLX07Znw+ejBv"
        varArray(50) = "MzF2TEt5dUBqJjVfVCQnTVs0YlYoMEh3K08tQSI/ZQ=="
        varArray(51) = "MzJVWjEuL19zKk5NcTliYjxRSw=="
        varArray(52) = "MzNUJy5IenMqTkg="
        varArray(53) = "MzQkI1dyNiRUQ3o="
        varArray(54) = "MzUwUiU1OXJDN31Bdg=="
        varArray(55) = "MzZJeTxMTklxejxUI3RrLzg3bA=="
        varArray(56) = "MzdzMkxnZHF6PFA="
        varArray(57) = "MzgvQXZcNHRCSis="
        varArray(58) = "MzlOcW0zK2BKR1pKQw=="
        varArray(59) = "M0FDVCQnTVs0YlYoMEh3K08tQSI/ZWBpNTo9WzdVTA=="
        varArray(60) = "M0JdMz1kSilRS3UpNytAVjUwdQ=="
        varArray(61) = "M0MtM2RjRFFLdSg="
        varArray(62) = "M0QwWXI8ckV7fUM="
        varArray(63) = "M0VmYjxxXnVDQGtGPjAwJS5Z"
        varArray(64) = "M0Y/NGJWKDBIdytPLUEiP2VgaTU6PVs3VUxyY105NQ=="
        varArray(65) = "NDBOdVw+TF5meUN6NA=="
        varArray(66) = "NDFwcDs0YSF4UjBEJUJoVGQ="
        varArray(67) = "NDIyW2JxQng+ejF4Mlg="
        varArray(68) = "NDNBRk0zeFIwRCVCaGNi"
        varArray(69) = "NDRySHcrTy1BIj9lYGk1Oj1bN1VMcmNdOTV5NzVKZQ=="
        varArray(70) = "NDVMfkBTNzB2OFRjWDgpQEo6RE9hV1U="
        varArray(71) = "NDZbK08tQSI/ZWBpNTo9WzdVTHJjXTk1eTc1SmU1"
        varArray(72) = "NDc0XkNYbzRUV1guKU9wPl07aQ=="
        varArray(73) = "NDhYOVgqT1RVWCk="
        varArray(74) = "NDk2TTlHdU9eJDE="
        varArray(75) = "NEFKLlZtcFgqKTFP"
        varArray(76) = "NEIrS3xoeSQvLEsrSg=="
        varArray(77) = "NENYe2VtJE01T1JET3VmYDw4fC8="
        varArray(78) = "NERJYGk1Oj1bN1VMcmNdOTV5NzVKZTV+VGxFamxs"
        varArray(79) = "NEVxI0VKUmUmWVsj"
        varArray(80) = "NEZNIicqSCRCOV9QSiYiZiQiN1Iia0E="
        varArray(81) = "NTBEQlNnVF07a1xMPCR8JklUKTs2Q280bVtvbUtdLw=="
        varArray(82) = "NTFTTWNNYDt2cmw="
        varArray(83) = "NTJhLGYt"
        varArray(84) = "NTN1SltiMHlMKSloKg=="
        varArray(85) = "NTRxKn49LkwoJC9BV1U="
        varArray(86) = "NTVbYi52bD0kbSskP1QpbUhb"
        varArray(87) = "NTZySkE1KCg="
        varArray(88) = "NTd1Zg=="
        varArray(89) = "NThHSiYiZiQiN1Iia0FZMldZWWs1Wyh4cXMrcTxjKVMtNHRgNWt3RCo="
        varArray(90) = "NTluUUUhR0g5dkcnXA=="
        varArray(91) = "NUFKTSs9RV1UPS9cfA=="
        ' This must stay the highest filled index, because the loop stops at 92. An entry added
        ' above it is emitted only if the array size, the assignments and the loop bound are
        ' raised together.
        varArray(92) = "L0RFQ1JZUFQ="

        Dim i As Integer
        Dim apdlText As String
        ' Index order is output order: entry 1 becomes the first line and entry 92 the last.
        ' Moving an assignment changes where its line lands.
        For i = 1 To 92
            ' apdlText starts unassigned, and the & operator treats Nothing as an empty string.
            ' The first pass therefore yields just entry 1's result plus CRLF, and each later pass
            ' appends one more line. For example, after i = 2 the text holds two lines, each
            ' ending in CRLF.
            apdlText = apdlText & ApdlPass(varArray(i)) & vbCrLf
        Next

        ' Nothing trims the final vbCrLf, so 92 entries give 92 line breaks.
        ZL_1_2Nmac = apdlText
    End Function
End Module
