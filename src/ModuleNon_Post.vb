''' <summary>
''' Builds one multi-line string by passing each of 107 stored text entries, in index order, through
''' ApdlPass and joining the results with CR LF line breaks. The only member, Non_Postmac, keeps the
''' entries in a local array and shares no state. Each call therefore rebuilds the whole text from
''' scratch, and calls need no particular order.
''' </summary>
Module ModuleNon_Post
    ''' <summary>
    ''' Returns the joined text by using its own name as the accumulator. The result has one line
    ''' per array entry 1 to 107, and every line, the last included, ends with CR LF.
    ''' </summary>
    Function Non_Postmac() As String
        ' Upper bound 108 gives slots 0 through 108, but only 1 to 107 are filled and read, so
        ' slots 0 and 108 stay Nothing and never reach ApdlPass. Adding an entry means filling the
        ' next index and also raising the loop's upper limit.
        Dim a(108) As String
        ' Array position fixes output position: a(k) becomes line k of the result. Reordering or
        ' removing an entry shifts every later line.
        a(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        a(2) = "MDFDJTZ1Qzs="
        a(3) = "MDJ0M25C"
        a(4) = "MDN4RyM2Jnswdw=="
        a(5) = "MDRjO3Yt"
        a(6) = "MDVXcX0wR3EnWjNeXV5gLDQ7M002dCkkXFVxZEw="
        a(7) = "MDY0ISExLydZPl1VYlN4UDo+TG90RXtkODBoPzQ="
        a(8) = "MDcoMTVweGNqKQ=="
        a(9) = "MDgxNWxUeQ=="
        a(10) = "MDlFZyh1OCVeY2FkKzk4VjZYKXxTMHFcVg=="
        a(11) = "MEEtIlFZZ2NaXigvU1lNe3RKOWMzaWk="
        a(12) = "MEJBVDUlZW14aU1WdDw2XzN2eT9sYEw="
        a(13) = "MENgR2ItamooL1M="
        a(14) = "MEQ9bmhiU3hhNQ=="
        a(15) = "MEUjVWNWaSw="
        a(16) = "MEZ4WmBkLzI="
        a(17) = "MTB9V24qMD4="
        a(18) = "MTEyQA=="
        a(19) = "MTIvdHkiPDx+"
        a(20) = "MTNyIXo+SzxFP31Z"
        a(21) = "MTRwdjRWLlphMFU1NG1GSH1pRyhf"
        a(22) = "MTUhLUs2b05BVTU0bUZNLG4="
        a(23) = "MTY2XTllOSFVcnBWKX1raWsoKCIqLSQqcQ=="
        a(24) = "MTdYPWhZeVwwaVM0K1RXQlFab3R2IURAeg=="
        a(25) = "MTg4bFw7VTgnTDE2YEAwKCUiZGJqfltJTg=="
        a(26) = "MTlsYT57SScrX246JA=="
        a(27) = "MUFNLw=="
        a(28) = "MUJ3bU1IaGYkVEIsa0IiKyp8ajp0Titu"
        a(29) = "MUNTSEQrRnFmVCVpMW50d3x7IkNILW4n"
        a(30) = "MUQuPydnSEhXJV1IIisqfGo6dE4rbg=="
        a(31) = "MUUlImNpfTQxaTFudHd8eyJDSC1uJw=="
        a(32) = "MUZmXmVAaWt2PVdiYmt7Myt1J3AnPw=="
        a(33) = "MjBaXA=="
        a(34) = "MjFqSCxsPSIiemZa"
        a(35) = "MjJJJltQWkJQOS8/UFxELGooOz9lZDQ="
        a(36) = "MjMlX0h6Oissa1VwI00naiM7P2hp"
        a(37) = "MjRoQW9CQHd8VXAjTSdvMEA="
        a(38) = "MjVSdTs+YkFDTks2I28jQDptYS9f"
        a(39) = "MjYmPS8sVkBaV31zZig7P2hpLFl6"
        a(40) = "MjdMMXt+VVZkK1xYfUA6bWQ0VnMs"
        a(41) = "Mjgqdg=="
        a(42) = "MjlGODBPUTJjeyc="
        a(43) = "MkFUL1B0JydvI0E+bA=="
        a(44) = "MkJTSlBIZ0ZYciRNTCs4cCRnaHF4PDRfLCk="
        a(45) = "MkMvViNpR2t3S0dlNA=="
        a(46) = "MkRyI3NJaw=="
        a(47) = "MkVGYE5beHQ="
        a(48) = "MkYlRWVzck0="
        a(49) = "MzB+Nw=="
        a(50) = "MzEheHRoRmkwTGwzK204fCVlLi9TejchPz4hMFlqLzM="
        a(51) = "MzJdekNIakNRNXAlTFh3NF9SSg=="
        a(52) = "MzM4Q0hnOE8="
        a(53) = "MzR8eA=="
        a(54) = "MzViZz5zYU5IcVh8JWUuL1M="
        a(55) = "MzZYQl5lMXhfcHlHNDosXWczUWYhUXxra1FNVioodTlneSldMUkmIm4lbSk3WVs/OjFXWWFq"
        a(56) = "MzdXTmYoe1Y="
        a(57) = "MzgpOA=="
        a(58) = "MzlEaCZIYk1O"
        a(59) = "M0FrJkhiTU4="
        a(60) = "M0JBS1k8KSNWRXsjOw=="
        a(61) = "M0NvU3ZKYy16Tmd6TnR7dzAsVlRvcmVeeEpuInRF"
        a(62) = "M0Q2Vi1YP1ZXWWw/YiNiLE4r"
        a(63) = "M0VZLVg/VlQ="
        a(64) = "M0ZIXDMuUA=="
        a(65) = "NDAhLDNUZw=="
        a(66) = "NDFPfllXdEI="
        a(67) = "NDJDUGFvQF0="
        a(68) = "NDMrMw=="
        a(69) = "NDR7TyU7PjN2TnYzKC9kTXIlbS0mSS1McFlAZl05OGRIJzh8Nw=="
        a(70) = "NDU1fjdfellSY0JPQllfbCUmKHs8NilwYA=="
        a(71) = "NDZkUiN6bW8zVDM6XWtnNGI="
        a(72) = "NDcxJll4TmUrMXxqYnMzbyx0XTFJOUREW1sjOWppIlgyOkFAWCFbS0k1OkItWGNvOnh+"
        a(73) = "NDhnXWVdKjNMaU1wdS1neSldMUk="
        a(74) = "NDl4aVNmLjQ="
        a(75) = "NEFEJQ=="
        a(76) = "NEJQcDkzOjVJRi1bMjlCODFxbA=="
        a(77) = "NEMsMytYY2tvLmZEe0tSUShsRl9m"
        a(78) = "NER2NDxEb3M0N2RVRCk6JmNOaW0jUkU8Y35JcXVZU3pIcg=="
        a(79) = "NEVNM2RwZQ=="
        a(80) = "NEZ6Z2tMMm0uTCQhbEs5IkAifTltVw=="
        a(81) = "NTAiYm4kY34="
        a(82) = "NTE9QA=="
        a(83) = "NTIqI2ApITw2TEpnTEZqIj4kTCc6"
        a(84) = "NTNIcDEjQDwnKEZNaEQhPWw="
        a(85) = "NTQifkBlVFYl"
        a(86) = "NTVCcj0rLmtr"
        a(87) = "NTZPdQ=="
        a(88) = "NTdfamlJJCluWXtUOTVpcGFZPz1IeTpyWA=="
        a(89) = "NThQJmskRyYpOXFlRDE="
        a(90) = "NTktcFlMImE2ZURJeDR8PkNXTDZiJ3hUW3BeKGNMJE9ZLXpRa18rdVw="
        a(91) = "NUFnbD9ofnZRNU4tMnZVOlhuVzlfU11ac297Yik2c3lhTDUwSGZPKW8kRHJ9fmw="
        a(92) = "NUJjUltmNTMhfiRFaT1XOmo6WVNjXlhuSixhaFQ0M3ctflhcKWFgU0dDKw=="
        a(93) = "NUNmY145NWxEJ1dxVls9VzdhLCJzX2lOIg=="
        a(94) = "NURIZ3t0alYtYUU7NzJGIUJwdlJyK1QkSnQ/LVdFJFokM2AqWDxTMA=="
        a(95) = "NUUickJhVw=="
        a(96) = "NUY3L2ZHIjc="
        a(97) = "NjBSXVF7NXc="
        a(98) = "NjEiRn1AeDQ/WzF6QUpiXF8zc3tJaA=="
        a(99) = "NjJrL0h6OEU2bVlCbDxbXnV5"
        a(100) = "NjM/NzldXWVq"
        a(101) = "NjRZazU0PVJ+"
        a(102) = "NjVIbQ=="
        a(103) = "NjYmISQ3ZH1DenN1LXM+ZStZ"
        a(104) = "NjdZR1N3QnJ6XlhiYT58cTR3c085dzNhIXNbQlAh"
        a(105) = "NjheTHlDc2RzLW5ZPkhgLg=="
        a(106) = "NjkjSw=="
        a(107) = "L0RFQ1JZUFQ="

        ' The loop's bounds must match the filled range. Extending it to 108 would pass the unset
        ' last slot to ApdlPass.
        For i = 1 To 107
            ' Each entry goes through ApdlPass before concatenation, so the output holds
            ' ApdlPass's results rather than the stored text. vbCr & vbLf forms a Windows CR LF
            ' pair. Because .NET strings are immutable, each += copies the growing result, which
            ' is a small cost at 107 lines.
            Non_Postmac += ApdlPass(a(i)) & vbCr & vbLf
        Next i
    End Function
End Module
