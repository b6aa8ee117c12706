Module ModuleZLpath2

    ''' <summary>
    ''' Returns the macro text with one decoded entry per line, in index order, so the order of the
    ''' Z entries is the order of the macro lines.
    ''' </summary>
    Function ZLpath2mac() As String

        ' Starts as Nothing, which VB treats as an empty string in the first concatenation.
        Dim OutData As String
        ' Indices run 0 to 61, but only 1 to 60 are filled and read; Z(0) and Z(61) stay Nothing.
        Dim Z(61) As String
        Z(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        Z(2) = "MDF6fDVr"
        Z(3) = "MDJCN3Q0ek8="
        Z(4) = "MDN8UnBdcW1HMEh1XQ=="
        Z(5) = "MDR5P3wpRmxKdjVxKCI="
        Z(6) = "MDVwXW9qZ0RDel4qeiV8MVBbWQ=="
        Z(7) = "MDZKWA=="
        Z(8) = "MDd+JSts"
        Z(9) = "MDhJLXIsX14="
        Z(10) = "MDl+djJeWSohJg=="
        Z(11) = "MEFzaVRAYC1GOV93fA=="
        Z(12) = "MEIpPThzZDJMVCV8WkJeSW0="
        Z(13) = "MENbRyotZURpNzNaWFxTNSN8WzNrMCUvWmcoTjlwXg=="
        Z(14) = "MEQ/cyEyQ0clclhYXFM1I3cuc25kezFcTT5sIl9kTFlbblpuZFFeODc="
        Z(15) = "MEVnXmpfMWE6PkxvcCsnflU0J042TXo="
        Z(16) = "MEZgR2FxLWd+L2k9azhAcGNP"
        Z(17) = "MTBlZmgrQDAla00qInVRdE1HLSV7Z0gnQEhZSTNTaXpJazJgKyRmYjVWdn5UQVc8eTFeTys9YnxDdTs="
        Z(18) = "MTFieFZnPzp5WyI3Ujp3I04wJlhTdyU="
        Z(19) = "MTJwQFxqOVFJYThfe3NsRUQxXE0+bEReT0wtUg=="
        Z(20) = "MTM0OkRVPCcpfFMwLGtWTEgjaSh2YH0="
        Z(21) = "MTRqbQ=="
        Z(22) = "MTVzNF0+RT95WzAs"
        Z(23) = "MTYuUz5eWnlbMGlMMSsk"
        Z(24) = "MTdQM21SPFU2J0wqM2Bv"
        Z(25) = "MTg6WmE3VXRcUiRNfW9CL14iemZW"
        Z(26) = "MTlpXTB9TCcuT01LaUc="
        Z(27) = "MUFNLw=="
        Z(28) = "MUJfQzc4TmwnZEZDbCJfZExZW25abmRRXjl+MEN9Qw=="
        Z(29) = "MUM7fS55LG5cWSwmM2VdXi0+SlhEazJgKyRrajI/O2E1fm5x"
        Z(30) = "MUR0dW9XbTo+Xg=="
        Z(31) = "MUVpTDErJnomazRbcEhEXGtaNy5qZytBZQ=="
        Z(32) = "MUZONFAwT2hrQV1yOzs+Z1oyY0VrcDc="
        Z(33) = "MjAsNyd6KE4/Z1FgPzRPcC5vSFwlb2U="
        Z(34) = "MjEubXFTTXVVMg=="
        Z(35) = "MjJhTS1pYjNYRzAwZ1o2L2pnKkJoSn1hcA=="
        Z(36) = "MjN9Vg=="
        Z(37) = "MjRcSCNKdGhWW2t5"
        Z(38) = "MjVCd0ovJVZba1gscE0q"
        Z(39) = "MjZ0Pz57d1VxdCxpVWRD"
        Z(40) = "MjdGKyxyVVFLMmNwI0E6b2gvX3ck"
        Z(41) = "Mjg6KGt9KXRsMG9POz8="
        Z(42) = "Mjl2ag=="
        Z(43) = "MkFAM0ZefThBWn4jZGBzIVJpK0RBPm9wflQrPWJ8Q3U="
        Z(44) = "MkJpIQ=="
        Z(45) = "MkNRYlE4UEl4IUViZj5cfjghTF5xRw=="
        Z(46) = "MkRaODB7SFZtJmVzIVJpK0FaU35Gay9+X1Q0"
        Z(47) = "MkUsaVVkREtMSWc0b2g8THF4PDBxWkI="
        Z(48) = "MkZrWC1MfjBJdDZxWzMsbV54JWsoQg=="
        Z(49) = "MzBQcUVLLyFidXRodChYUTozYDVBX1twUE87"
        Z(50) = "MzFlfSVLbkA9WFwpP1diRkonUStlKTQ="
        Z(51) = "MzJPTg=="
        Z(52) = "MzNUKi1XWXkkVEN2"
        Z(53) = "MzQkI1dyNiRUQ1VYJy0s"
        Z(54) = "MzV+TCMuRU5JcVh+NWRb"
        Z(55) = "MzZTbj1ATilIXnhRI1dFfCM3bHw+"
        Z(56) = "Mzd9OTl2X3E6RU9PUUo="
        Z(57) = "MzgpOA=="
        Z(58) = "MzlbNzJadEA="
        Z(59) = "M0FiVw=="
        Z(60) = "L0RFQ1JZUFQ="


        Dim i As Integer
        ' The upper bound must match the last filled index; adding an entry means raising both.
        For i = 1 To 60
            ' Every line, including the last, ends with CR LF.
            OutData = OutData & ApdlPass(Z(i)) & vbCr & vbLf
        Next
        Return OutData
    End Function

End Module
