''' <summary>
''' Holds the stored script for load case 2_2. Entries 1 to 13 are identical to the 2_1 script, and
''' later entries partly match it. A line shared by both must be edited in both modules.
''' </summary>
Module ModuleLC2_2
    ''' <summary>
    ''' Returns the decoded script as one string, one stored entry per line, in index order. This
    ''' list runs one entry longer than the 2_1 script.
    ''' </summary>
    Public Function LC2_2mac() As String
        Dim macroText As String
        Dim lineIndex As Integer
        ' Entries go in slots 1 to 130. The upper bound must stay at least as large as the highest
        ' index the loop reads.
        Dim strrr(0 To 131) As String
        ' Entry 1 is the same in both scripts. A change to it belongs in both functions.
        strrr(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        strrr(2) = "MDF7Jyh4OH4zV1QxT3o="
        strrr(3) = "MDJkbGF9R2h+"
        strrr(4) = "MDN3USRHaisyNUF6NCYp"
        strrr(5) = "MDRSRnMoflg0RXlXUFljVkU3Qld3b3VP"
        strrr(6) = "MDV9fSgrNEBqWT5wNWZoKlUxWnw="
        strrr(7) = "MDZxLSEmdlR5"
        strrr(8) = "MDdYWg=="
        strrr(9) = "MDgiJnEi"
        strrr(10) = "MDlKU2kwfTA="
        strrr(11) = "MEEyXj1uSTg+NVNQenw/Tzw="
        strrr(12) = "MEJjPnBFNTZELGV2eQ=="
        strrr(13) = "MENqVyN4fXoqTlRXcDRyQzd3Uy4lZkRGe2dAJlh+cmBUU2lyRiVoITk4ZmItV3EiTFdTWXEk"
        strrr(14) = "MEROJnsifS1RV1pzN3VGOnpWMShpR0l+akMp"
        strrr(15) = "MEVcY25lLFVb"
        strrr(16) = "MEZRaFdsUD9ZVHlNRSd5ektaMWxJZ04qKCE9SSt8VFVZMA=="
        strrr(17) = "MTA1Mg=="
        strrr(18) = "MTF6RGl2WVh6Wg=="
        strrr(19) = "MTIqaG95cmkwZ1A9alFA"
        strrr(20) = "MTNObnI0NklfWzJ2WEQi"
        strrr(21) = "MTRUcS1WdHhTPWxjPm0="
        strrr(22) = "MTVXLE82RWw1d0daIUw="
        strrr(23) = "MTZwTi9lOU5vUj49XU8="
        strrr(24) = "MTc0Ll5ZeSpKSSFdb0wy"
        strrr(25) = "MThybFJDVWNBLF1qNCxbKFVmWkhR"
        strrr(26) = "MTlDUTh2MFokaF9SIkcoWic="
        strrr(27) = "MUE3M3JRJz1gajY+WS5aInk="
        strrr(28) = "MUJ3bU1IaHliQSJ1P2EidGc="
        strrr(29) = "MUNTV0AyRns5LVlbcSdwZ1NVMzlx"
        strrr(30) = "MUQuTiNuSFIlZD8vOXpeW1JrO2NaKCJgVT0tVQ=="
        strrr(31) = "MUUlMV9wfT5cSnFVLWlSWmh0bUI/Rw=="
        strrr(32) = "MUZmbWFHaXVCfDktKyV8a3k="
        strrr(33) = "MjA7XCIoZEwlSnRILT1CdiRwTlo7Omhp"
        strrr(34) = "MjFGNyhjKFNVMCZtdyI3YX5qS1BQKn0vY3MuTkhxdDxKeiZfOTZOL0dlcw=="
        strrr(35) = "MjJyfVhhN19YdjsxIU8vcEFreH1MckM/SmoldllZJ0gwU1F6ezNMTyZRY18vRX1LIShwIWx5bic="
        strrr(36) = "MjNnaUEkIm03cHckOF1IJXo3PmhoL15wJGJHc3g8XiReUiQ="
        strrr(37) = "MjRAT3NKdFsrby8tajwtPDQ2bmQzWXghTld1dkA="
        strrr(38) = "MjUmIzs+Yk8qJzhfSSFEVDNkay9dcylLQydtb2RFaHguJDNrdTc="
        strrr(39) = "MjZYSS8sVk5AMGo+LjhcU2FgN1l3JFNAcSo1fT1zXEo2PWJ9O3M="
        strrr(40) = "Mjd+PXt+VWRJYkkjRVBbI10rYnMoTkhudFBDVmtnLlJObXRDdyk="
        strrr(41) = "MjhyK299a217QS46XU8rfShVfSRSQ3ZxPF4nU0k="
        strrr(42) = "MjlgfW41dEFaJkVSXH0nSFJvKE5IcXk5SjdWR3l9S2d9PjA0b0JhUWQpKUBOJlg/YWZRMw=="
        strrr(43) = "MkFUfCY+SH4/PV1RLHlQcmx+UkN3dEFHI2VJdyM3enlEekRzLmhUWDguN0o6Szt1U1E="
        strrr(44) = "MkJTNC9wJ2NWVVwhKER6LntKR3F7PE9+UVkrMztmLj8hMCUyVGNdJD0xViZYQWFmVA=="
        strrr(45) = "MkNpPWFPanpuVCx7UW42PUc/dXRESihORSsjOWp4Uns3b0JYT2wpKUBLLERPaFJgKSk="
        strrr(46) = "MkRyb0A0IzRtJChGeypFZzxteDxTI1ZCdTM7aHw+MDF0LmhTWDguLF4nSzt1V0w8KXU="
        strrr(47) = "MkVGTiVLOzM9flFwNzlvXGpwQEotUUpyfUtqekJ6RHw7VGNcJD0xSjpFQGFmUCg4bA=="
        strrr(48) = "MkZ6fjx9cnxJaW1OaTl4W1MhLjFlK0xlbDtgI2UufDBgVFZ+bWEyW3crYkN6eSFnalkhK1cz"
        strrr(49) = "MzB+Nw=="
        strrr(50) = "MzFKVU9oO287cylOZzkvY0o3Smk7QzA="
        strrr(51) = "MzJwekpN"
        strrr(52) = "MzNOfA=="
        strrr(53) = "MzRdZTBadCVPRHJ1PUskUkZ2fjhneT97MQ=="
        strrr(54) = "MzU9dkhcJFNI"
        strrr(55) = "MzZII3MqTkh6fA=="
        strrr(56) = "MzchcylOV3EqPF4jZUUrfUtm"
        strrr(57) = "Mzg7RXFpLHRBJSRaRSt9S2YuPg=="
        strrr(58) = "MzllNENLT34zI1dFelg4a34="
        strrr(59) = "M0FiVw=="
        strrr(60) = "M0IySFh3LFxiS3NUfkVcOkpYRFRXVVtJRF9xTEE6ODsran44TldhV0kqdiRaVg=="
        strrr(61) = "M0MnKg=="
        strrr(62) = "M0RLJSVjUS51X3o/eC16NXsyVXRzV0dETSxDKjg2KWhdaCswPQ=="
        strrr(63) = "M0V+I2A5fFdYSDZCcT4zdQ=="
        strrr(64) = "M0ZIWzZFVH09Zlx1WXZIbi8="
        strrr(65) = "NDBgLSdMWkhJXXZ2bW80UQ=="
        strrr(66) = "NDFPJFF9dEJac1cwKlNUU1hsZWUu"
        strrr(67) = "NDJ6Xlh3Zk8+XHNILkNPXTAtLSkkaVY2cGQrKmgrMD1VYWtodmd3c15zNiRFTzMvMHk/VGA5anZR"
        strrr(68) = "NDNzWHdPUw=="
        strrr(69) = "NDRUfkFaPlEwUXEtT0ckLjhOJyM5KG0hRjxrLCMoK2ZKJTY0XmdfbnRbTzdINUV2RGRQcGJUMGU9"
        strrr(70) = "NDU1QVx2WWo="
        strrr(71) = "NDZkUyJUaFQ="
        strrr(72) = "NDdPJ1Vwb3RUMT1bKXhKS19uKnhLTT89TiUjOWptaHZnIiNaNFIyUnldWnM="
        strrr(73) = "NDhSMA=="
        strrr(74) = "NDk+VzFDVHZYKQ=="
        strrr(75) = "NEFEJQ=="
        strrr(76) = "NEI5W3hoWDg9QFA="
        strrr(77) = "NENPaXdYOD1AXjpYT2c="
        strrr(78) = "NER6aG1EKUBeOlhPdWZR"
        strrr(79) = "NEVoIVFQLF46WE91ZmAs"
        strrr(80) = "NEYiS0VBbiZkWCVr"
        strrr(81) = "NTA9UFVwQEQ/"
        strrr(82) = "NTE9QA=="
        strrr(83) = "NTJFcT9kOypSdFVIIyYkPw=="
        strrr(84) = "NTMjbTMkYVY="
        strrr(85) = "NTRNXlRhKS5oJHEmSF9tS21XW1hGOj9HN2IqMHM="
        strrr(86) = "NTV5e0M7"
        strrr(87) = "NTZPdQ=="
        strrr(88) = "NTdWU00pJWknJTpVJW5EXDVaXFxuOF4rew=="
        strrr(89) = "NTgrNXVraCsp"
        strrr(90) = "NTllUCRvJilCXA=="
        strrr(91) = "NUE8OA=="
        strrr(92) = "NUJZUV9kOT0kTyg0NEhbX21ceF06LXgzdC08bTJvbw=="
        strrr(93) = "NUNMXWEhLWRIVCtcLn1ecw=="
        strrr(94) = "NUQkXHxUYW1IW3YyOkNGdzgrIQ=="
        strrr(95) = "NUVZIi9kbXhbdD40W1w3WWd7eHIrOlk6SW0uWzM3VSd8TCthLkwjbnM1fkNBKGkrOEgoWCpFQi0xfXhkZ24hc3VB"
        strrr(96) = "NUY3L2ZHe0A="
        strrr(97) = "NjAra0glW2lZPUBGN0wqISF5LjpZOkltMjx1UWxRVihlclx0Sg=="
        strrr(98) = "NjFZVnw9NEFbPVJuXXZ6OjJgPGRkUHBiXndMelV5a0dHfjBFU1VoTGMubSw="
        strrr(99) = "NjJELDZ0WUNbT3o2KmpzeS14Smk="
        strrr(100) = "NjNXbw=="
        strrr(101) = "NjR9W3lwWzY3Yg=="
        strrr(102) = "NjVIbQ=="
        strrr(103) = "NjYjKiEoN3E+MHo="
        strrr(104) = "Njd8cDc3cT4wKStBKUQ="
        strrr(105) = "NjgjKEx9KjApK0EpUnkw"
        strrr(106) = "NjkoXixReikrQSlSeT9Z"
        strrr(107) = "NkFfJkYxOXVNMmB+"
        strrr(108) = "NkJ2UUU7MS13"
        strrr(109) = "NkM+MA=="
        strrr(110) = "NkQ1PDBNc2VlUyRTT3ZiPg=="
        strrr(111) = "NkVMXnpcPmk="
        strrr(112) = "NkY+Ry4+PGs3Lz92KF0oQkZAcntRKnEnNThkWCpFcw=="
        strrr(113) = "NzBiVX5O"
        strrr(114) = "NzEpUg=="
        strrr(115) = "NzIzZixWMDd3Yzhuekctc1hpRy87NiVlRStFb2Qr"
        strrr(116) = "NzM8azd2"
        strrr(117) = "NzRiPnx9dmY="
        strrr(118) = "NzVqRk84YjhKYiFpW1dsRmkiam5DLndE"
        strrr(119) = "NzZDSg=="
        strrr(120) = "Nzcrd2M4bnpHLXNYaUcvOzYlZUUrRW9kK28="
        strrr(121) = "NzhPSyZWeUo="
        strrr(122) = "Nzk5fkhbRnNyOU19Lio1JU4pcERYSHA="
        strrr(123) = "N0FPJHl7bFRXfWZOOg=="
        strrr(124) = "N0JEWyhz"
        strrr(125) = "N0MvWg=="
        strrr(126) = "N0R9c2FAaEo="
        strrr(127) = "N0VhWzJKRnU6dWc9RHdEb01tVllNbVU="
        strrr(128) = "N0YsbGh7bno1SzNlSw=="
        strrr(129) = "ODAuSih1"
        ' Closing entry, identical to the last entry of the 2_1 script. Its index must equal the
        ' loop's upper bound, or it is dropped from the output or an unset slot is read.
        strrr(130) = "L0RFQ1JZUFQ="

        ' The loop starts at 1, so slot 0 never reaches the output. This bound is 130, not 129 as
        ' in the 2_1 script. Each bound must follow its own array after any edit.
        For lineIndex = 1 To 130
            ' macroText starts as Nothing and joins as an empty string on the first pass. Every
            ' line, the last included, gets CR LF, so the text ends with a line break.
            macroText = macroText & ApdlPass(strrr(lineIndex)) & vbCr & vbLf
        Next lineIndex
        ' Returned as built. Writing it to a file is left to the caller.
        Return macroText
    End Function


End Module
