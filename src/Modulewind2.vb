''' <summary>
''' Produces the same eighteen-line layout as windmac, passing each entry through ApdlPass and
''' joining the results with vbCrLf in index order. Only entries 4, 9 and 11 differ from windmac.
''' Editing a shared entry in one of the two functions leaves the other's output unchanged.
''' </summary>
Module Modulewind2
    Function wind2mac() As String
        Dim varArray(19) As String

        varArray(1) = "L0RFQ1JZUFQsbXlrZXkgICA="
        varArray(2) = "MDF3KEB1WTtJ"
        varArray(3) = "MDIuKHA2dn1XTS14Xjhndk9GX3ZZX3VbMXhgQVIvXFElLHk5alskJTt9K3wzcQ=="
        ' This is the first of three entries, with 9 and 11, whose value differs from windmac's.
        varArray(4) = "MDModTR2RC9HbyhOWXJ6JiowUXt0R1QuSD94RGVpRSgjfW5OLA=="
        varArray(5) = "MDRwMnMsfSloVEUjWD4kJA=="
        varArray(6) = "MDVXbilGJi9JdT1cWWdVbCs="
        varArray(7) = "MDZzfih8alRYPl12XnwyTQ=="
        varArray(8) = "MDdCJSMvIlE7WlchN1FQWllcck8p"
        varArray(9) = "MDh7MGgldTAlXGRVLD9WXn46dSQ3QHBjRSJJTn1uTixbX3IpcSorLkstaUhWbSh8Ml90cSUnTlZ1"
        varArray(10) = "MDlFaCVeNA=="
        varArray(11) = "MEFkLFA7JVEhXm8pVkhyOyJJOlhTVUI9ZGAib0F1MWRRRDFVcCJMKEkhYFU9JEdceSNzXkY0VE0p"
        varArray(12) = "MEJBUD1dWVs="
        varArray(13) = "MENzNGdUWWE="
        varArray(14) = "MEQwbFVhfHJQOD5LNmJFXjYqV01na2NSM0NwP2h0KXEqNDxHTCdWYzlSSXU="
        varArray(15) = "MEVcY25lLFQ="
        varArray(16) = "MEZRZV5vOg=="
        varArray(17) = "MTAkZGU2OD5c"
        varArray(18) = "L0RFQ1JZUFQ="

        Dim i As Integer
        Dim apdlText As String
        ' Output order follows index order, from entry 1 to entry 18.
        For i = 1 To 18
            apdlText = apdlText & ApdlPass(varArray(i)) & vbCrLf
        Next

        wind2mac = apdlText
    End Function
End Module
