''' <summary>
''' Builds the macro text for the 2N additional forces from 73 encoded entries, each decoded through
''' ApdlPass and joined with CRLF in index order. Apart from indices 3 and 4, the table is identical
''' to the one in ModulePT_2N. Edits to the shared lines therefore usually need to be repeated
''' there. It uses the same opening and closing entries as the other tables except plotpath. Each
''' call builds the text again from scratch.
''' </summary>
Module ModulePd_2N
    '写入2N结构附加力
    Public Function Pd_2Nmac() As String
        Dim str As String = ""
        ' The upper bound 74 leaves slot 0 and slot 74 empty; only 1 to 73 are used.
        Dim strall(74) As String
        strall(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        strall(2) = "MDF7Jyh4OH4zV1QxT3o="
        ' This entry differs from index 3 in ModulePT_2N.
        strall(3) = "MDJkbGF9R2h+"
        ' This entry differs from index 4 in ModulePT_2N; the rest of the table matches it entry
        ' for entry.
        strall(4) = "MDN3USRHaisyNUF6NCYp"
        strall(5) = "MDRSRnMoflgz"
        strall(6) = "MDV9fSgrNEBH"
        strall(7) = "MDZxLSEmdlR5"
        strall(8) = "MDdYWg=="
        strall(9) = "MDgiJnEi"
        strall(10) = "MDlKdihX"
        strall(11) = "MEEyXj1uSTg+NVNQenw/Tzw="
        strall(12) = "MEJjPnBFNTZELGV2eQ=="
        strall(13) = "MENqVyN4fXoqTlRXcDRyQzd3Uy4lZkRGe2dAJlh+cmBUU2lyRiVoITk4ZmItV3EiTFdTWXEk"
        strall(14) = "MEROJnsifS1RV1pzN3VGOnpWMShpR0l+akMpWyN1Yw=="
        strall(15) = "MEVcY25lLFVb"
        strall(16) = "MEZRaFdsUD9ZVHlNRSd5ektaMWxJZ04qKCE9SSt8VFVZMA=="
        strall(17) = "MTA1Mg=="
        strall(18) = "MTF6RGl2WVh6Wg=="
        strall(19) = "MTIqaG95cmkwZ1A9alFA"
        strall(20) = "MTNObnI0NklfWzJ2WEQi"
        strall(21) = "MTRUcS1WdHhTPWxjPm0="
        strall(22) = "MTVXLE82RWw1d0daIUw="
        strall(23) = "MTZwTi9lOU5vUj49XU8="
        strall(24) = "MTc0Ll5ZeSpKSSFdb0wy"
        strall(25) = "MThybFJDVWNBLF1qNCxbKFVmWkhR"
        strall(26) = "MTlDUTh2MFokaF9SIkcoWic="
        strall(27) = "MUE3M3JRJz1gajY+WS5aInk="
        strall(28) = "MUJ3bU1IaHliQSJ1P2EidGc="
        strall(29) = "MUNTV0AyRns5LVlbcSdwZ1NVMzlx"
        strall(30) = "MUQuTiNuSFIlZD8vOXpeW1JrO2NaKCJgVT0tVQ=="
        strall(31) = "MUUlMV9wfT5cSnFVLWlSWmh0bUI/Rw=="
        strall(32) = "MUZmbWFHaXVCfDktKyV8a3k="
        strall(33) = "MjA7XCIoZEwlSnRILT1CdiRwTlo7Omhp"
        strall(34) = "MjFGNyhjKFNVMCZtdyI3YX5qS1BQKn0vY3MuTkhxdDxKeiZfOTZOL0dlcw=="
        strall(35) = "MjJyfVhhN19YdjsxIU8vcEFreH1MckM/SmoldllZJ0gwU1F6ezNMTyZRY18vRX1LIShwIWx5bic="
        strall(36) = "MjNnaUEkIm03cHckOF1IJXo3PmhoL15wJGJHc3g8XiReUiQ="
        strall(37) = "MjRAT3NKdFsrby8tajwtPDQ2bmQzWXghTld1dkA="
        strall(38) = "MjUmIzs+Yk8qJzhfSSFEVDNkay9dcylLQydtb2RFaHguJDNrdTc="
        strall(39) = "MjZYSS8sVk5AMGo+LjhcU2FgN1l3JFNAcSo1fT1zXEo2PWJ9O3M="
        strall(40) = "Mjd+PXt+VWRJYkkjRVBbI10rYnMoTkhudFBDVmtnLlJObXRDdyk="
        strall(41) = "MjhyK299a217QS46XU8rfShVfSRSQ3ZxPF4nU0k="
        strall(42) = "MjlgfW41dEFaJkVSXH0nSFJvKE5IcXk5SjdWR3l9S2d9PjA0b0JhUWQpKUBOJlg/YWZRMw=="
        strall(43) = "MkFUfCY+SH4/PV1RLHlQcmx+UkN3dEFHI2VJdyM3enlEekRzLmhUWDguN0o6Szt1U1E="
        strall(44) = "MkJTNC9wJ2NWVVwhKER6LntKR3F7PE9+UVkrMztmLj8hMCUyVGNdJD0xViZYQWFmVA=="
        strall(45) = "MkNpPWFPanpuVCx7UW42PUc/dXRESihORSsjOWp4Uns3b0JYT2wpKUBLLERPaFJgKSk="
        strall(46) = "MkRyb0A0IzRtJChGeypFZzxteDxTI1ZCdTM7aHw+MDF0LmhTWDguLF4nSzt1V0w8KXU="
        strall(47) = "MkVGTiVLOzM9flFwNzlvXGpwQEotUUpyfUtqekJ6RHw7VGNcJD0xSjpFQGFmUCg4bA=="
        strall(48) = "MkZ6fjx9cnxJaW1OaTl4W1MhLjFlK0xlbDtgI2UufDBgVFZ+bWEyW3crYkN6eSFnalkhK1cz"
        strall(49) = "MzB+Nw=="
        strall(50) = "MzFKVU9oO287cylOZzkvY0o3Smk7QzA="
        strall(51) = "MzJwekpN"
        strall(52) = "MzNOfA=="
        strall(53) = "MzRdZTBadCVPRHJ1PUskUkZ2fjhneT97MXAvVVBZJQ=="
        strall(54) = "MzU7bztc"
        strall(55) = "MzZmQmJrTkc="
        strall(56) = "MzduLD1uQ3JRJSVgOkV5fXJOTypZeF4u"
        strall(57) = "MzgpOA=="
        strall(58) = "Mzl3T0RydT1LJFJGdn44Z3k/ezFwL1VQWSUqLUsnRQ=="
        strall(59) = "M0EnLGBdPE4="
        strall(60) = "M0J4Wk98SmpRJ1pWN1Z4P2RzVy4+NEA="
        strall(61) = "M0MrKzwhYzNFLD9XZg=="
        strall(62) = "M0RLfCxq"
        strall(63) = "M0VQXg=="
        strall(64) = "M0YjakAudSQ="
        strall(65) = "NDBYOn5XfX5mWiNTMF4ueWotQkEvUA=="
        strall(66) = "NDFpWnVUd0h4ZUlRMg=="
        strall(67) = "NDJ6V19+"
        strall(68) = "NDMrMw=="
        strall(69) = "NDRWflVhPn4="
        strall(70) = "NDVsT1N+endvbjkoWHEpLTRpLDtLNzQ="
        strall(71) = "NDZ+Lz5RcFEue3x5RQ=="
        strall(72) = "NDdPflx3"
        ' Closing entry; it must remain the last index that the loop reaches.
        strall(73) = "L0RFQ1JZUFQ="

        ' The bound 73 must move together with the closing entry if lines are added or removed;
        ' otherwise Nothing slots are passed on or the closing line is lost.
        For i = 1 To 73
            str = str & ApdlPass(strall(i)) & vbCrLf
        Next
        ' The result ends with CRLF after the closing line, because every entry gets its own line
        ' break.
        Return str

    End Function
End Module
