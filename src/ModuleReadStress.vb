''' <summary>
''' Pulls stress and pressure values out of text result files in a folder and returns them as
''' Double. The three stress readers share one fixed-column layout: they skip to a row chosen by the
''' path number, cut an 8-character field at column 38, and let Finally close the file whatever
''' happens. The Pm+Pb and total readers take the largest of three consecutive rows. ReadSintMax and
''' ReadPcr instead parse a file's first line whole and return 0 on any error.
''' </summary>
Module ModuleReadStress

    ''' <summary>
    ''' Reads a fixed-layout path file "&lt;FileName&gt;\&lt;PathName&gt;&lt;NumPath&gt;.txt". There
    ''' is no Catch here, so a missing file or a short line raises the exception to the caller.
    ''' </summary>
    Public Function ReadPmStress(ByVal FileName As String, ByVal PathName As String, ByVal NumPath As Integer) As Double
        '读取接管与壳体连接点处的一次总体薄膜应力
        ' 输入参数：Filename:文件路径
        '          NumPath:应力路径编号 
        ' 传出参数：read:一次总体薄膜应力
        Dim i, NRowStress, FirstStress, StrLenthStress As Integer
        ' Path 1 targets row 16 and every other path row 14, so path 1 files are read two rows
        ' lower.
        If NumPath = 1 Then
            NRowStress = 14 + 2
        Else
            NRowStress = 12 + 2
        End If
        ' The value is the 8 characters at zero-based columns 38 to 45; a target row shorter than
        ' 46 characters makes Substring throw.
        FirstStress = 36 + 2
        StrLenthStress = 10 - 2
        Dim line, res As String
        Dim myFile As System.IO.StreamReader
        myFile = System.IO.File.OpenText(FileName + "\" + PathName + NumPath.ToString + ".txt")
        Try
            ' After the loop, line holds row NRowStress; if the file ends first, ReadLine yields
            ' Nothing and the Substring call throws.
            For i = 1 To NRowStress
                line = myFile.ReadLine()
            Next i
            res = line.Substring(FirstStress, StrLenthStress)
            ' The text field is converted to Double on assignment, so a blank or non-numeric field
            ' throws instead of returning.
            ReadPmStress = res
            System.Console.WriteLine("The end of the stream has been reached.")
        Finally
            myFile.Close()
        End Try
    End Function

    Public Function ReadPmPbStress(ByVal FileName As String, ByVal PathName As String, ByVal NumPath As Integer) As Double
        '读取接管与壳体连接点处的一次薄膜加弯曲应力
        ' 输入参数：Filename:文件路径
        '          NumPath:应力路径编号 
        ' 传出参数：read:一次薄膜加弯曲应力
        Dim i, NRowStress, FirstStress, StrLenthStress As Integer
        ' Three consecutive rows are read: 34 to 36 for path 1, 32 to 34 otherwise.
        If NumPath = 1 Then
            NRowStress = 32 + 2
        Else
            NRowStress = 30 + 2
        End If
        FirstStress = 36 + 2
        StrLenthStress = 10 - 2
        Dim line, res As String
        Dim myFile As System.IO.StreamReader
        myFile = System.IO.File.OpenText(FileName + "\" + PathName + NumPath.ToString + ".txt")
        Try
            For i = 1 To NRowStress
                line = myFile.ReadLine()
            Next i
            res = line.Substring(FirstStress, StrLenthStress)
            Dim res1 As Double = res
            line = myFile.ReadLine()
            res = line.Substring(FirstStress, StrLenthStress)
            Dim res2 As Double = res
            line = myFile.ReadLine()
            res = line.Substring(FirstStress, StrLenthStress)
            Dim res3 As Double = res
            ' Returns the largest of the three rows, e.g. 120.5, 131.2 and 98.0 give 131.2.
            Dim allRes As Double = Math.Max(res1, Math.Max(res2, res3))
            ReadPmPbStress = allRes
            System.Console.WriteLine("The end of the stream has been reached.")
        Finally
            myFile.Close()
        End Try
    End Function

    Public Function ReadTotalStress(ByVal FileName As String, ByVal PathName As String, ByVal NumPath As Integer) As Double
        '读取接管与壳体连接点处的总应力
        ' 输入参数：Filename:文件路径
        '          NumPath:应力路径编号 
        ' 传出参数：read:总应力
        Dim i, NRowStress, FirstStress, StrLenthStress As Integer
        ' Same three-row maximum as ReadPmPbStress, on rows 54 to 56 for path 1 and 52 to 54
        ' otherwise.
        If NumPath = 1 Then
            NRowStress = 52 + 2
        Else
            NRowStress = 50 + 2
        End If
        FirstStress = 36 + 2
        StrLenthStress = 10 - 2
        Dim line, res As String
        Dim myFile As System.IO.StreamReader
        myFile = System.IO.File.OpenText(FileName + "\" + PathName + NumPath.ToString + ".txt")
        Try
            For i = 1 To NRowStress
                line = myFile.ReadLine()
            Next i
            res = line.Substring(FirstStress, StrLenthStress)
            Dim res1 As Double = res
            line = myFile.ReadLine()
            res = line.Substring(FirstStress, StrLenthStress)
            Dim res2 As Double = res
            line = myFile.ReadLine()
            res = line.Substring(FirstStress, StrLenthStress)
            Dim res3 As Double = res
            Dim allRes As Double = Math.Max(res1, Math.Max(res2, res3))
            ReadTotalStress = allRes
            System.Console.WriteLine("The end of the stream has been reached.")
        Finally
            myFile.Close()
        End Try
    End Function

    Public Function ReadSintMax(ByVal FileName As String, ByVal txtName As String) As Double
        '读取接管与壳体连接点处的SINT最高点的验算点坐标
        ' 输入参数：Filename:文件路径
        ' 传出参数：read:SINT最高点的验算点坐标
        Dim myFile As System.IO.StreamReader
        ' line is a Double, so the first line is parsed on assignment; a parse or open failure
        ' lands in Catch and returns 0.
        Dim line As Double
        Try
            myFile = System.IO.File.OpenText(FileName + "\" + txtName + ".txt")
            line = myFile.ReadLine()
            ReadSintMax = line
            System.Console.WriteLine("The end of the stream has been reached.")
            myFile.Close()
        Catch e As Exception
            ' myFile is still Nothing when OpenText itself failed, so it is closed only if it was
            ' opened.
            If myFile IsNot Nothing Then myFile.Close()
            ReadSintMax = 0
        End Try
    End Function

    Public Function ReadPcr(ByVal FileName As String, ByVal txtName As String) As Double
        '读取临界失稳压力
        ' 输入参数：Filename:文件路径
        ' 传出参数：read:临界失稳压力
        Dim myFile As System.IO.StreamReader
        Dim line As Double
        Try
            ' Unlike ReadSintMax, no extension is appended; txtName must be the full file name.
            myFile = System.IO.File.OpenText(FileName + "\" + txtName)
            line = myFile.ReadLine()
            ReadPcr = line
            System.Console.WriteLine("The end of the stream has been reached.")
            myFile.Close()
        Catch e As Exception
            If myFile IsNot Nothing Then myFile.Close()
            ReadPcr = 0
        End Try
    End Function
End Module
