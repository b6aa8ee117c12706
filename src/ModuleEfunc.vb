''' <summary>
''' Six lookup functions share one pattern, and Eread chooses between them by key. Each call builds
''' a local ascending temperature table and a matching value table. It returns 0 outside the table's
''' span and the last value times 1000 at the top endpoint. Otherwise it scans for the bracketing
''' row, interpolates linearly, scales by 1000 and rounds. Eread passes the temperature through
''' unchanged. The functions share no state and rebuild their tables on every call, so they can be
''' called in any order.
''' </summary>
Module ModuleEfunc
    ''' <summary>
    ''' Looks up a value by temperature in a fixed table with linear interpolation, then scales it
    ''' by 1000 and rounds to a whole number. Slot 0 of both arrays is never read, because the
    ''' search starts at 1.
    ''' </summary>
    Function ECLow(ByVal TempAct As Double) As Double
        ' Solution ID:     000000145
        Dim tempold(11) As Single
        ' EC(i) pairs with tempold(i). Values are held unscaled here and only multiplied by 1000
        ' on the way out.
        Dim EC(11) As Single
        Dim i, Pos, Index As Integer
        tempold(0) = 0
        tempold(1) = -20
        tempold(2) = 20
        tempold(3) = 100
        tempold(4) = 150
        tempold(5) = 200
        tempold(6) = 250
        tempold(7) = 300
        tempold(8) = 350
        tempold(9) = 400
        tempold(10) = 450
        tempold(11) = 475
        EC(0) = 0
        EC(1) = 194
        EC(2) = 192
        EC(3) = 191
        EC(4) = 189
        EC(5) = 186
        EC(6) = 183
        EC(7) = 179
        EC(8) = 173
        EC(9) = 165
        EC(10) = 150
        EC(11) = 133
        ' Index is the last table row. The range check, the endpoint case and the loop bound all
        ' depend on it, so adding a row means growing both arrays and changing Index together.
        Index = 11
        ' Anything above the last table temperature or below the first returns 0, so callers must
        ' treat 0 as "out of range" rather than as a real value.
        If TempAct > tempold(Index) Or TempAct < tempold(1) Then
            ECLow = 0
        ElseIf TempAct = tempold(Index) Then
            ' The top endpoint needs its own branch because the loop tests the upper bound with
            ' strict <, so 475 would never match a row. The table value is whole, so no rounding
            ' is needed: 475 gives 133000.
            ECLow = EC(Index) * 1000
        Else
            ' The temperatures must stay in ascending order. A value equal to a table point takes
            ' that point's row, so -20 gives Pos = 1.
            For i = 1 To Index - 1
                ' The table values are Single but whole numbers, so comparing them with the Double
                ' input is exact at the table points.
                If TempAct >= tempold(i) And TempAct < tempold(i + 1) Then
                    Pos = i
                    Exit For
                End If
            Next i
            ' Example: at 60, Pos = 2 (20 to 100), so (60-20)/80*(191-192)+192 = 191.5. After
            ' scaling and rounding this becomes 191500.
            ECLow = (TempAct - tempold(Pos)) / (tempold(Pos + 1) - tempold(Pos)) * (EC(Pos + 1) - EC(Pos)) + EC(Pos)
            ' Math.Round with no mode argument rounds midpoints to the even neighbour. This only
            ' matters when the interpolated value lands exactly halfway between thousandths.
            ECLow = Math.Round(ECLow * 1000, 0)
        End If
    End Function
    ''' <summary>
    ''' Same lookup as ECLow, with the same temperature range and a different value table.
    ''' </summary>
    Function ECMn(ByVal TempAct As Double) As Double
        ' Solution ID:     000000145
        Dim tempold(11) As Single
        Dim EC(11) As Single
        Dim i, Pos, Index As Integer
        tempold(0) = 0
        tempold(1) = -20
        tempold(2) = 20
        tempold(3) = 100
        tempold(4) = 150
        tempold(5) = 200
        tempold(6) = 250
        tempold(7) = 300
        tempold(8) = 350
        tempold(9) = 400
        tempold(10) = 450
        tempold(11) = 475
        EC(0) = 0
        ' Only this value column differs from ECLow. At exactly 20, Pos = 2 and the result is 206
        ' * 1000 = 206000.
        EC(1) = 208
        EC(2) = 206
        EC(3) = 203
        EC(4) = 200
        EC(5) = 196
        EC(6) = 190
        EC(7) = 186
        EC(8) = 179
        EC(9) = 170
        EC(10) = 158
        EC(11) = 151
        Index = 11
        ' The bounds are the same as ECLow, -20 to 475 inclusive.
        If TempAct > tempold(Index) Or TempAct < tempold(1) Then
            ECMn = 0
        ElseIf TempAct = tempold(Index) Then
            ECMn = EC(Index) * 1000
        Else
            For i = 1 To Index - 1
                If TempAct >= tempold(i) And TempAct < tempold(i + 1) Then
                    Pos = i
                    Exit For
                End If
            Next i
            ' Example: at 125, Pos = 3 (100 to 150), so 25/50*(200-203)+203 = 201.5, which becomes
            ' 201500.
            ECMn = (TempAct - tempold(Pos)) / (tempold(Pos + 1) - tempold(Pos)) * (EC(Pos + 1) - EC(Pos)) + EC(Pos)
            ECMn = Math.Round(ECMn * 1000, 0)
        End If
    End Function
    ''' <summary>
    ''' The table here has 15 points and reaches 600, so the valid range is -20 to 600.
    ''' </summary>
    Function ELowCrMo(ByVal TempAct As Double) As Double
        ' Solution ID:     000000145
        Dim tempold(14) As Single
        Dim EC(14) As Single
        Dim i, Pos, Index As Integer
        tempold(0) = 0
        tempold(1) = -20
        tempold(2) = 20
        tempold(3) = 100
        tempold(4) = 150
        tempold(5) = 200
        tempold(6) = 250
        tempold(7) = 300
        tempold(8) = 350
        tempold(9) = 400
        tempold(10) = 450
        tempold(11) = 475
        ' Rows 12 to 14 extend the shared 475 table, so this function still returns nonzero values
        ' between 475 and 600.
        tempold(12) = 500
        tempold(13) = 550
        tempold(14) = 600

        EC(0) = 0
        EC(1) = 208
        EC(2) = 206
        EC(3) = 203
        EC(4) = 200
        EC(5) = 198
        EC(6) = 194
        EC(7) = 190
        EC(8) = 186
        EC(9) = 180
        EC(10) = 174
        EC(11) = 170
        EC(12) = 165
        EC(13) = 153
        EC(14) = 138
        ' With 14 rows, the loop checks rows 1 to 13, and 600 is handled by the endpoint branch.
        Index = 14
        If TempAct > tempold(Index) Or TempAct < tempold(1) Then
            ELowCrMo = 0
        ElseIf TempAct = tempold(Index) Then
            ' At exactly 600 the result is 138 * 1000 = 138000.
            ELowCrMo = EC(Index) * 1000
        Else
            For i = 1 To Index - 1
                If TempAct >= tempold(i) And TempAct < tempold(i + 1) Then
                    Pos = i
                    Exit For
                End If
            Next i
            ' Example: at 525, Pos = 12 (500 to 550), so 25/50*(153-165)+165 = 159, which becomes
            ' 159000.
            ELowCrMo = (TempAct - tempold(Pos)) / (tempold(Pos + 1) - tempold(Pos)) * (EC(Pos + 1) - EC(Pos)) + EC(Pos)
            ELowCrMo = Math.Round(ELowCrMo * 1000, 0)
        End If
    End Function
    ''' <summary>
    ''' Same 15-point range as ELowCrMo, with a different value table.
    ''' </summary>
    Function EMidCrMo(ByVal TempAct As Double) As Double
        ' Solution ID:     000000145
        Dim tempold(14) As Single
        Dim EC(14) As Single
        Dim i, Pos, Index As Integer
        tempold(0) = 0
        tempold(1) = -20
        tempold(2) = 20
        tempold(3) = 100
        tempold(4) = 150
        tempold(5) = 200
        tempold(6) = 250
        tempold(7) = 300
        tempold(8) = 350
        tempold(9) = 400
        tempold(10) = 450
        tempold(11) = 475
        tempold(12) = 500
        tempold(13) = 550
        tempold(14) = 600

        EC(0) = 0
        EC(1) = 191
        EC(2) = 189
        EC(3) = 187
        EC(4) = 185
        EC(5) = 182
        EC(6) = 180
        EC(7) = 176
        EC(8) = 173
        EC(9) = 169
        EC(10) = 165
        EC(11) = 163
        EC(12) = 161
        EC(13) = 156
        EC(14) = 150
        Index = 14
        ' The valid range is -20 to 600, the same as ELowCrMo.
        If TempAct > tempold(Index) Or TempAct < tempold(1) Then
            EMidCrMo = 0
        ElseIf TempAct = tempold(Index) Then
            EMidCrMo = EC(Index) * 1000
        Else
            For i = 1 To Index - 1
                If TempAct >= tempold(i) And TempAct < tempold(i + 1) Then
                    Pos = i
                    Exit For
                End If
            Next i
            ' Example: at 480, Pos = 11 (475 to 500), so 5/25*(161-163)+163 = 162.6, which becomes
            ' 162600.
            EMidCrMo = (TempAct - tempold(Pos)) / (tempold(Pos + 1) - tempold(Pos)) * (EC(Pos + 1) - EC(Pos)) + EC(Pos)
            EMidCrMo = Math.Round(EMidCrMo * 1000, 0)
        End If
    End Function
    ''' <summary>
    ''' This is the widest table: 20 points from -196 to 700.
    ''' </summary>
    Function EAuCrNi(ByVal TempAct As Double) As Double
        ' Solution ID:     000000145
        Dim tempold(19) As Single
        Dim EC(19) As Single
        Dim i, Pos, Index As Integer
        tempold(0) = 0
        ' The table starts at -196 rather than -20, so it covers three extra rows below the other
        ' tables. The rows from -20 upward use the same temperatures as ELowCrMo.
        tempold(1) = -196
        tempold(2) = -150
        tempold(3) = -100
        tempold(4) = -20
        tempold(5) = 20
        tempold(6) = 100
        tempold(7) = 150
        tempold(8) = 200
        tempold(9) = 250
        tempold(10) = 300
        tempold(11) = 350
        tempold(12) = 400
        tempold(13) = 450
        tempold(14) = 475
        tempold(15) = 500
        tempold(16) = 550
        tempold(17) = 600
        tempold(18) = 650
        tempold(19) = 700
        EC(0) = 0
        EC(1) = 210
        EC(2) = 207
        EC(3) = 205
        EC(4) = 199
        EC(5) = 195
        EC(6) = 191
        EC(7) = 187
        EC(8) = 184
        EC(9) = 181
        EC(10) = 177
        EC(11) = 173
        EC(12) = 169
        EC(13) = 164
        EC(14) = 162
        EC(15) = 160
        EC(16) = 155
        EC(17) = 151
        EC(18) = 147
        EC(19) = 143
        ' Nineteen rows set the upper bound at 700 and the loop limit at 18.
        Index = 19
        ' Anything below -196 or above 700 returns 0.
        If TempAct > tempold(Index) Or TempAct < tempold(1) Then
            EAuCrNi = 0
        ElseIf TempAct = tempold(Index) Then
            EAuCrNi = EC(Index) * 1000
        Else
            For i = 1 To Index - 1
                If TempAct >= tempold(i) And TempAct < tempold(i + 1) Then
                    Pos = i
                    Exit For
                End If
            Next i
            ' Example: at -60, Pos = 3 (-100 to -20), so 40/80*(199-205)+205 = 202, which becomes
            ' 202000.
            EAuCrNi = (TempAct - tempold(Pos)) / (tempold(Pos + 1) - tempold(Pos)) * (EC(Pos + 1) - EC(Pos)) + EC(Pos)
            EAuCrNi = Math.Round(EAuCrNi * 1000, 0)
        End If
    End Function
    ''' <summary>
    ''' Same 12-point range as ECLow, with a different value table.
    ''' </summary>
    Function EHighCr(ByVal TempAct As Double) As Double
        ' Solution ID:     000000145
        Dim tempold(11) As Single
        Dim EC(11) As Single
        Dim i, Pos, Index As Integer
        tempold(0) = 0
        tempold(1) = -20
        tempold(2) = 20
        tempold(3) = 100
        tempold(4) = 150
        tempold(5) = 200
        tempold(6) = 250
        tempold(7) = 300
        tempold(8) = 350
        tempold(9) = 400
        tempold(10) = 450
        tempold(11) = 475
        ' The temperature column matches ECLow, so this function shares its -20 to 475 range.
        EC(0) = 0
        EC(1) = 203
        EC(2) = 201
        EC(3) = 198
        EC(4) = 195
        EC(5) = 191
        EC(6) = 187
        EC(7) = 181
        EC(8) = 175
        EC(9) = 165
        EC(10) = 156
        EC(11) = 153
        Index = 11
        If TempAct > tempold(Index) Or TempAct < tempold(1) Then
            EHighCr = 0
        ElseIf TempAct = tempold(Index) Then
            ' At exactly 475 the result is 153000.
            EHighCr = EC(Index) * 1000
        Else
            For i = 1 To Index - 1
                If TempAct >= tempold(i) And TempAct < tempold(i + 1) Then
                    Pos = i
                    Exit For
                End If
            Next i
            ' Example: at 440, Pos = 9 (400 to 450), so 40/50*(156-165)+165 = 157.8, which becomes
            ' 157800.
            EHighCr = (TempAct - tempold(Pos)) / (tempold(Pos + 1) - tempold(Pos)) * (EC(Pos + 1) - EC(Pos)) + EC(Pos)
            EHighCr = Math.Round(EHighCr * 1000, 0)
        End If
    End Function
    ''' <summary>
    ''' Key picks the table, 1 to 6. Any other numeric key matches no case and returns 0.
    ''' </summary>
    Function Eread(ByVal TempAct As Double, ByVal Key As String) As Double
        ' Key is a String but the cases are integers, so the key is converted to a number for each
        ' comparison; "3", for example, selects ELowCrMo. Because the chosen function also returns
        ' 0 for an out-of-range temperature, a 0 here can mean either a key with no table or a
        ' temperature outside that table.
        Select Case Key
            Case 1
                Eread = ECLow(TempAct)
            Case 2
                Eread = ECMn(TempAct)
            Case 3
                Eread = ELowCrMo(TempAct)
            Case 4
                Eread = EMidCrMo(TempAct)
            Case 5
                ' Key 5 gives the only table that accepts temperatures below -20 or above 600.
                Eread = EAuCrNi(TempAct)
            Case 6
                Eread = EHighCr(TempAct)
        End Select

    End Function
End Module
