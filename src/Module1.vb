''' <summary>
''' Provides numeric helpers for a load calculation: running sums of per-level values, a section
''' property built from a diameter and a thickness, readers that load numbers from .ini text files
''' beside the executable, and curve-fit coefficients chosen by a numeric argument and, for some, a
''' category letter. The functions share no state. Each takes its inputs and returns a new value or
''' a new array. The array helpers work on indices 1..n and leave slot 0 unused, so callers must
''' fill their input arrays the same way.
''' </summary>
Module Module1
    '--------------------------------------功能命令
    '地震Fi输出
    Function Calhci(ByVal Array() As Double, ByVal n As Integer)
        ' Returns, for each i in 1..n, the sum of Array(1..i) minus half of Array(i). For
        ' Array(1..3) = 2, 4, 6 this gives 1, 4 and 9. Slots 0 and n+1 stay 0, and Array must hold
        ' indices up to n.
        Dim Hits(0 To n + 1) As Double, i, j As Integer
        For i = 1 To n
            For j = 1 To i
                Hits(i) = Hits(i) + Array(j)
            Next
            Hits(i) = Hits(i) - Array(i) / 2
        Next
        Calhci = Hits
    End Function
    '地震i输出
    Function CalHi(ByVal Array() As Double, ByVal n As Integer)
        ' Each Hits(i) sums Array from i up to n, so the sums run the opposite way to Calhci. For
        ' Array(1..3) = 2, 4, 6 the results are 12, 10 and 6, and Hits(n) is just Array(n).
        Dim Hits(0 To n + 1) As Double, i, j As Integer
        For i = 1 To n
            For j = i To n
                Hits(i) = Hits(i) + Array(j)
            Next
        Next
        CalHi = Hits
    End Function
    '风压输出
    Function CalH00it(ByVal Array() As Double, ByVal n As Integer, ByVal H0_0 As Double)
        ' The result array is fixed at indices 0..100, so n above 100 fails on the write to
        ' H00i(i).
        Dim H00i(100) As Double, i, j As Integer
        For i = 1 To n
            H00i(i) = 0
            For j = 1 To i
                H00i(i) = H00i(i) + Array(j)
            Next
            ' H0_0 is added once to every running sum. For Array(1..3) = 3, 3, 4 and H0_0 = 0.5
            ' this gives 3.5, 6.5 and 10.5.
            H00i(i) += H0_0
        Next
        CalH00it = H00i
    End Function
    ''' <summary>
    ''' Same running sum as CalH00it but with no offset, so entry i is the sum of Array(1..i). The
    ''' result also has the same 100-index limit.
    ''' </summary>
    Function Calhit(ByVal Array() As Double, ByVal n As Integer)
        Dim H00i(100) As Double, i, j As Integer
        For i = 1 To n
            H00i(i) = 0
            For j = 1 To i
                H00i(i) = H00i(i) + Array(j)
            Next
        Next
        Calhit = H00i
    End Function

    Function CalII(ByVal Di As Double, ByVal Delt As Double, ByVal C As Double)
        Dim I As Double
        ' With t = Delt - C, the result is Pi * (Di + t)^3 * t / 8. For Di = 1000, Delt = 10 and C
        ' = 2, t is 8 and the result is Pi * 1008^3, about 3.2176e9.
        I = Pi * ((Di + (Delt - C)) ^ 3) * (Delt - C) / 8
        CalII = I
    End Function
    '导入文本为数组
    Function DataArray(ByVal TxtName As String, ByVal n As Integer)
        Dim i As Integer
        Dim V(100) As Double
        Dim sr As IO.StreamReader
        Try
            ' The file path is the startup folder plus TxtName plus ".ini". If opening fails, a
            ' message box shows the exception and sr stays Nothing.
            sr = IO.File.OpenText(Application.StartupPath & "\" & TxtName & ".ini")

        Catch xcp As Exception
            MsgBox(xcp.ToString)
        End Try

        For i = 1 To n
            Try
                ' Each line is converted to Double. Any failure here, including a read when sr is
                ' Nothing or text that does not parse, is caught and stores 0, so a missing file
                ' yields n zeros.
                V(i) = sr.ReadLine
            Catch ex As Exception
                V(i) = 0
            End Try

        Next
        Console.WriteLine("The end of the stream has been reached.")
        If sr IsNot Nothing Then sr.Close()
        DataArray = V
    End Function

    ''' <summary>
    ''' Reads the first n lines and keeps only the last one read, so the result is line n converted
    ''' to Double.
    ''' </summary>
    Function Data(ByVal TxtName As String, ByVal n As Integer)

        Dim i As Integer
        Dim V As Double
        Dim sr As IO.StreamReader
        Try
            sr = IO.File.OpenText(Application.StartupPath & "\" & TxtName & ".ini")

        Catch xcp As Exception
            MsgBox(xcp.ToString)
        End Try

        ' If the file did not open, the function returns V at its default of 0.
        If sr Is Nothing Then Return V
        Try
            For i = 1 To n
                V = sr.ReadLine
            Next
            Console.WriteLine("The end of the stream has been reached.")
        Finally
            ' Finally closes the reader even when a conversion throws. That exception still
            ' propagates to the caller after the close.
            sr.Close()
        End Try
        Data = V
    End Function
    Function WindKesai1(ByVal T1 As Double)
        Dim a, b, c, d, e, f, g, x, y As Double
        x = T1
        ' The cases are tested in order, so "Is < 3" covers 0.25 up to 3 and "Is < 5" covers 3 up
        ' to 5.
        Select Case x
            Case Is < 0.25
                y = 1
            Case Is < 3
                a = 0.04026
                b = 5.61939
                c = -8.78566
                d = 7.42121
                e = -3.23232
                f = 0.69576
                g = -0.05864
                y = a + b * x + c * (x ^ 2) + d * (x ^ 3) + e * (x ^ 4) + f * (x ^ 5) + g * (x ^ 6)
            Case Is < 5
                a = 1.2
                b = 0.65
                c = -0.05
                ' At x = 5 this quadratic gives 1.2 + 3.25 - 1.25 = 3.2, which matches the
                ' constant branch below. At x = 4 it gives 3.0.
                y = a + b * x + c * (x ^ 2)
            Case Is >= 5
                y = 3.2
        End Select
        y = Math.Round(y, 1)
        WindKesai1 = y
    End Function
    Function WindNiui(ByVal ABC As String, ByVal Hit As Double)
        Dim a, b, c, d, e, z, Niui As Double
        ' Each letter from A to D picks its own set of coefficients for a fifth-degree polynomial
        ' in Hit. Any other string leaves Niui at 0. For Hit = 0 only the constant remains, so "A"
        ' gives 0.71.
        If ABC = "A" Then
            a = 0.71091
            b = 0.00849
            c = -0.000161115
            d = 0.00000152768
            e = -0.00000000712446
            z = 0.0000000000126695
            Niui = a + b * Hit + c * (Hit ^ 2) + d * (Hit ^ 3) + e * (Hit ^ 4) + z * (Hit ^ 5)
        ElseIf ABC = "B" Then
            a = 0.6194
            b = 0.01239
            c = -0.000244875
            d = 0.00000249118
            e = -0.0000000122824
            z = 0.0000000000228152
            Niui = a + b * Hit + c * (Hit ^ 2) + d * (Hit ^ 3) + e * (Hit ^ 4) + z * (Hit ^ 5)
        ElseIf ABC = "C" Then
            a = 0.52464
            b = 0.01378
            c = -0.000222368
            d = 0.00000193616
            e = -0.00000000845783
            z = 0.0000000000143358
            Niui = a + b * Hit + c * (Hit ^ 2) + d * (Hit ^ 3) + e * (Hit ^ 4) + z * (Hit ^ 5)
        ElseIf ABC = "D" Then
            a = 0.37059
            b = 0.01923
            c = -0.000335391
            d = 0.00000325577
            e = -0.0000000155379
            z = 0.000000000028169
            Niui = a + b * Hit + c * (Hit ^ 2) + d * (Hit ^ 3) + e * (Hit ^ 4) + z * (Hit ^ 5)
        End If
        Niui = Math.Round(Niui, 2)
        WindNiui = Niui
    End Function

    ''' <summary>
    ''' Evaluates -2.17 plus coe(i) * hitH^i for i = 1..9. coe(0) and coe(10) are never used, and
    ''' hitH = 0 returns -2.17.
    ''' </summary>
    Function WindFizi(ByVal hitH As Double)
        Dim a, y As Double
        Dim coe(10) As Double
        Dim i As Integer
        a = -2.17
        coe(1) = 62.81841
        coe(2) = -730.86071
        coe(3) = 4588.30831
        coe(4) = -17211.73611
        coe(5) = 40440.91435
        coe(6) = -59944.44444
        coe(7) = 54353.50529
        coe(8) = -27480.15873
        coe(9) = 5924.82363
        y = a
        For i = 1 To 9
            y = y + coe(i) * (hitH ^ i)
        Next
        y = Math.Round(y, 2)
        WindFizi = y
    End Function
    ''' <summary>
    ''' Computes the power law a * Hit^z for A, B or C. "D" or any other letter returns 0. For Hit =
    ''' 1 the result is just a rounded to two places: 0.79, 0.48 or 0.28.
    ''' </summary>
    Function Windfi(ByVal ABC As String, ByVal Hit As Double)
        Dim a, fi, z As Double
        If ABC = "A" Then
            a = 0.794
            z = 0.24
            fi = a * (Hit ^ z)
        ElseIf ABC = "B" Then
            a = 0.479
            z = 0.32
            fi = a * (Hit ^ z)
        ElseIf ABC = "C" Then
            a = 0.2822
            z = 0.4033
            fi = a * (Hit ^ z)
        End If
        fi = Math.Round(fi, 2)
        Windfi = fi
    End Function
    '---------------------------------------功能命令结

End Module
