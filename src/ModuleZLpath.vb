''' <summary>
''' Assembles a fixed fifty-four-line text block the same way ZL_1_2Nmac does. Each encoded entry
''' goes through ApdlPass, and the results are joined in index order with a vbCrLf after every line.
''' It shares that function's first and last entries, so its output begins and ends with the same
''' lines.
''' </summary>
Module ModuleZLpath
    Function ZLpathmac() As String
        ' Entries occupy indices 1 through 54, the same range the loop walks.
        Dim varArray(55) As String

        varArray(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        varArray(2) = "MDF6fDVr"
        varArray(3) = "MDJCN3FCfkk="
        varArray(4) = "MDMqdUh9REo="
        varArray(5) = "MDRyIXMrI1hUXkoiSw=="
        varArray(6) = "MDU/XCM2MUBxPy5Le09GX3g="
        varArray(7) = "MDZ6MktYc2lUQGB7ZURpQEBceDlaa3ZgMi5rMCU4Zw=="
        varArray(8) = "MDcqNkxAaDIuQXllRGlAQFdLeV1BbmI0ciNObCdtU0UuXWY8QT0yaHE="
        varArray(9) = "MDgqK3gmempnX1lXKDZEXnI6dCspflI="
        varArray(10) = "MDktVShcNjZBPFFTdlV+L2k+"
        varArray(11) = "MEFzLVM0bVEyU2M1P1VuejwkflZTLi1nLG5iUH0mWCh1SHw0W15GJXB+PjZuYnMhUmkrQVc8ITFeTkI="
        varArray(12) = "MEIpY182YEdhcS1UMld9cCsjVzB4XGU="
        varArray(13) = "MENbSSstRjlfbFU/OnlbIjdiNHIjTjAmWFN3JQ=="
        varArray(14) = "MEQ9Z2ViJD00OzNNMlozP3lZMGtYTEU="
        varArray(15) = "MEU5MA=="
        varArray(16) = "MEY2QUVUUFxZeDZ5"
        varArray(17) = "MTA7O1Rpd1l4NlgpJFxa"
        varArray(18) = "MTE4SXhvenI8dCl7ZDg2"
        varArray(19) = "MTJQZX51cnpLL3V+VTYnb0pIJW1C"
        varArray(20) = "MTN0em48UnRpQn4jMCw="
        varArray(21) = "MTRqbQ=="
        varArray(22) = "MTU/YD0nK19YPGsoTmwnbVNFLl1mPEE9MmlabmRaaw=="
        varArray(23) = "MTZYJXtWfUE0fm9mfS1mZXdvOWRwSHw0W15LLW1nYXdPQSxW"
        varArray(24) = "MTd6ZExKQHBjQw=="
        varArray(25) = "MThYKSRcXEFpTX4jeU8wL1pmY2lWO1t7RQ=="
        varArray(26) = "MTkrJyNmdE1NLSV7QidvVmZeQDE/QnE="
        varArray(27) = "MUF9aF1BazArL1pnK2U+fFpMNDBVS0U="
        varArray(28) = "MUJfRTg4L2F7Ow=="
        varArray(29) = "MUM5cnBLTllhTnphVmZialY7WnxIa1orOA=="
        varArray(30) = "MUREOw=="
        varArray(31) = "MUVBKm1wfW9CLlon"
        varArray(32) = "MUYkY3A4LEIuWmRYTTlc"
        varArray(33) = "MjBgZUckYyhgIlhGQThz"
        varArray(34) = "MjFsNDNeKEBXXkBcVXF0TytqKT86"
        varArray(35) = "MjJDL1dQdiI6a1sja3k="
        varArray(36) = "MjN9Vg=="
        varArray(37) = "MjQsZDVqS3MtLlBdRCNQSXghRWVdI0hKS0ZXPCExXk4="
        varArray(38) = "MjU8bg=="
        varArray(39) = "MjZAbn1zPHtKWyUlQ2YkNlJCaENKIQ=="
        varArray(40) = "MjdmZGtneihJZChQSXghRWJ2OFd+OCFMXnFH"
        varArray(41) = "MjhYRkE4dCcsakRcN35WbS9dc2g+TG4="
        varArray(42) = "MjlIRF98Wm5qUV45cU1NK0NRXTh4bg=="
        varArray(43) = "MkE8RXUnbUI/Pzx+MEl0NnFrLSdtXnglayhC"
        varArray(44) = "MkI5T18rMXtlfnJDYHNHfSRSQ1dkRkc="
        varArray(45) = "MkMhKg=="
        varArray(46) = "MkQwaE40I0E6bmQ0"
        varArray(47) = "MkViRDQ8XDpuZHE9XmVX"
        varArray(48) = "MkZBKUtUW2hqLz1XbTFN"
        varArray(49) = "MzAwOGNWaEpkQ1ErTklxe0BKKVVF"
        varArray(50) = "MzFHX08yIi99fCl6Q3Y="
        varArray(51) = "MzJPTg=="
        varArray(52) = "MzNOfA=="
        varArray(53) = "MzR8eA=="
        ' Index 54 is both the last entry and the loop's upper bound. Adding a line means
        ' extending the array size, the assignments and the loop limit together.
        varArray(54) = "L0RFQ1JZUFQ="

        Dim i As Integer
        Dim apdlText As String
        ' Appends in ascending index order, so the returned text lists entry 1's result first and
        ' entry 54's last.
        For i = 1 To 54
            ' Unassigned apdlText acts as an empty string under &, so the first append needs no
            ' prior initialisation.
            apdlText = apdlText & ApdlPass(varArray(i)) & vbCrLf
        Next

        ' The result carries a trailing vbCrLf after the 54th line.
        ZLpathmac = apdlText
    End Function
End Module
