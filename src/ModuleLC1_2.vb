''' <summary>
''' Builds one block of text from 68 stored strings. Each string is passed in order through
''' ModuleSub.ApdlPass and ended with a carriage return and line feed. The result is returned as one
''' string. Apart from four entries, the table is the same as the one in ModuleLC1_1.
''' </summary>
Module ModuleLC1_2

    '*******************
    '静力荷载1命令-2
    '*******************
    Function LC1_2mac() As String
        Dim cont, Txt As String
        Dim i As Integer

        ' Slots 1..68 are used. Slots 0 and 69 stay Nothing and are never read by the loop.
        Dim ApdlTxt(69) As String
        ' This first entry and the last one at slot 68 are the same as in ModuleLC1_1.
        ApdlTxt(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        ApdlTxt(2) = "MDF7Jyh4OH4zV1QxT3o="
        ApdlTxt(3) = "MDJkbGF9R2h+"
        ApdlTxt(4) = "MDN3USRHaisyNUF6NCYp"
        ApdlTxt(5) = "MDRSRnMoflgz"
        ApdlTxt(6) = "MDV9fSgrNEBH"
        ApdlTxt(7) = "MDZxLSEmdlR5"
        ApdlTxt(8) = "MDdYWg=="
        ApdlTxt(9) = "MDgiJnEi"
        ApdlTxt(10) = "MDlKU2kwfTA="
        ApdlTxt(11) = "MEEyXj1uSTg+NVNQenw/Tzw="
        ApdlTxt(12) = "MEJjPnBFNTZELGV2eQ=="
        ' Entries 13, 14, 53 and 58 are shorter prefixes of the matching entries in ModuleLC1_1.
        ' All the other slots hold the same strings in the same positions.
        ApdlTxt(13) = "MENqVyN4fXoqTlRXcDRyQzd3Uy4lZkRGe2dAJlg="
        ApdlTxt(14) = "MEROJnsifS1RV1pzN3VGOnpWMShpR0l+akMp"
        ApdlTxt(15) = "MEVcY25lLFVb"
        ApdlTxt(16) = "MEZRaFdsUD9ZVHlNRSd5ektaMWxJZ04qKCE9SSt8VFVZMA=="
        ApdlTxt(17) = "MTA1Mg=="
        ApdlTxt(18) = "MTF6RGl2WVh6Wg=="
        ApdlTxt(19) = "MTIqaG95cmkwZ1A9alFA"
        ApdlTxt(20) = "MTNObnI0NklfWzJ2WEQi"
        ApdlTxt(21) = "MTRUcS1WdHhTPWxjPm0="
        ApdlTxt(22) = "MTVXLE82RWw1d0daIUw="
        ApdlTxt(23) = "MTZwTi9lOU5vUj49XU8="
        ApdlTxt(24) = "MTc0Ll5ZeSpKSSFdb0wy"
        ApdlTxt(25) = "MThybFJDVWNBLF1qNCxbKFVmWkhR"
        ApdlTxt(26) = "MTlDUTh2MFokaF9SIkcoWic="
        ApdlTxt(27) = "MUE3M3JRJz1gajY+WS5aInk="
        ApdlTxt(28) = "MUJ3bU1IaHliQSJ1P2EidGc="
        ApdlTxt(29) = "MUNTV0AyRns5LVlbcSdwZ1NVMzlx"
        ApdlTxt(30) = "MUQuTiNuSFIlZD8vOXpeW1JrO2NaKCJgVT0tVQ=="
        ApdlTxt(31) = "MUUlMV9wfT5cSnFVLWlSWmh0bUI/Rw=="
        ApdlTxt(32) = "MUZmbWFHaXVCfDktKyV8a3k="
        ApdlTxt(33) = "MjA7XCIoZEwlSnRILT1CdiRwTlo7Omhp"
        ApdlTxt(34) = "MjFGNyhjKFNVMCZtdyI3YX5qS1BQKn0vY3MuTkhxdDxKeiZfOTZOL0dlcw=="
        ApdlTxt(35) = "MjJyfVhhN19YdjsxIU8vcEFreH1MckM/SmoldllZJ0gwU1F6ezNMTyZRY18vRX1LIShwIWx5bic="
        ApdlTxt(36) = "MjNnaUEkIm03cHckOF1IJXo3PmhoL15wJGJHc3g8XiReUiQ="
        ApdlTxt(37) = "MjRAT3NKdFsrby8tajwtPDQ2bmQzWXghTld1dkA="
        ApdlTxt(38) = "MjUmIzs+Yk8qJzhfSSFEVDNkay9dcylLQydtb2RFaHguJDNrdTc="
        ApdlTxt(39) = "MjZYSS8sVk5AMGo+LjhcU2FgN1l3JFNAcSo1fT1zXEo2PWJ9O3M="
        ApdlTxt(40) = "Mjd+PXt+VWRJYkkjRVBbI10rYnMoTkhudFBDVmtnLlJObXRDdyk="
        ApdlTxt(41) = "MjhyK299a217QS46XU8rfShVfSRSQ3ZxPF4nU0k="
        ApdlTxt(42) = "MjlgfW41dEFaJkVSXH0nSFJvKE5IcXk5SjdWR3l9S2d9PjA0b0JhUWQpKUBOJlg/YWZRMw=="
        ApdlTxt(43) = "MkFUfCY+SH4/PV1RLHlQcmx+UkN3dEFHI2VJdyM3enlEekRzLmhUWDguN0o6Szt1U1E="
        ApdlTxt(44) = "MkJTNC9wJ2NWVVwhKER6LntKR3F7PE9+UVkrMztmLj8hMCUyVGNdJD0xViZYQWFmVA=="
        ApdlTxt(45) = "MkNpPWFPanpuVCx7UW42PUc/dXRESihORSsjOWp4Uns3b0JYT2wpKUBLLERPaFJgKSk="
        ApdlTxt(46) = "MkRyb0A0IzRtJChGeypFZzxteDxTI1ZCdTM7aHw+MDF0LmhTWDguLF4nSzt1V0w8KXU="
        ApdlTxt(47) = "MkVGTiVLOzM9flFwNzlvXGpwQEotUUpyfUtqekJ6RHw7VGNcJD0xSjpFQGFmUCg4bA=="
        ApdlTxt(48) = "MkZ6fjx9cnxJaW1OaTl4W1MhLjFlK0xlbDtgI2UufDBgVFZ+bWEyW3crYkN6eSFnalkhK1cz"
        ApdlTxt(49) = "MzB+Nw=="
        ApdlTxt(50) = "MzFKVU9oO287cylOZzkvY0o3Smk7QzA="
        ApdlTxt(51) = "MzJwekpN"
        ApdlTxt(52) = "MzNOfA=="
        ApdlTxt(53) = "MzRdZTBadCVPRHJ1PUskUkZ2fjhneT97MXAv"
        ApdlTxt(54) = "MzU7bztc"
        ApdlTxt(55) = "MzZmQmJrTkc="
        ApdlTxt(56) = "MzduLD1uQ3JRJSVgOkV5fXJOTypZeF4u"
        ApdlTxt(57) = "MzgpOA=="
        ApdlTxt(58) = "Mzl3T0RydT1LJFJGdn44Z3k/ezFwL1VQWQ=="
        ApdlTxt(59) = "M0EnLGBdPE4="
        ApdlTxt(60) = "M0J4Wk98SmpRJ1pWN1Z4P2RzVy4+NEA="
        ApdlTxt(61) = "M0MrKzwhYzNFLD9XZg=="
        ApdlTxt(62) = "M0RLfCxq"
        ApdlTxt(63) = "M0VQXg=="
        ApdlTxt(64) = "M0YjakAudSM="
        ApdlTxt(65) = "NDBYOn5XfX5mWiNTMF4uVTk9ail0L2w="
        ApdlTxt(66) = "NDFpWnVUd0h4ZUlRMg=="
        ApdlTxt(67) = "NDJ6V19+"
        ApdlTxt(68) = "L0RFQ1JZUFQ="

        ' The bound of 68 has to follow the last filled slot. Growing the table needs both a
        ' larger array and a larger bound.
        For i = 1 To 68
            Txt = ApdlTxt(i)
            ' Each converted entry becomes one CR LF-terminated line, in slot order. This order is
            ' the same as in LC1_1mac, so matching slots land on matching lines.
            cont = cont & ModuleSub.ApdlPass(Txt) & Chr(13) & Chr(10)
        Next
        ' The result always ends with a CR LF pair, and it holds 68 line breaks, one for each
        ' entry.
        LC1_2mac = cont
    End Function
End Module
