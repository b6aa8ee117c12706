''' <summary>
''' Builds one multi-line text block from a fixed, ordered list of 221 string literals. Each literal
''' goes through ApdlPass, and the result is appended with a carriage return and line feed. Control
''' runs straight down the function with no branches, loops or shared state, so the output depends
''' only on these literals and on what ApdlPass returns for each. The order of the statements is the
''' order of lines in the result. The first and second literals are the same ones that open
''' Linearmac and Non_Linearmac. The last literal is the same one that closes both of them.
''' </summary>
Module ModuleHead
    ''' <summary>
    ''' Returns its value through the implicit function-name variable Headmac rather than a Return
    ''' statement. Every assignment below replaces that variable with a longer string, and whatever
    ''' it holds when End Function is reached is what the caller gets. As a Public member of a
    ''' Module it is shared, so callers use it directly without an instance or a qualifying name.
    ''' </summary>
    Public Function Headmac() As String
        ' The implicit return variable of a String function starts as Nothing. VB's & operator
        ' treats Nothing as an empty string, so the text would come out the same without this
        ' line. It makes the starting value explicit before the first append.
        Headmac = ""
        ' Each statement adds exactly one line: the ApdlPass result, then vbCr and vbLf, two
        ' characters. With 221 statements the result holds 221 CR LF pairs, or 442 line-break
        ' characters, and it always ends with a line break rather than a bare last line. If
        ' ApdlPass returns an empty string, that line is still present as an empty line. If it
        ' returns text with its own line breaks, the result has more than 221 lines.
        Headmac = Headmac & ApdlPass("L0RFQ1JZUFQsbXlrZXkgICA=") & vbCr & vbLf
        ' This literal is also the second entry in Linearmac and Non_Linearmac. Each function
        ' holds its own copy in source, so editing it here leaves the other two blocks unchanged,
        ' and the shared opening then no longer matches.
        Headmac = Headmac & ApdlPass("MDF6fDVr") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDJCKm40ayw=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDNUSHZWZltoSEMzNFpUISI=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDQxP3x9LFI=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDVtSg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDY5bWNuL2Q+dEk/RXwz") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDc5REUtQXNXI3h9eipOVFdwNHJDN3dTLiVmREZXRHxlPlsqSC09Qlcjb0VpJA==") & vbCr & vbLf
        ' This literal also appears in Non_Linearmac. Matching literals in different functions are
        ' independent, so a change meant for every block must be made in each function separately.
        Headmac = Headmac & ApdlPass("MDhaWw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MDlKbCdbRG16RVNyJ1YzSX4=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MEFDVw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MEJXKw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MENbODZRWGFzTFdebw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MERDYVVpU0E4L2pcck8vbnc7bSptUkw=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MEU5MA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MEZYaWo9OT1BXDJ5RideMWolZkxLeUMmK2B9cmBcUmlOLCpy") & vbCr & vbLf
        ' .NET strings are immutable, so every & here builds a new string and copies all the text
        ' gathered so far. Over 221 appends, the total copying grows roughly with the square of
        ' the final length. Appending line n copies the n-1 lines before it, so the last append
        ' alone copies 220 lines.
        Headmac = Headmac & ApdlPass("MTA1Mg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTFmbzhnXXQ7") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTIhTlRXcDRyQzd3Uy4lZkRGe2dAJlh+cmBUU2lyRiVoITk4ZmItV3EiMShLT3wpZS4=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTMxVllMeHdLOXk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTQ3XiVpXH4jZD1y") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTU6cjZ4RTlTOTMvaA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTZTPCd4IVQ/eW1M") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MTd1dEU5eQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MThVTEpOPWlvUy4s") & vbCr & vbLf
        ' Order is significant. Each statement's output lands after everything earlier, so
        ' inserting, removing or moving one statement shifts every later line of the result by one
        ' position. A consumer that reads lines by position sees different content for all of
        ' them.
        Headmac = Headmac & ApdlPass("MTlZTQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MUFQQiJUR31GTSRpSChfInhkX1U=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MUJbVW8saCdO") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MUNqVkoyW3B9QCRoWjZ0dlZpaypIO2piQjpJai9eIShOV3E=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MUREOw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MUU7fA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MUY1al9GOGkoWyd0Zg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjAzLmJFfChIZVA+VlVJXjY=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjFcMw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjJqTyprWiJ0TDQwVUs=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjNWKGs2XHRiVlZFWEsv") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjRZTydGNndWW290TCdvI0A6") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjU/I006JGtVcXlILGooOz9o") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjYzaWNLVltv") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Mjc2Kg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MjhWTC8wTyciaW0rOnpST2U0") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Mjl5JXVzdFwnfiNPOnxkZ0NYJ1RDdiJASmM7fFBh") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MkEibSY2YSdBY3s=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MkJpIQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MkNCXSNnamo7ek09L0lzKE4lW011Lg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MkRNMXRTI0E/") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MkV9bkVjOyJoRnIyc3BOR3FOJi8mV0ZfYn0=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MkY8JDxbU2g7bztzOE5XcXk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzBBY3sj") & vbCr & vbLf
        ' Nothing here checks what ApdlPass returns. A Nothing result concatenates as an empty
        ' string, so that entry shows up as a blank line instead of raising an error at this
        ' point.
        Headmac = Headmac & ApdlPass("MzE3Tw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzJwflJILzBVZA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzNOfA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzRBTXxCcypS") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzU7djRVJDdDU1lzSnFRSXVfIT9TIg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzZmQmJrTkl2") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzcwXF0wQ1l0fC9aUTN1IzdAYiN9NnB2OTc=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzgqPGdjLHRxLGNRWXUzN2s=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("MzlZMCVa") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("M0FiVw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("M0J6WmMlSilV") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("M0NIXXUsIzpFV2JuZmg+fjBJcFdX") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("M0RNJTlqUUt6") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("M0VxM1wzRV19d0tRPmgwcy4uOT0nLw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("M0ZfO2plMH1sSFo+MDAlLlk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDBYMyde") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDFlWQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDJ8Xmx+Znw=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDMsRV41Oz5JMEZuNk9sJD0sXiZIO2U=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDQzSw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDViLDFlSVdvL1lPXA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDZTXiNWam8uVFA2a2U=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDcxazw4b0JUY1g4KUBKXig+Z1JTMihoYmt1") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDhoNEkxR1QmOmQ=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NDkwRA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NEFnWHs9T2A=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NEJGdS8xWGspbC9dRCthVk1wZ1AmKDg+Z1U=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NENjPSo6JF4sLGl7O1FSKm9gaW5nIVRgViFafD5D") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NERpZ3FEQiwhZiY7dVJgKCk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NEUmOmRw") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NEZsOA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTBZcGUsJi07QzclKHJoKiR1PWA=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTF0cDJpRDthX1A=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTJhM1wxOzg0Lg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTMhZiYk") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTQ6WA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTVYTw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTZQfHJ1QSQ/ZmQ=") & vbCr & vbLf
        ' This literal also appears in Non_Linearmac, as its second-to-last entry. Here it sits in
        ' the middle of the list, so shared literals do not keep the same position across the
        ' three functions.
        Headmac = Headmac & ApdlPass("NTd1Zg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NThmYA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NTlBKSVpJyU6VSVuRFw1WlxcbjhxcVVdK29NKg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NUE8OA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NUJES1theytqRlRBcVc1P3A/YGxdSlRvSiY+") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NUNBbXEiVCpy") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NURba3I2JFZDPXcyW0ttO11qZExQbw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NUVZIi9kbStbdD40W1s3YSpUXVoweQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NUZOdEQ2XHs0b3R7MmJdP0IuLA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjB0SyhjW1F7J3Q=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjFEKGp4YnJbMk93XUpdSlRvSiY+K2kvSnZ2NyN5WiwoV20=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjIjVw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjMkMnoybF9vPw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjQ0e0hEW3M8") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjV0QjY9bX5dUDEtNFY8PmVjP3I5fA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjZ5dCQsZXYqUVVXLTUhPGg5ZHxPYHZEYX0sKFd8RkI6SSR4RD5Ecw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjcyPU9+") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjhvIw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NjlGfkxxenl6") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NkFsRmNcc14tVSM+K0UvOnZEIUZUKg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NkI0cVVVdXNzfkpiVXs2emJvV15JMg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NkM/PDU+RjU+e0R1UmF2d10oMA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NkQ8Lj5KQ1dlYDdvNjhFbExde3JLVUl7dHE1OGRYKlhudyokWXcqcg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NkVKV21c") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NkYrQQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzAidD9mLFYwN3djOG56Ry1zWGlHLzs2JWVFK0VvZCtvWmQ+UEhgWA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzFMJ1RyVTU7") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzJzTmQ3L312RHpGeTYsdldKMGVzdw==") & vbCr & vbLf
        ' If ApdlPass throws for any literal, the exception leaves Headmac at once and the partly
        ' built text is discarded. A caller therefore gets either all 221 lines or no value at
        ' all, never a truncated block.
        Headmac = Headmac & ApdlPass("NzM8cjBvNl5id1JSRnhyW2h+dn04Kg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzRiOC9+YTpwbVAuZUk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzUsb3Zf") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzZDSg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzdtWUtwT3kxLFxCQCE=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("NzhPRTdWVyFsVFc/Lmdv") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Nzk5d09i") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("N0FLIw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("N0IjLw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("N0NuRCpwVWZELDgzImJCKEJsYShsV2Eoa2t1eCh3U3l2eW5KeQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("N0RfVHJcaEs6Pw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("N0VAKA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("N0ZVPWghejo6JH0tZn1QRQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODA6TkZyIiNxZEkqSHBq") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODFLLC5ybmZNRC9EVkhzVzc+ak8=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODJaQg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODNvfjVdUkQwRClNc0Y0") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODR7eSRKLHYzbmkqcltq") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODV2aGR8YyhXYzBuQUhzV1hPVQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODY4eA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODd4WA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODgtY3tYYy9uQkFjT093eltBU3l9") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("ODlxfUc9X1gwYz43VlVVVEV4Pj08NW0=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OEEtSTxtSjVMY1dtLz88") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OEIkdw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OENMY0dDYzBtVlVVVEV4OSZ0bkhx") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OERxSTI9X1dEdzA8TWNvdjg7ZjVTTw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OEVXNDxtSUlgVVxjQlxh") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OEZtdw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTA8a1ZIWXpbY2F1dnh1") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTE/JDdBendjLjlCODlmRWdN") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTJGUGBVVGNhOScja0E=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTMkLkQ8Y345UTg6ZjVTXFI9") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTROXFRM") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTUwKA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTY1LDZOYVE1ajFZYA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTcmQVVcUWJmNQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OThPenYhcWZmNSo=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OTlNUQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OUFyeHVP") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OUJMSQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OUNsT348SEI=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OUR6RQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OUVwNiMnc35URlQsQlQtY3EiPmR8Ug==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("OUZRJ3g3JVg9YlcwTjVicCU+ISFMVyQ4ew==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTBqZFBeNCY0eThUK2JsTFQleSZRSWU2OlYnc08kVDljd2dB") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTE8cChPQVU=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTJLWA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTNYKw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTRqYHd3Um1PJ25GUn13SmtEWzc4QCVdTXtSMmFwZTo8UT1VbndnPF0+QHVzRExcUTtI") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTVlPzt3NXlQcGBpSTRMcQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTZ8QW01cUw6") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTcvaA==") & vbCr & vbLf
        ' This literal is far longer than most of its neighbours, yet it still produces exactly
        ' one output line. A literal's length affects only the length of its own line, never the
        ' line count or the position of later lines.
        Headmac = Headmac & ApdlPass("QThXO25CPUhoNX5MI1phO0JHLWNZI2E7aH1wRFJnU2twL2pCS25hNWphfn5xWWNKYiF4YUVpWWVhfEN+VWQ8QWkxTUgzKg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QTlyZkstSGg1L1FtWnE6Q0cpbFMrWjxpfmxBSg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QUFUPjtwdyF+") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QUIsOGF4ITVhNm4=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QUNzbm1FO28=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QURheEE+dA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QUVXRzRwL2k=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QUYkWDBTMUc5UCVrXzJULQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjAvYA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjEyVyFBIyV4YHApZzkyKVdSJkFb") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjJiRFs3OEAlXU17UjJhcGU6PFE9VW53ZzxHYFktXVpvdGpRXERTaWJLL2dDT1t4Om9kPXNuOTp8fg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjN7P3kj") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjQ2ejp3a0cqZlRpS00+") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjVueiRu") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjZOVg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjdeXkQzZmU1QVtF") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjheSD5mVDk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QjlBOFg2NExySSF1Uy9XLlJOIjJjRXJHXC9PUTdHRT9QTA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QkEoYFR7QUtMfidTITZUVA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QkJUNnRM") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QkNoSA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QkRIdw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QkUhWE91J2RfQUlUTQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QkZLUCsnU0Vc") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QzBJJXc1P0BwW051SVJbS0VETF9tPUMuVSlKNWpSRDtCYg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QzFzIVMpQkhUU3ctYj1sQzc=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QzJzNSFA") & vbCr & vbLf
        ' Several short literals near here produce lines whose lengths depend on ApdlPass alone.
        ' The total length of the result is the sum of all 221 ApdlPass results plus 442
        ' characters for the line breaks.
        Headmac = Headmac & ApdlPass("QzNnUw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QzRTaw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QzVMcXpqP0pjXDBgXXJ3bVRfR1ZsZU4yakZSXns9JylAciJJbCRycQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("QzZJXFJ3K2JEL0g6SltQPA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Qzc9Ml5pYiQvZA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Qzh9Ug==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Qzl1MlFEL2Q=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Q0EtSkB3NkZxTU41") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Q0I8W2RBPnFhXFNiRlVrZDh+") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Q0M0dk5FcXo=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Q0RkQT5a") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Q0VzcA==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("Q0ZwJw==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDBmd21UX0dWbGVOMmpGUl57PXJRXDE6YCdGPjAkX15EZDR6fg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDFPTzw5KFVUZDd6QX47OF4=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDIwen5mVTRkUg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDNncg==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDQ3L0RUZFM2") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDUqPVBOJHlpejM/") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDYvazsvcWkwQF1+") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDdETTx4aUk=") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDg7L3FS") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("RDlhRQ==") & vbCr & vbLf
        Headmac = Headmac & ApdlPass("REE0SCk3SGQ8KTNBMHo2XQ==") & vbCr & vbLf
        ' The second-to-last entry is where new lines can be added while keeping the shared final
        ' line at the end. A statement placed after the next one would put text after the closing
        ' line that all three blocks share.
        Headmac = Headmac & ApdlPass("REJ9WQ==") & vbCr & vbLf
        ' This final literal is identical to the last one in Linearmac and Non_Linearmac, so all
        ' three blocks end on the same line. Its vbCr and vbLf are the last two characters of the
        ' returned string.
        Headmac = Headmac & ApdlPass("L0RFQ1JZUFQ=") & vbCr & vbLf
    End Function
End Module
