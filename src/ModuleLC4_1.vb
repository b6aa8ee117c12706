''' <summary>
''' Builds one multi-line text block from a fixed table of 68 encoded strings. Each entry is passed
''' through ApdlPass in index order, and each result is appended with a carriage return and line
''' feed after it. The module keeps no state, so every call rebuilds the whole text, and the order
''' of the table entries sets the order of the output lines.
''' </summary>
Module ModuleLC4_1
    ''' <summary>
    ''' Returns the assembled text with one line per table entry, 68 in all. Because every line gets
    ''' its own line break, the returned text also ends with a CRLF.
    ''' </summary>
    Public Function LC4_1mac() As String
        'laodcom4处理批处理段
        LC4_1mac = Nothing

        ' The upper bound 69 gives slots 0 through 69; only slots 1 to 68 are filled and read by
        ' the loop below.
        Dim macro(69) As String
        ' Entries are numbered from 1 so the loop index matches the array index; if entries are
        ' added or removed, the loop bound below must change with them.
        macro(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        macro(2) = "MDF7Jyh4OH4zV1QxT3o="
        macro(3) = "MDJkbGF9R2hu"
        macro(4) = "MDN3USRHaisyNkF6NCYp"
        macro(5) = "MDRSRnMoflgz"
        macro(6) = "MDV9fSgrNEBH"
        macro(7) = "MDZxLSEmdlR5"
        macro(8) = "MDdYWg=="
        macro(9) = "MDgiJnEi"
        macro(10) = "MDlKU2kwfTA="
        macro(11) = "MEEyXj1uSTg+NVNQenw/Tzw="
        macro(12) = "MEJjPnBFNTZELGV2eQ=="
        macro(13) = "MENqVyN4fXoqTlRXcDRyQzd3Uy4lZkRGe2dAJlh+cmBUU2lyRiVoITk4ZmItV3EiTFdTWXEk"
        macro(14) = "MEROJnsifS1RV1pzN3VGOnpWMShpR0l+akMpWyN1Yw=="
        macro(15) = "MEVcY25lLFVb"
        macro(16) = "MEZRaFdsUD9ZVHlNRSd5ektaMWxJZ04qKCE9SSt8VFVZMA=="
        macro(17) = "MTA1Mg=="
        macro(18) = "MTF6RGl2WVh6Wg=="
        macro(19) = "MTIqaG95cmkwZ1A9alFA"
        macro(20) = "MTNObnI0NklfWzJ2WEQi"
        macro(21) = "MTRUcS1WdHhTPWxjPm0="
        macro(22) = "MTVXLE82RWw1d0daIUw="
        macro(23) = "MTZwTi9lOU5vUj49XU8="
        macro(24) = "MTc0Ll5ZeSpKSSFdb0wy"
        macro(25) = "MThybFJDVWNBLF1qNCxbKFVmWkhR"
        macro(26) = "MTlDUTh2MFokaF9SIkcoWic="
        macro(27) = "MUE3M3JRJz1gajY+WS5aInk="
        macro(28) = "MUJ3bU1IaHliQSJ1P2EidGc="
        macro(29) = "MUNTV0AyRns5LVlbcSdwZ1NVMzlx"
        macro(30) = "MUQuTiNuSFIlZD8vOXpeW1JrO2NaKCJgVT0tVQ=="
        macro(31) = "MUUlMV9wfT5cSnFVLWlSWmh0bUI/Rw=="
        macro(32) = "MUZmbWFHaXVCfDktKyV8a3k="
        macro(33) = "MjA7XCIoZEwlSnRILT1CdiRwTlo7Omhp"
        macro(34) = "MjFGNyhjKFNVMCZtdyI3YX5qS1BQKn0vY3MuTkhxdDxKeiZfOTZOL0dlcw=="
        macro(35) = "MjJyfVhhN19YdjsxIU8vcEFreH1MckM/SmoldllZJ0gwU1F6ezNMTyZRY18vRX1LIShwIWx5bic="
        macro(36) = "MjNnaUEkIm03cHckOF1IJXo3PmhoL15wJGJHc3g8XiReUiQ="
        macro(37) = "MjRAT3NKdFsrby8tajwtPDQ2bmQzWXghTld1dkA="
        macro(38) = "MjUmIzs+Yk8qJzhfSSFEVDNkay9dcylLQydtb2RFaHguJDNrdTc="
        macro(39) = "MjZYSS8sVk5AMGo+LjhcU2FgN1l3JFNAcSo1fT1zXEo2PWJ9O3M="
        macro(40) = "Mjd+PXt+VWRJYkkjRVBbI10rYnMoTkhudFBDVmtnLlJObXRDdyk="
        macro(41) = "MjhyK299a217QS46XU8rfShVfSRSQ3ZxPF4nU0k="
        macro(42) = "MjlgfW41dEFaJkVSXH0nSFJvKE5IcXk5SjdWR3l9S2d9PjA0b0JhUWQpKUBOJlg/YWZRMw=="
        macro(43) = "MkFUfCY+SH4/PV1RLHlQcmx+UkN3dEFHI2VJdyM3enlEekRzLmhUWDguN0o6Szt1U1E="
        macro(44) = "MkJTNC9wJ2NWVVwhKER6LntKR3F7PE9+UVkrMztmLj8hMCUyVGNdJD0xViZYQWFmVA=="
        macro(45) = "MkNpPWFPanpuVCx7UW42PUc/dXRESihORSsjOWp4Uns3b0JYT2wpKUBLLERPaFJgKSk="
        macro(46) = "MkRyb0A0IzRtJChGeypFZzxteDxTI1ZCdTM7aHw+MDF0LmhTWDguLF4nSzt1V0w8KXU="
        macro(47) = "MkVGTiVLOzM9flFwNzlvXGpwQEotUUpyfUtqekJ6RHw7VGNcJD0xSjpFQGFmUCg4bA=="
        macro(48) = "MkZ6fjx9cnxJaW1OaTl4W1MhLjFlK0xlbDtgI2UufDBgVFZ+bWEyW3crYkN6eSFnalkhK1cz"
        macro(49) = "MzB+Nw=="
        macro(50) = "MzFKVU9oO287cylOZzkvY0o3Smk7QzA="
        macro(51) = "MzJwekpN"
        macro(52) = "MzNOfA=="
        macro(53) = "MzRdZTBadCVPRHJ1PUskUkZ2fjhneT97MXAvVVBZJQ=="
        macro(54) = "MzU7bztc"
        macro(55) = "MzZmQmJrTkc="
        macro(56) = "MzduLD1uQ3JRJSVgOkV5fXJOTypZeF4u"
        macro(57) = "MzgpOA=="
        macro(58) = "Mzl3T0RydT1LJFJGdn44Z3k/ezFwL1VQWSUqLUsnRQ=="
        macro(59) = "M0EnLGBdPE4="
        macro(60) = "M0J4Wk98SmpRJ1pWN1Z4P2RzVy4+NEA="
        macro(61) = "M0MrKzwhYzNFLD9XZg=="
        macro(62) = "M0RLfCxq"
        macro(63) = "M0VQXg=="
        macro(64) = "M0YjakAudSM="
        macro(65) = "NDBYOn5XfX5mWiNTMF4uVTk9ail0L2w="
        macro(66) = "NDFpWnVUd0h4ZUlRMg=="
        macro(67) = "NDJ6V19+"
        macro(68) = "L0RFQ1JZUFQ="
        ' Walks the table in ascending order. For example, after i = 2 the result holds the
        ' processed entry 1, CRLF, the processed entry 2, CRLF.
        For i = 1 To 68
            ' Chr(13) and Chr(10) are carriage return and line feed. Strings are immutable, so
            ' each & builds a new, longer string.
            LC4_1mac = LC4_1mac & ApdlPass(macro(i)) & Chr(13) & Chr(10)
        Next i
    End Function
End Module
