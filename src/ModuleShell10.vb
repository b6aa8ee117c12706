''' <summary>
''' Holds a single macro whose text is kept only as protected per-line entries, so the script is
''' rebuilt at run time rather than read from a file.
''' </summary>
Module ModuleShell10
    ''' <summary>
    ''' Builds a fresh string on every call; nothing is cached, so each call runs ApdlPass once for
    ''' each of the 213 entries. The result has one line per entry, in source order, and each line
    ''' ends in CrLf, including the last.
    ''' </summary>
    Function Shell10mac() As String
        ' Left without an initial value, so it starts as Nothing. The VB & operator treats Nothing
        ' as an empty string, so the first append yields just the first line and no leading text.
        Dim tempStr As String

        ' Order matters from here on: each entry becomes the next line of the script, so
        ' inserting, removing or swapping a line here changes the macro's statements in the same
        ' way. Each entry must be a complete line, since the CrLf is added here and not stored in
        ' the entry.
        tempStr &= ApdlPass("L0RFQ1JZUFQsbXlrZXkgICA=") & ControlChars.CrLf
        ' Every entry goes through ApdlPass on its own, and the result is joined with a line
        ' break. An entry whose output is empty still adds a blank line, so the line count always
        ' matches the number of entries here. For example, 213 entries give 213 CrLf pairs, which
        ' is 426 characters on top of the decoded text.
        tempStr &= ApdlPass("MDF6fDVr") & ControlChars.CrLf
        ' From the third entry onward every statement has the same shape: one literal goes to
        ' ApdlPass and CrLf is appended to the result. Changing how lines are joined therefore
        ' means editing every statement alike, because there is no loop or table to change in one
        ' place. Each literal is passed exactly as written, so its spacing, case and trailing
        ' padding characters must stay untouched when lines are moved or copied.
        tempStr &= ApdlPass("MDJCKm40ayw=") & ControlChars.CrLf
        tempStr &= ApdlPass("MDNUSHZWZltoSEM+N15cYXww") & ControlChars.CrLf
        tempStr &= ApdlPass("MDQxP3x9LFI=") & ControlChars.CrLf
        tempStr &= ApdlPass("MDVtSg==") & ControlChars.CrLf
        tempStr &= ApdlPass("MDY5bWNuL2Q+dEk/RXwz") & ControlChars.CrLf
        tempStr &= ApdlPass("MDc5REUtQXNXI3h9eipOVFdwNHJDN3dTLiVmREZXRHxlPlsqSC09Qlcjb0VpJA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MDhaWw==") & ControlChars.CrLf
        tempStr &= ApdlPass("MDlKbCdbRG16RVNyJ1YzSX4=") & ControlChars.CrLf
        tempStr &= ApdlPass("MEFDVw==") & ControlChars.CrLf
        tempStr &= ApdlPass("MEJXKw==") & ControlChars.CrLf
        tempStr &= ApdlPass("MENbODZRWGFzTFdebw==") & ControlChars.CrLf
        tempStr &= ApdlPass("MERDYVVpU0E4L2pcck8vbnc7bSptUkw=") & ControlChars.CrLf
        tempStr &= ApdlPass("MEU5MA==") & ControlChars.CrLf
        ' .NET strings are immutable, so each &= allocates a new string and copies everything
        ' built so far plus the new line. The total work grows with the square of the line count.
        ' For example, if every decoded line averaged 20 characters plus 2 for CrLf, the 100th
        ' append would copy about 2,200 characters. All 213 appends together would copy roughly
        ' 213 × 214 / 2 × 22, which is about 500,000 characters.
        tempStr &= ApdlPass("MEZYaVVlNGc3YDdOKTwhWHhcTEIyW0QsXTFoTV8=") & ControlChars.CrLf
        tempStr &= ApdlPass("MTBhZmMrOmpUfl97cngvcipuSTFcTT5wOFteOS09RHE=") & ControlChars.CrLf
        tempStr &= ApdlPass("MTEyQA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MTJ0NT5qdjh5") & ControlChars.CrLf
        tempStr &= ApdlPass("MTNFVFdwNHJDN3dTLiVmREZ7Z0AmWH5yYFRTaXJGJWghOThmYi1XcSJMJlZOdSxgNSI=") & ControlChars.CrLf
        tempStr &= ApdlPass("MTRqbQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("MTVwQVZ8RU15aTBfTElOfX1CPFo2dEA=") & ControlChars.CrLf
        tempStr &= ApdlPass("MTY+Ti9lUnkscGc=") & ControlChars.CrLf
        tempStr &= ApdlPass("MTdrXX55eT4wZ019SG1pfg==") & ControlChars.CrLf
        tempStr &= ApdlPass("MThLLnJbVWUnSishfVlCLA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MTlaUTR1SSc/KCp9fUI8Wic=") & ControlChars.CrLf
        tempStr &= ApdlPass("MUFuWzd3") & ControlChars.CrLf
        tempStr &= ApdlPass("MUIvaQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("MUMiVD4xc299akcoXg==") & ControlChars.CrLf
        tempStr &= ApdlPass("MUR7a1ArSH1pTyw=") & ControlChars.CrLf
        tempStr &= ApdlPass("MUVcUXw1fUAkaA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MUY/KCpm") & ControlChars.CrLf
        tempStr &= ApdlPass("MjBaXA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MjFzQyJpVSMidWdWWQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("MjJqTydiNiJ0YjQ/RE8s") & ControlChars.CrLf
        ' If ApdlPass returns Nothing rather than text, the & operator still treats it as an empty
        ' string. The statement then adds a bare CrLf, so the line still counts toward the total
        ' and later lines keep their positions in the output.
        tempStr &= ApdlPass("MjN9Vg==") & ControlChars.CrLf
        tempStr &= ApdlPass("MjQvbEJldGJWP0lPMlw=") & ControlChars.CrLf
        tempStr &= ApdlPass("MjU/I006JGtVcXhIK2ooOz9o") & ControlChars.CrLf
        tempStr &= ApdlPass("MjZxSUEodmprek0nbyNAOm1k") & ControlChars.CrLf
        tempStr &= ApdlPass("MjdZXVE/VXF4") & ControlChars.CrLf
        tempStr &= ApdlPass("Mjgqdg==") & ControlChars.CrLf
        tempStr &= ApdlPass("Mjl5JXVzdFwnfiNzJE1nNVkpJGJDJ3R8NFosKQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("MkEibSY2YSdBY3s=") & ControlChars.CrLf
        tempStr &= ApdlPass("MkIsVE8qJ1Mje31BZH1ZVWwnfFU=") & ControlChars.CrLf
        tempStr &= ApdlPass("MkNCXSNnalg7ek09L0lzKA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MkRNMXRTI0E/") & ControlChars.CrLf
        tempStr &= ApdlPass("MkV9bkVjOyJoRnIyc3BOR3FOJi8mVw==") & ControlChars.CrLf
        tempStr &= ApdlPass("MkY8JDxbU2g7bztzOE5XcXk=") & ControlChars.CrLf
        tempStr &= ApdlPass("MzBBY3sj") & ControlChars.CrLf
        tempStr &= ApdlPass("MzE3Tw==") & ControlChars.CrLf
        tempStr &= ApdlPass("MzJwflJILzBVZA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MzNOfA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MzRBTXxCcyk=") & ControlChars.CrLf
        tempStr &= ApdlPass("MzU7djRVJDdDU1lzSm9RfVkiPWViI2IwSXBTMUJbYm4=") & ControlChars.CrLf
        tempStr &= ApdlPass("MzZafSxLe2pxdUFKKVU=") & ControlChars.CrLf
        tempStr &= ApdlPass("MzdGWWozQ3F0SU4=") & ControlChars.CrLf
        tempStr &= ApdlPass("MzhKayYwcUt8LA==") & ControlChars.CrLf
        tempStr &= ApdlPass("MzlZMCVa") & ControlChars.CrLf
        tempStr &= ApdlPass("M0FiVw==") & ControlChars.CrLf
        tempStr &= ApdlPass("M0J6WmMlSilW") & ControlChars.CrLf
        tempStr &= ApdlPass("M0NZVSJbajgtX3lvSnY8IjFJdjlNViomL1A=") & ControlChars.CrLf
        tempStr &= ApdlPass("M0RYezA0MitxVyFLe0R6MXwyVDc5aCxzKWhAJT8tNl1ZUF0hNg==") & ControlChars.CrLf
        tempStr &= ApdlPass("M0VQXg==") & ControlChars.CrLf
        tempStr &= ApdlPass("M0Z1R2hsREY3Z30+fg==") & ControlChars.CrLf
        tempStr &= ApdlPass("NDBCfGksSVBmXH1g") & ControlChars.CrLf
        ' No statement here catches errors. If any ApdlPass call throws, the exception leaves
        ' Shell10mac at once and nothing is returned. The lines gathered so far are lost, because
        ' tempStr is local to this call, and the caller never sees a partly built script.
        tempStr &= ApdlPass("NDEqLmRmN2s=") & ControlChars.CrLf
        tempStr &= ApdlPass("NDJ6Xlh3ZmE+XHNILkJPXCRhbk0s") & ControlChars.CrLf
        tempStr &= ApdlPass("NDNMZm1TeHNccA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NDRUd0hh") & ControlChars.CrLf
        tempStr &= ApdlPass("NDVLeg==") & ControlChars.CrLf
        tempStr &= ApdlPass("NDZ6Lg==") & ControlChars.CrLf
        tempStr &= ApdlPass("NDdRJ2l3bzM=") & ControlChars.CrLf
        tempStr &= ApdlPass("NDhzY2lRLj1POmdgLDgmSDs7Nk8uJVJpag==") & ControlChars.CrLf
        tempStr &= ApdlPass("NDkxSCpObU8vZGksXiZYO2Y=") & ControlChars.CrLf
        tempStr &= ApdlPass("NEFlUW49") & ControlChars.CrLf
        ' Within one call, the ApdlPass calls run strictly top to bottom, one per statement. Each
        ' call finishes before its result is joined to CrLf and appended, so the order of the
        ' calls matches the order of the output lines exactly.
        tempStr &= ApdlPass("NEJIdUM4WCou") & ControlChars.CrLf
        tempStr &= ApdlPass("NENjPSo6JHAsLGl7O09SUChcUmknP1VsUis=") & ControlChars.CrLf
        tempStr &= ApdlPass("NEQrODNkKXJKZilyYUJMLCRKbltyOA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NEVkcD1JRUpbJnthZkw8JG0=") & ControlChars.CrLf
        tempStr &= ApdlPass("NEYvZGlz") & ControlChars.CrLf
        tempStr &= ApdlPass("NTA4PQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("NTE9QA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NTJhLmF8JXIpNWVmZF5sfFdcUUA=") & ControlChars.CrLf
        tempStr &= ApdlPass("NTMsWyxyciwwKypmImh2VypueD9vM0VY") & ControlChars.CrLf
        tempStr &= ApdlPass("NTRiNH49Ll1gbE0pa3Y4flchNnwwMkNGNGAweVVMc0w=") & ControlChars.CrLf
        tempStr &= ApdlPass("NTUiczw+K281RnIjdURnSX0=") & ControlChars.CrLf
        tempStr &= ApdlPass("NTZ3Oy04ZXB5YnA6MnJSfTc=") & ControlChars.CrLf
        tempStr &= ApdlPass("NTc/QiZhbkc3YCMtXVFCQ3M/XkVEeVlyWE5fYkomPig=") & ControlChars.CrLf
        tempStr &= ApdlPass("NThmYA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NTlgPA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NUFkckJfbnZlYFd6NnZYQzxTOkdfXm9faU4oPGA9ZjM=") & ControlChars.CrLf
        tempStr &= ApdlPass("NUJ3aSclOlUlbkRcNVpcXG44XiswXFB1KSI/dQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("NUN8Og==") & ControlChars.CrLf
        tempStr &= ApdlPass("NURGZW4zZkQrNEU/OllHeWAyfVdYYlIiPHEu") & ControlChars.CrLf
        tempStr &= ApdlPass("NUVbIkNrbUg=") & ControlChars.CrLf
        tempStr &= ApdlPass("NUZZbUsscXQ0MD09bVdAX1lXTHNMPnkraS9KdnY3I3laLHc=") & ControlChars.CrLf
        tempStr &= ApdlPass("NjBoOA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NjFPM1okYSJbXHI3YQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("NjJEJT17") & ControlChars.CrLf
        tempStr &= ApdlPass("NjNXbw==") & ControlChars.CrLf
        ' tempStr is a local variable, so each call to Shell10mac builds its own string from
        ' scratch. Two callers running at the same time never share or interleave lines inside
        ' this function; each gets a complete, separate copy.
        tempStr &= ApdlPass("NjRQNVpcXG44Xit7dHYudD9mLFYwN3djOG56Ry1zWGlHLztJZT8tZg==") & ControlChars.CrLf
        tempStr &= ApdlPass("NjVrQkpEbTw=") & ControlChars.CrLf
        tempStr &= ApdlPass("NjYwRDZPN0YqXFhOLWE+aSsvcTl8") & ControlChars.CrLf
        tempStr &= ApdlPass("Njc0Pm1+O2NcVXViW3c8") & ControlChars.CrLf
        tempStr &= ApdlPass("NjhvIw==") & ControlChars.CrLf
        tempStr &= ApdlPass("NjlGfkxxeng=") & ControlChars.CrLf
        tempStr &= ApdlPass("NkFsRmNcc14tVSM+K0MvblplPWxjK3JyOVJ9Z3w=") & ControlChars.CrLf
        tempStr &= ApdlPass("NkI2a3pdYGNOPjxxMGQ=") & ControlChars.CrLf
        tempStr &= ApdlPass("NkNfXFVe") & ControlChars.CrLf
        tempStr &= ApdlPass("NkQwKQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("NkUpKw==") & ControlChars.CrLf
        tempStr &= ApdlPass("NkZqK3E8YylTLTR0YDVrd0QqcFVmRCw4MyJiQj5YSUVjUTRHcg==") & ControlChars.CrLf
        tempStr &= ApdlPass("NzBGPT5qK1o7Ow==") & ControlChars.CrLf
        tempStr &= ApdlPass("NzEpUg==") & ControlChars.CrLf
        tempStr &= ApdlPass("NzIhSyswezZ7YlBWVyFsVA==") & ControlChars.CrLf
        tempStr &= ApdlPass("NzNIb1VzfGRRN3J5Si55") & ControlChars.CrLf
        tempStr &= ApdlPass("NzRsOy9uUUZ+bX5GcldCUSRnenU=") & ControlChars.CrLf
        tempStr &= ApdlPass("NzVpQw==") & ControlChars.CrLf
        tempStr &= ApdlPass("NzZwenY9JW0hRkVcQkAh") & ControlChars.CrLf
        tempStr &= ApdlPass("Nzd3XGJ7VWc1LHhXbEg1") & ControlChars.CrLf
        tempStr &= ApdlPass("NzhZSDdHVCpzcl1oLnElfW08fQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("Nzl2Sw==") & ControlChars.CrLf
        tempStr &= ApdlPass("N0FLIw==") & ControlChars.CrLf
        tempStr &= ApdlPass("N0JWVH10clxoL2pzdWRkRHEiSUVq") & ControlChars.CrLf
        tempStr &= ApdlPass("N0NiIWNMLlJ7Lk5da0J9aiZuaCpyWWo=") & ControlChars.CrLf
        ' The one-line-per-entry count depends on what ApdlPass returns. If a result ever
        ' contained its own CrLf, that entry would split into several script lines. The total
        ' would then exceed the number of entries, and splitting the output on CrLf would no
        ' longer map one element to one entry.
        tempStr &= ApdlPass("N0QvZUs8RCJ1c30kemdS") & ControlChars.CrLf
        tempStr &= ApdlPass("N0VAKA==") & ControlChars.CrLf
        tempStr &= ApdlPass("N0ZbMkEwLkA1a0J9aiZuY3FMNEVq") & ControlChars.CrLf
        tempStr &= ApdlPass("ODBAQ31mb31ZZFhSLlk7Y25fYy5tdA==") & ControlChars.CrLf
        tempStr &= ApdlPass("ODFRIWV9b15NfXJEOChO") & ControlChars.CrLf
        tempStr &= ApdlPass("ODJaQg==") & ControlChars.CrLf
        tempStr &= ApdlPass("ODNle3xdRkRxRFdBY1A7") & ControlChars.CrLf
        tempStr &= ApdlPass("ODRPSkwuRC9EJGMvbl1jPiNy") & ControlChars.CrLf
        tempStr &= ApdlPass("ODVsZU19akRXY3JZMT4=") & ControlChars.CrLf
        tempStr &= ApdlPass("ODY5eWxSRHRjPm5eYy5tIy0i") & ControlChars.CrLf
        tempStr &= ApdlPass("ODc7Jmot") & ControlChars.CrLf
        tempStr &= ApdlPass("ODhYPg==") & ControlChars.CrLf
        tempStr &= ApdlPass("ODlLayx4TilZZypzJw==") & ControlChars.CrLf
        tempStr &= ApdlPass("OEFlNyFJKShjLw==") & ControlChars.CrLf
        tempStr &= ApdlPass("OEJFRmNXN2NfT08=") & ControlChars.CrLf
        tempStr &= ApdlPass("OEN3Pg==") & ControlChars.CrLf
        tempStr &= ApdlPass("OER9bFdhKGtrdXhwYXY3OzYzZC9RRjw1QnNgd3dSbU8nbkZSfXdKa1o5fCJWbTo1Yjx8") & ControlChars.CrLf
        tempStr &= ApdlPass("OEVxfSVNMzdAeix4QlI9PA==") & ControlChars.CrLf
        tempStr &= ApdlPass("OEZcK0MzLzxE") & ControlChars.CrLf
        tempStr &= ApdlPass("OTB3Pg==") & ControlChars.CrLf
        ' This is the longest literal in the list, but it is handled exactly like the short ones.
        ' Nothing here caps or checks the length of the text ApdlPass returns, so a long result
        ' simply becomes one long line of the script.
        tempStr &= ApdlPass("OTEtOSwyR3J3Lj49TElqM1tNRDtOeW8ifl94WT0mXGghL01xSGk/QE0sbFckWjlnIXtQUmc/ayZ9a0VWZ2Q7Z2Z8fndXZQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("OTJwJDs3cncuTUI4SXoyXE1AREgjaCMhYHRWNQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("OTNwLkU8KHg+") & ControlChars.CrLf
        tempStr &= ApdlPass("OTR6Qi0peFNSX10=") & ControlChars.CrLf
        tempStr &= ApdlPass("OTV9Onw+WWA=") & ControlChars.CrLf
        tempStr &= ApdlPass("OTYtKTpcZQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("OTdmQFJhWFg=") & ControlChars.CrLf
        tempStr &= ApdlPass("OTh7diF8flAxaSskNydMOw==") & ControlChars.CrLf
        tempStr &= ApdlPass("OTlNUQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("OUFRTA==") & ControlChars.CrLf
        tempStr &= ApdlPass("OUJ8fUFzPCZPbyhzKF5kPnJZ") & ControlChars.CrLf
        tempStr &= ApdlPass("OUN5UGo3MiltfSg8Y15SNTZyWktc") & ControlChars.CrLf
        ' Positions in the output follow only the order of these statements. Inserting one new
        ' entry anywhere above this point shifts every later line, this one included, down by one.
        ' Anything that relies on a line's position in the produced script would need to be
        ' rechecked after such an edit.
        tempStr &= ApdlPass("OURbL1FGPDVCc2B3d1JtTyduRlJ9d0prRFs3OEAlXU17UjJhcGU6PFE9VW53ZzxHYFlDQUFIUCIsQQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("OUVmNSon") & ControlChars.CrLf
        tempStr &= ApdlPass("OUYsKz5sKl09YnkrVyxe") & ControlChars.CrLf
        tempStr &= ApdlPass("QTB9fnct") & ControlChars.CrLf
        tempStr &= ApdlPass("QTFSSw==") & ControlChars.CrLf
        tempStr &= ApdlPass("QTJTe1pGYixY") & ControlChars.CrLf
        tempStr &= ApdlPass("QTN7XlFieVk=") & ControlChars.CrLf
        tempStr &= ApdlPass("QTRXS1RbVFhRaVUhVG95aEYrQSI7LGpHTzstd0dbZiYjOw==") & ControlChars.CrLf
        tempStr &= ApdlPass("QTU7XHk9TSpsVDFUYVgwSA==") & ControlChars.CrLf
        tempStr &= ApdlPass("QTZQWzZY") & ControlChars.CrLf
        tempStr &= ApdlPass("QTcvaA==") & ControlChars.CrLf
        tempStr &= ApdlPass("QThwVTliWVky") & ControlChars.CrLf
        tempStr &= ApdlPass("QTlIOnZZSFk=") & ControlChars.CrLf
        tempStr &= ApdlPass("QUEzcEsqVGh5LlJ9XSk6XmtHKmZVfEhaZ1gkO3hAb2NOJg==") & ControlChars.CrLf
        tempStr &= ApdlPass("QUJgU0g9XWMnUUY/dnx7") & ControlChars.CrLf
        tempStr &= ApdlPass("QUNHKjZo") & ControlChars.CrLf
        tempStr &= ApdlPass("QURcaA==") & ControlChars.CrLf
        tempStr &= ApdlPass("QUVwZWEnVld9I3F7aQ==") & ControlChars.CrLf
        ' Every input to the script is a string literal compiled into the assembly, and Shell10mac
        ' takes no parameters. Changing the macro means editing these literals and rebuilding.
        ' Apart from whatever ApdlPass itself draws on, nothing at run time can alter which lines
        ' are produced or their order.
        tempStr &= ApdlPass("QUZYYjtWRmM+") & ControlChars.CrLf
        tempStr &= ApdlPass("QjBbNUgoXSI6JGo4T21UUElaQiU/PSQ/cDdPJiRLWndERA==") & ControlChars.CrLf
        tempStr &= ApdlPass("QjElUEZHJHB7bzozfTZxR00=") & ControlChars.CrLf
        tempStr &= ApdlPass("QjJEKD8i") & ControlChars.CrLf
        tempStr &= ApdlPass("QjNacQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("QjRxTQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("QjUuO0MoYFB+VTVkc2g9P1RAWHF6aj9KY1wwYF1yLEU4Qi8/U0Mkcw==") & ControlChars.CrLf
        tempStr &= ApdlPass("QjZxJW46MX09NExQQCEiPA==") & ControlChars.CrLf
        tempStr &= ApdlPass("QjdkTiFvfXs0aA==") & ControlChars.CrLf
        tempStr &= ApdlPass("Qjg7cw==") & ControlChars.CrLf
        tempStr &= ApdlPass("Qjk4OGw9NGg=") & ControlChars.CrLf
        tempStr &= ApdlPass("QkEzZTl8OlxncX41") & ControlChars.CrLf
        tempStr &= ApdlPass("QkJXVGlFVGcnLlNDV3B5aSk4") & ControlChars.CrLf
        tempStr &= ApdlPass("QkMte1JbZ0A=") & ControlChars.CrLf
        tempStr &= ApdlPass("QkRpRVRQ") & ControlChars.CrLf
        tempStr &= ApdlPass("QkV3KA==") & ControlChars.CrLf
        ' Splitting the returned text on CrLf gives 214 elements, indexed 0 to 213. Indexes 0
        ' through 212 hold the 213 lines, and index 213 is the empty string that follows the
        ' closing break. For example, the result of this entry sits at index 193, because it is
        ' the 194th entry.
        tempStr &= ApdlPass("QkZnaD0/VEBYcXpqP0pjXDBgXXJ3bVRfR1ZsZU4yfS82QVdQWi4ycnRzbH56cQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("QzBAfScuIVdZeVJ6Mz0/") & ControlChars.CrLf
        tempStr &= ApdlPass("QzFeZXNfVzl5bg==") & ControlChars.CrLf
        tempStr &= ApdlPass("QzJSZw==") & ControlChars.CrLf
        tempStr &= ApdlPass("QzMsKEZZeW4=") & ControlChars.CrLf
        tempStr &= ApdlPass("QzQjP1VjQChJOT1v") & ControlChars.CrLf
        tempStr &= ApdlPass("QzUxcFBLfklNSi9j") & ControlChars.CrLf
        tempStr &= ApdlPass("QzZJYlgnSWY=") & ControlChars.CrLf
        tempStr &= ApdlPass("QzdQS34y") & ControlChars.CrLf
        tempStr &= ApdlPass("Qzh9Ug==") & ControlChars.CrLf
        tempStr &= ApdlPass("QzkzSmNcMGBdcndtVF9HVmxlTjJqRlJeez1yUVwxTTtmeiFqXA==") & ControlChars.CrLf
        tempStr &= ApdlPass("Q0EiRURoQVxadlY+NiE/Rkg=") & ControlChars.CrLf
        tempStr &= ApdlPass("Q0ImJE8hXDp2cQ==") & ControlChars.CrLf
        tempStr &= ApdlPass("Q0NvQw==") & ControlChars.CrLf
        tempStr &= ApdlPass("Q0RmSEtadnJY") & ControlChars.CrLf
        tempStr &= ApdlPass("Q0VDRFZgQz1eezdN") & ControlChars.CrLf
        tempStr &= ApdlPass("Q0Y2cU1ONV4xRGto") & ControlChars.CrLf
        tempStr &= ApdlPass("RDBKX1s8Xko=") & ControlChars.CrLf
        tempStr &= ApdlPass("RDFNTjVH") & ControlChars.CrLf
        tempStr &= ApdlPass("RDIiZw==") & ControlChars.CrLf
        ' This is the 212th entry, and only the final one comes after it. A statement inserted
        ' just below this one would therefore become the second-to-last line of the script, not
        ' the last, and the last entry would move down to position 214.
        tempStr &= ApdlPass("RDNWPSo7Vk5NR0wrUUBRcw==") & ControlChars.CrLf
        ' The final entry is also followed by CrLf, so the returned text always ends with a line
        ' break. Appending more entries after this one keeps that rule, but they come after this
        ' line in the script.
        tempStr &= ApdlPass("L0RFQ1JZUFQ=") & ControlChars.CrLf

        ' Returned as one string with CrLf separators. Splitting it on CrLf gives the 213 lines
        ' followed by one empty trailing element, because of the closing line break.
        Return tempStr
    End Function
End Module
