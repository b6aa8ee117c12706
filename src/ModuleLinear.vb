''' <summary>
''' Builds a 74-line text block with the same pattern as Headmac: each fixed literal goes through
''' ApdlPass and is appended with a carriage return and line feed in source order. It keeps no state
''' and has no branches, so its output depends only on these literals and on what ApdlPass returns.
''' Its first, second and last literals match those of Headmac and Non_Linearmac, and its third
''' matches the third in Non_Linearmac, so the blocks share an opening and a closing.
''' </summary>
Module ModuleLinear
    ''' <summary>
    ''' The function name doubles as the return variable. The value it holds after the final append
    ''' is returned, and an exception from any ApdlPass call ends the function with no value.
    ''' </summary>
    Public Function Linearmac() As String
        Linearmac = ""
        ' With 74 statements the result holds 74 CR LF pairs, 148 line-break characters. Its total
        ' length is the sum of the ApdlPass results plus 148.
        Linearmac = Linearmac & ApdlPass("L0RFQ1JZUFQsbXlrZXkgICA=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDF6fDVr") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDJCMHA/IS5GaHJ7UDslXVZV") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDNwbj5rfFdM") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDRCbQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDU1cygl") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDY5fiUpcXhYNCU8XmBlZnU=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDdYWg==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDhJMHIlYA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MDl8cS1kP156aGZhOjUy") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MEFzLF9BXmMhYW4=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MEJ4Vzts") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MEMrbQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MERuSTxERg==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MEUoQjpCTHM=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MEYwNQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTBYX3MrOFlbNksrIVQ+") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTFFRmVWMFR2dEs5P3tJTmgsLWhTQEc8ZUs8") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTJhMjhC") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTNkag==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTRUOE42NWxVYzByJ0MtSCRpLGQ1ZA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTUyVX1PJzliVXdjUiEs") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTY7UDZFbls3MEswX299TyxhPmlSYHU3UEsiJw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MTdrVici") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MThyfntTNGo=") & vbCr & vbLf
        ' The same literal appears in Headmac, but the two are separate copies in source, so
        ' editing one does not change the other.
        Linearmac = Linearmac & ApdlPass("MTlZTQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MUFwXD5pZ2gvSGdUeGFEW1g=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MUJCb1AnPygqfS9oQSMiWkwxOVVffmBoQnt9Pz4v") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MUMscGdR") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MUREOw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MUUqRyouaFNCPj1mdEUtLg==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MUZ8Wg==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjB9MWxSQiw=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjFcMw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjJmTiRyNQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjNFIWo5") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjRWPA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjUrQ2VWTQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjYxZF5RPDBrTDNeS2N0") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjdYXzs7O1V0KlxOWTs/") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjhXUDwsT05ILA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MjlLOzdXTw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MkEyNE9T") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MkJpIQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MkNuWi1uVCg=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MkRdI29qXXgiUU4=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MkVGYkVrO1s3JlJuLT5OeEpeeTZcUUVeWCFmVCZVdQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MkY7fg==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzBoWnV9Tj9xWTVqNy1xU34p") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzEhJydQQ3c0c0V7YzYrVGQ=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzI3dG1oMWNw") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzM4QUBmO1hr") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzR8eA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzVnVXI5RHE=") & vbCr & vbLf
        ' This much longer literal still adds exactly one line. A change to it alters only that
        ' line's text, not the position of the lines after it.
        Linearmac = Linearmac & ApdlPass("MzYyJTI9eUMnKkFKN2VJdyg9ayREIjh6M1tYYTg9QF4mWDxlVFcsLnQsLEBhLHdJZ0htb29tS3EufHsiOCFDcDBiOEF9Zw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzdcKkZpQycqUE8jZVl2KEJofkkiPHYzYFtfKw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("Mzh2SmdnMzk=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("MzknY2w7OTxP") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("M0FRaSw6PGQ4eG0=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("M0JGLDBRYTx5RXo=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("M0M3Nl5xRnFFK0g3L0NfekRzLllRXA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("M0R3eS5nPC91NXhMeCFRZw==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("M0VQXg==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("M0ZNSWppN0I=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDAme2IwSjdreD56NQ==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDFUWjk6N2s=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDJIPThbKD0=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDN4NGAwPT4h") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDQiXSE+PjZFOFY=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDU6ITRTM0k5Llk=") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDYsOmBDUzEuaHhYS1JNSjpIO2ZUUA==") & vbCr & vbLf
        Linearmac = Linearmac & ApdlPass("NDd7e150WnZUZTtoKW0hXQ==") & vbCr & vbLf
        ' New lines belong before the closing statement so that the shared final line stays last.
        ' A statement added after it would put text past the line that ends every block.
        Linearmac = Linearmac & ApdlPass("NDhSMA==") & vbCr & vbLf
        ' This final literal is identical to the closing one in the other two functions. Its vbCr
        ' and vbLf are the final two characters of the returned string.
        Linearmac = Linearmac & ApdlPass("L0RFQ1JZUFQ=") & vbCr & vbLf
    End Function
End Module
