Module ModuleTUYpath
    Public Function TUYpathmac() As String
        ' This gives 49 slots (0 to 48), but only 1 to 47 are filled and read. Slots 0 and 48 stay
        ' Nothing, as in TUYmac.
        Dim s() As String = New String(48) {}
		Dim content As String
		Dim i As Integer
		s(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
		s(2) = "MDF6fDVr"
		s(3) = "MDJCN3FCfkk="
		s(4) = "MDMqdUh9REo="
		s(5) = "MDRyRztVJzUrSHxW"
		s(6) = "MDU/JUlXKHw/emAi"
		s(7) = "MDZ4KDEqNFRZPl1Ve2J4VVY/YTt0STY="
		s(8) = "MDcqNE1AJGNVKiN8fVFrKyNwfVMpNVA3aiQ="
		s(9) = "MDgsNjVUVkghISh5LXVxLjw0TSoidSxwYWU="
		s(10) = "MDkrcS5YXzZeZFZlTDxHeDZaND95WS0="
		s(11) = "MEFDVw=="
		s(12) = "MEJdNyJNeid8MlBb"
		s(13) = "MEMxdk01QnwyUDo9XXd6"
		s(14) = "MERzQkQ6PyxWVj1WIVdK"
		s(15) = "MEVJMUk6LDYtQ1A7dEs5IlkwLWxG"
		s(16) = "MEZARTNUbFZ9eztCRT4="
		s(17) = "MTA1Mg=="
		s(18) = "MTFieFdnOmAyI0I="
		s(19) = "MTJwP11qUyVwUjY="
		s(20) = "MTM0OkRVPScpfFMwLGtWTUhjWEkoXn0="
		s(21) = "MTQ8R3pHVTM1KFIxX0MoMg=="
		s(22) = "MTU/YT4nJih1Yi0="
		s(23) = "MTZWeF8oQSw5c19DQi5rcUJsSSp0ZlM="
		s(24) = "MTdKKg=="
		s(25) = "MTgwZWBDVTYnbkZN"
		s(26) = "MTlfVkNuUSduRixhVCUw"
		s(27) = "MUFTOH1JSGhMSGFNLWlh"
		s(28) = "MUI/alhDaCx9Z0dIKGAie2ZWW290"
		s(29) = "MUN5VDwyYkhDckdUWic="
		s(30) = "MUREOw=="
		s(31) = "MUU7fA=="
		s(32) = "MUZONFEwSjAkZH1zKltZaXBNKFNoIyRkaixceSE="
		s(33) = "MjAsNyh6I3VWLHFjfFpvcjFsUms3QGVnNQ=="
		s(34) = "MjEsYVQlMWtkWTwxUVFiUSdQcEQ6bGE="
		s(35) = "MjJjSkc5RFdYXl9ZbEsqYWc="
		s(36) = "MjNPIy5rI145OlFzeEdcTF04"
		s(37) = "MjQodGQzcENFUXB4RShQcEQ5TkU0V1lwV0RXVUJIYj9BeiM0Y3s6YG90LzowXiE="
		s(38) = "MjVsSSwnXjxDdXUuc3N+OX5JaS4/Yi0="
		s(39) = "MjY+ZF9FYGZPWSJgZmcpRGhKfGNzKEs="
		s(40) = "Mjc2Kg=="
		s(41) = "MjgwJH19a3pILWoo"
		s(42) = "Mjl8c30mN0gtamV9JUtt"
		s(43) = "MkFwcjUvaSdwI318U0c5"
		s(44) = "MkJ5Ij5kJ1BYJXZvZDVZeihOSXV0"
		s(45) = "MkMxOl1PKCNfQ20yL14="
		s(46) = "MkQqXA=="
		s(47) = "L0RFQ1JZUFQ="
		' The bound 47 must track the last filled index. That entry is the same string TUYmac
		' stores at 215.
		For i = 1 To 47
			content = content & ApdlPass(s(i)) & ControlChars.Cr & ControlChars.Lf
		Next
		Return content
	End Function
End Module
