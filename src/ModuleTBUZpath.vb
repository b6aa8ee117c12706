Module ModuleTBUZpath
    ''' <summary>
    ''' Returns the macro text as one string, one decoded line per entry, in index order.
    ''' </summary>
    Public Function TBUZpathmac() As String
        Dim strOut As String
        Dim i As Integer
        ' Slots 1 to 54 are filled and slot 0 is never read, so entries are numbered from 1 to
        ' match the loop.
        Dim a(55) As String
        a(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        a(2) = "MDF6fDVr"
        a(3) = "MDJCN3FCfkk="
        a(4) = "MDMqdUh9REo="
        a(5) = "MDRyIXMrI1hUXkoiSw=="
        a(6) = "MDU/XCM2MUBxPy5Le09GX3g="
        a(7) = "MDZ6MktYc2lUQGB7ZURpQEBceDlaa3ZgMi5rMCU4Zw=="
        a(8) = "MDcqNkxAaDIuQXllRGlAQFdLeV1BbmI0ciNObCdtU0UuXWY8QT0yaHE="
        a(9) = "MDgqK3gmempnX1lXKDZEXnI6dCspflI="
        a(10) = "MDktVShcNjZBPFFTdlV+L2k+"
        a(11) = "MEFzLVM0bVEyU2M1P1VuejwkflZTLi1nLG5iUH0mWCh1SHw0W15GJXB+PjZuYnMhUmkrQVc8ITFeTkI="
        a(12) = "MEIpY182YEdhcS1UMld9cCsjVzB4XGU="
        a(13) = "MENbSSstRjlfbFU/OnlbIjdiNHIjTjAmWFN3JQ=="
        a(14) = "MEQ9Z2ViJD00OzNNMlozP3lZMGtYTEU="
        a(15) = "MEU5MA=="
        a(16) = "MEY2QUVUUFxZeDZ5"
        a(17) = "MTA7O1Rpd1l4NlgpJFxa"
        a(18) = "MTE4SXhvenI8dCl7ZDg2"
        a(19) = "MTJQZX51cnpLL3V+VTYnb0pIJW1C"
        a(20) = "MTN0em48UnRpQn4jMCw="
        a(21) = "MTRqbQ=="
        a(22) = "MTU/YD0nK19YPGsoTmwnbVNFLl1mPEE9MmlabmRaaw=="
        a(23) = "MTZYJXtWfUE0fm9mfS1mZXdvOWRwSHw0W15LLW1nYXdPQSxW"
        a(24) = "MTd6ZExKQHBjQw=="
        a(25) = "MThYKSRcXEFpTX4jeU8wL1pmY2lWO1t7RQ=="
        a(26) = "MTkrJyNmdE1NLSV7QidvVmZeQDE/QnE="
        a(27) = "MUF9aF1BazArL1pnK2U+fFpMNDBVS0U="
        a(28) = "MUJfRTg4L2F7Ow=="
        a(29) = "MUM5cnBLTllhTnphVmZialY7WnxIa1orOA=="
        a(30) = "MUREOw=="
        a(31) = "MUVBKm1wfW9CLlon"
        a(32) = "MUYkY3A4LEIuWmRYTTlc"
        a(33) = "MjBgZUckYyhgIlhGQThz"
        a(34) = "MjFsNDNeKEBXXkBcVXF0TytqKT86"
        a(35) = "MjJDL1dQdiI6a1sja3k="
        a(36) = "MjN9Vg=="
        a(37) = "MjQsZDVqS3MtPkpYREwnVlA9TixyQFAh"
        a(38) = "MjU8bg=="
        a(39) = "MjZAbn1zPHtKWyUlQ2YkNlJCaENKIQ=="
        a(40) = "MjdmZGtneihJZChQSXghRWJ2OFd+OCFMXnFH"
        a(41) = "MjhYRkE4dCcsakRcN35WbS9dc2g+TG4="
        a(42) = "MjlIRF98Wm5qUV45cU1NK0NRXTh4bg=="
        a(43) = "MkE8RXUnbUI/Pzx+MEl0NnFrLSdtXnglayhC"
        a(44) = "MkI5T18rMXtlfnJDYHNHfSRSQ1dkRkc="
        a(45) = "MkMhKg=="
        a(46) = "MkQwaE40I0E6bmQ0"
        a(47) = "MkViRDQ8XDpuZHE9XmVX"
        a(48) = "MkZBKUtUW2hqLz1XbTFN"
        a(49) = "MzAwOGNWaEpkQ1ErTklxe0BKKVVF"
        a(50) = "MzFHX08yIi99fCl6Q3Y="
        a(51) = "MzJPTg=="
        a(52) = "MzNOfA=="
        a(53) = "MzR8eA=="
        a(54) = "L0RFQ1JZUFQ="


        ' The upper bound must equal the last filled index, or an unfilled slot reaches ApdlPass
        ' as Nothing.
        For i = 1 To 54
            ' strOut starts as Nothing, which VB concatenation treats as empty, so the first line
            ' needs no special case. Every line, the last included, ends with CR LF.
            strOut = strOut & ApdlPass(a(i)) & vbCr & vbLf
        Next i
        TBUZpathmac = strOut
    End Function
End Module
