''' <summary>
''' Produces an eighteen-line text block by passing each fixed entry through ApdlPass and joining
''' the results with vbCrLf in index order. Its entries match wind2mac's except at indices 4, 9 and
''' 11, so the two outputs differ only on those three lines.
''' </summary>
Module Modulewind
    Function windmac() As String
        Dim varArray(19) As String

        varArray(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        varArray(2) = "MDF3KEB1WTtJ"
        varArray(3) = "MDIuKHA2dn1XTS14Xjhndk9GX3ZZX3VbMXhgQVIvXFElLHk5alskJTt9K3wzcQ=="
        varArray(4) = "MDModTR2RC9HbyhOWXJ6JiowUXt0R1QuSD95WjwraTV9YUYkYQ=="
        varArray(5) = "MDRwMnMsfSloVEUjWD4kJA=="
        varArray(6) = "MDVXbilGJi9JdT1cWWdVbCs="
        varArray(7) = "MDZzfih8alRYPl12XnwyTQ=="
        varArray(8) = "MDdCJSMvIlE7WlchN1FQWllcck8p"
        varArray(9) = "MDh7MGgldTAlXGRVLD9WXn46dSQ3QHBjRSJJTnxYd2o3Yk9iW2FvdSclMT5uWCJnNVg6PyNhK3dC"
        varArray(10) = "MDlFaCVeNA=="
        varArray(11) = "MEFkLFA7JVEhXm8pVkhyOyJJOlhTVUI9ZGAib0ItZiZ1QVR6KElmP20pOl8lOU1xdipPMkhYdyxc"
        varArray(12) = "MEJBUD1dWVs="
        varArray(13) = "MENzNGdUWWE="
        varArray(14) = "MEQwbFVhfHJQOD5LNmJFXjYqV01na2NSM0NwP2h0KXEqNDxHTCdWYzlSSXU="
        varArray(15) = "MEVcY25lLFQ="
        varArray(16) = "MEZRZV5vOg=="
        varArray(17) = "MTAkZGU2OD5c"
        varArray(18) = "L0RFQ1JZUFQ="

        Dim i As Integer
        Dim apdlText As String
        ' The bound of 18 matches the last filled index, so only entries 1 through 18 are emitted.
        For i = 1 To 18
            apdlText = apdlText & ApdlPass(varArray(i)) & vbCrLf
        Next

        ' The result ends with a trailing vbCrLf.
        windmac = apdlText
    End Function
End Module
