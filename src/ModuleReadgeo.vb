''' <summary>
''' Line-oriented readers that open a text file in a folder, step forward Row lines and return the
''' last line read, whole or as a slice, as text or Double, falling back to 0 or empty text on
''' error; WriteStr writes one line to a file.
''' </summary>
Module ModuleReadgeo
    Public Function ReadPara(ByVal FileName As String, ByVal ProName As String, ByVal txt As String, ByVal Row As Integer) As Double
        Dim myFile As System.IO.StreamReader = Nothing
        Dim k As Integer
        Try
            myFile = System.IO.File.OpenText(FileName + "\" + ProName + "_00." + txt)
            For k = 1 To Row
                ' Every line up to Row is converted to Double as it is read, so a non-numeric line
                ' anywhere before Row returns 0 through Catch; Row below 1 also returns 0.
                ReadPara = myFile.ReadLine()
            Next k
            System.Console.WriteLine("The end of the stream has been reached.")
        Catch e As System.Exception
            ReadPara = 0
        Finally
            If myFile IsNot Nothing Then myFile.Close()
        End Try

    End Function

    Public Function ReadStr(ByVal FileName As String, ByVal ProName As String, ByVal Row As Integer) As String
        Dim myFile As System.IO.StreamReader
        Dim line As String
        Dim k As Integer
        Try
            myFile = System.IO.File.OpenText(FileName + "\" + ProName)
            ' With Row below 1, or a file shorter than Row lines, line ends as Nothing and that is
            ' what is returned.
            For k = 1 To Row
                line = myFile.ReadLine()
            Next k
            ReadStr = line
            System.Console.WriteLine("The end of the stream has been reached.")
            myFile.Close()
        Catch e As System.Exception
            ReadStr = ""
        End Try
    End Function

    Public Function ReadParaCom(ByVal FileName As String, ByVal ProName As String, ByVal Row As Integer, ByVal First As Integer, ByVal Nend As Integer) As Double
        Dim myFile As System.IO.StreamReader = Nothing
        Dim line As String
        Dim k As Integer
        Try
            myFile = System.IO.File.OpenText(FileName + "\" + ProName)
            For k = 1 To Row
                line = myFile.ReadLine()
            Next k
            ' Nend is a length, not an end index: First 5 and Nend 3 take characters 5, 6 and 7,
            ' then convert them to Double.
            ReadParaCom = line.Substring(First, Nend)
            System.Console.WriteLine("The end of the stream has been reached.")
        Catch e As System.Exception
            ReadParaCom = 0
        Finally
            If myFile IsNot Nothing Then myFile.Close()
        End Try

    End Function

    Public Function ReadStrCom(ByVal FileName As String, ByVal ProName As String, ByVal Row As Integer, ByVal First As Integer, ByVal Nend As Integer) As String
        Dim myFile As System.IO.StreamReader = Nothing
        Dim line As String
        Dim k As Integer
        Try
            myFile = System.IO.File.OpenText(FileName + "\" + ProName)
            For k = 1 To Row
                line = myFile.ReadLine()
            Next k
            ReadStrCom = line.Substring(First, Nend)
            System.Console.WriteLine("The end of the stream has been reached.")
        Catch e As System.Exception
            ' Assigning 0 to the String result gives the text "0", not an empty string.
            ReadStrCom = 0
        Finally
            If myFile IsNot Nothing Then myFile.Close()
        End Try
    End Function

    Public Function WriteStr(ByVal FileName As String, ByVal NullPath As String)
        ' CreateText overwrites an existing file and sits outside the Try, so a failure to create
        ' it reaches the caller; only write errors go to a message box.
        Dim myFile As System.IO.StreamWriter = System.IO.File.CreateText(FileName)
        Try
            myFile.WriteLine(NullPath)
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
        System.Console.WriteLine("The end of the stream has been reached.")
        myFile.Close()
    End Function
End Module
