''' <summary>
''' Builds an 89-line text block with the same pattern as Headmac and Linearmac: each fixed literal
''' goes through ApdlPass and is appended with a carriage return and line feed. The statements run
''' unconditionally and in source order, with no state kept between calls, so the output depends
''' only on these literals and on what ApdlPass returns. Its first three literals and its last
''' literal match those of Linearmac, and its first two and last also match Headmac. Only the lines
''' in between differ.
''' </summary>
Module ModuleNon_Linear
    ''' <summary>
    ''' The function name doubles as the return variable. Whatever it holds after the last append is
    ''' returned, and an exception from any ApdlPass call leaves the function with no value, so a
    ''' partial block is never returned.
    ''' </summary>
    Public Function Non_Linearmac() As String
        ' Starting from an empty string, 89 appends give 89 CR LF pairs, 178 line-break
        ' characters. The total length is the sum of the 89 ApdlPass results plus 178.
        Non_Linearmac = ""
        Non_Linearmac = Non_Linearmac & ApdlPass("L0RFQ1JZUFQsbXlrZXkgICA=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDF6fDVr") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDJCMHA/IS5GaHJ7UDslXVZV") & vbCr & vbLf
        ' From this entry on, the list differs from Linearmac. Keeping the three shared opening
        ' literals unchanged keeps the first three lines of this block equal to Linearmac's.
        Non_Linearmac = Non_Linearmac & ApdlPass("MDNlQg==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDRHfVZnbg==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDVCazAhR2QnXi5vUWh8ZCg=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDZKWA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDdHJStzLl9ZXGRnfG0nLw==") & vbCr & vbLf
        ' This literal also appears in Headmac. Each function holds its own copy, so a change here
        ' is not reflected there.
        Non_Linearmac = Non_Linearmac & ApdlPass("MDhaWw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MDkjbCdU") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MEEyfVQ7Z1FiVyxyOz00TDU=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MEJXKw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MEM2O2hRWS8x") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MERtOQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MEUoY2RedQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MEZRY2Z5NjFZW35LL3ZS") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTBlZXQ4MUJyeVg=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTFTbDI/") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTJAZA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTMpOUJNdnQuOVA7dmBR") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTR9cyk2Syd5eVswSzBfb31PJ3FEfjVEOyxF") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTUwVHZd") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTYoSg==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTc0UyE5OnxMb0MqSFhQQi1aalI9Og==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MThNKCJUNzBuaC8mZ0Qm") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MTlsUztVZWdKRmxFJGkoQGpPRj8zaTUqakFbOw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MUFuWzd3") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MUJ3MHJfRyI=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MUNpRA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MURnaFEhKn1SQnBFWE9MMTk=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MUVOJGZIVEskKH5ILytWO1VPLG9VWXQ4KUZyME0k") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MUY/KCpm") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjBaXA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjEhZlgrKF4=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjIzfQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjN9Vg==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjQrazxsTw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjViOWRT") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjZuNg==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjclXUc4QA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MjhLRkBEUU9IXVVaenpD") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("Mjk6QS5QWjInTFh9cGhp") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MkE5Q1FLLF9qKA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MkI+UFY0YA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MkNHUyxk") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MkQqXA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MkVLa09qJT8=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MkZuRWs7dEdMdkM=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzBoXnQkaCdceTg5Zl1xS3M0YD1+dX1+QWI+VnZKcw==") & vbCr & vbLf
        ' This literal also appears in Headmac. Matching literals do not sit at the same position
        ' in both lists, so aligning blocks line by line would not pair them up.
        Non_Linearmac = Non_Linearmac & ApdlPass("MzE3Tw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzI+XjB9U2Q=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzNjLiFIfDYkL3tMUHUja1FKdSQ3YTwjXlAnTU9PU2pwdEUmP09c") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzRRO3k0c2gpK1t0dCI=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzVAbD1S") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzZ1NFxtTilMXCZKWyk=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzdtKQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("Mzh2azMlXA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("MzlnOS1ZTyVKI1Y=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("M0ElJ1tjIiUjOi9MZ3Q/") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("M0InU1F1L2RRKlk=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("M0NIXyYvazpFWmE=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("M0RVciMjVQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("M0VxLGM6") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("M0ZeNw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDBCMypMV0hHXiNleG1PI297OUFG") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDEqKF5Yd2ZhPlF0V2c9") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDJsMTQ3PVp+ejZvUnpoISRtbzVuQlpDNyNg") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDNMX3dP") & vbCr & vbLf
        ' Each statement adds exactly one line whatever ApdlPass returns. An empty or Nothing
        ' result gives a blank line, and text with its own line breaks raises the line count above
        ' 89.
        Non_Linearmac = Non_Linearmac & ApdlPass("NDQzSw==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDU1RVQ+O1ctdi8zWF1uLE8mLnc8Ng==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDY/WydVcG91VDg2bGJu") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDdBWDwwRm42T3xKQlNKai50RTsqJkNKaVlxVA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDhzXHBY") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NDl4aVNmMys=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NEFEJQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NEJIbz0qOiRwLDRvenRLLTA=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NENVbm9YWWlsSkpqVCpSMnBdTG5tby8iLiVAaTNb") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NEQrMTpr") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NEVjbA==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NEYxa3ZzSio=") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTA4PQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTFebCxt") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTJuM296JEtSNXBdTg==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTMhbHt7PDZMa2ZoW2pwN1lbQzJ6Mj46UQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTRtKXtNLQ==") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTV+eEUx") & vbCr & vbLf
        Non_Linearmac = Non_Linearmac & ApdlPass("NTZPdQ==") & vbCr & vbLf
        ' This second-to-last literal also appears in Headmac. New lines belong before the closing
        ' statement so that the shared final line stays last.
        Non_Linearmac = Non_Linearmac & ApdlPass("NTd1Zg==") & vbCr & vbLf
        ' This final literal is identical to the closing one in Headmac and Linearmac. Its vbCr
        ' and vbLf are the last two characters of the returned string.
        Non_Linearmac = Non_Linearmac & ApdlPass("L0RFQ1JZUFQ=") & vbCr & vbLf
    End Function
End Module
