Module ModuleTBUZpath2
    ''' <summary>
    ''' Builds the second macro the same way, from 60 entries joined in order.
    ''' </summary>
    Public Function TBUZpath2mac() As String
        Dim strOut As String
        Dim i As Integer
        ' Slot 0 is never read. Adding a line means renumbering the later entries and raising the
        ' loop bound.
        Dim a(61) As String
        ' This entry and the one at 60 match the first and last entries of the other macro, so
        ' they stay the opening and closing lines.
        a(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        a(2) = "MDF6fDVr"
        a(3) = "MDJCN3Q0ek8="
        a(4) = "MDN8UnBdcW1HMEh1XQ=="
        a(5) = "MDR5P3wpRmxKdjVxKCI="
        a(6) = "MDVwXW9qZ0RDel4qeiV8MVBbWQ=="
        a(7) = "MDZKWA=="
        a(8) = "MDd+JSts"
        a(9) = "MDhJLXIsX14="
        a(10) = "MDl+djJeWSohJg=="
        a(11) = "MEFzaVRAYC1GOV93fA=="
        a(12) = "MEIpPThzZDJMVCV8WkJeSW0="
        a(13) = "MENbRyotZURpNzNaWFxTNSN8WzNrMCUvWmcoTjlwXg=="
        a(14) = "MEQ/cyEyQ0clclhYXFM1I3cuc25kezFcTT5sIl9kTFlbblpuZFFeODc="
        a(15) = "MEVnXmpfMWE6PkxvcCsnflU0J042TXo="
        a(16) = "MEZgR2FxLWd+L2k9azhAcGNP"
        a(17) = "MTBlZmgrQDAla00qInVRdE1HLSV7Z0gnQEhZSTNTaXpJazJgKyRmYjVWdn5UQVc8eTFeTys9YnxDdTs="
        a(18) = "MTFieFZnPzp5WyI3Ujp3I04wJlhTdyU="
        a(19) = "MTJwQFxqOVFJYThfe3NsRUQxXE0+bEReT0wtUg=="
        a(20) = "MTM0OkRVPCcpfFMwLGtWTEgjaSh2YH0="
        a(21) = "MTRqbQ=="
        a(22) = "MTVzNF0+RT95WzAs"
        a(23) = "MTYuUz5eWnlbMGlMMSsk"
        a(24) = "MTdQM21SPFU2J0wqM2Bv"
        a(25) = "MTg6WmE3VXRcUiRNfW9CL14iemZW"
        a(26) = "MTlpXTB9TCcuT01LaUc="
        a(27) = "MUFNLw=="
        a(28) = "MUJfQzc4TmwnZEZDbCJfZExZW25abmRRXjl+MEN9Qw=="
        a(29) = "MUM7fS55LG5cWSwmM2VdXi0+SlhEazJgKyRrajI/O2E1fm5x"
        a(30) = "MUR0dW9XbTo+Xg=="
        a(31) = "MUVpTDErJnomazRbcEhEXGtaNy5qZytBZQ=="
        a(32) = "MUZONFAwT2hrQV1yOzs+Z1oyY0VrcDc="
        a(33) = "MjAsNyd6KE4/Z1FgPzRPcC5vSFwlb2U="
        a(34) = "MjEubXFTTXVVMg=="
        a(35) = "MjJhTS1pYjNYRzAwZ1o2L2pnKkJoSn1hcA=="
        a(36) = "MjN9Vg=="
        a(37) = "MjRcSCNKdGhWW2t5"
        a(38) = "MjVCd0ovJVZba1gscE0q"
        a(39) = "MjZ0Pz57d1VxdCxpVWRD"
        a(40) = "MjdGKyxyVVFLMmNwI0E6b2gvX3ck"
        a(41) = "Mjg6KGt9KXRsMG9POz8="
        a(42) = "Mjl2ag=="
        a(43) = "MkFAM0ZefThBanh8ZCtKLionNGlWW3dH"
        a(44) = "MkJpIQ=="
        a(45) = "MkNRYlE4UEl4IUViZj5cfjghTF5xRw=="
        a(46) = "MkRaODB7SFZtJmVzIVJpK0FaU35Gay9+X1Q0"
        a(47) = "MkUsaVVkREtMSWc0b2g8THF4PDBxWkI="
        a(48) = "MkZrWC1MfjBJdDZxWzMsbV54JWsoQg=="
        a(49) = "MzBQcUVLLyFidXRodChYUTozYDVBX1twUE87"
        a(50) = "MzFlfSVLbkA9WFwpP1diRkonUStlKTQ="
        a(51) = "MzJPTg=="
        a(52) = "MzNUKi1XWXkkVEN2"
        a(53) = "MzQkI1dyNiRUQ1VYJy0s"
        a(54) = "MzV+TCMuRU5JcVh+NWRb"
        a(55) = "MzZTbj1ATilIXnhRI1dFfCM3bHw+"
        a(56) = "Mzd9OTl2X3E6RU9PUUo="
        a(57) = "MzgpOA=="
        a(58) = "MzlbNzJadEA="
        a(59) = "M0FiVw=="
        a(60) = "L0RFQ1JZUFQ="

        ' Must stop at the last filled index, because 61 would pass the unfilled slot to ApdlPass.
        For i = 1 To 60
            ' Each decoded line gets CR LF, so the result ends with a line break after the closing
            ' entry.
            strOut = strOut & ApdlPass(a(i)) & vbCr & vbLf
        Next
        TBUZpath2mac = strOut
    End Function
End Module
