''' <summary>
''' General helpers shared by the forms and the calculation code: reading numbers from text boxes,
''' the seismic influence coefficient, output formatting, small file operations and degree-based
''' trigonometry.
''' </summary>
Module ModuleSub
    Function InputTxt(ByVal Txt As TextBox)
        Dim Result As Double
        ' An empty box counts as 0 silently; non-numeric text also yields 0 but first shows an
        ' error message.
        If Txt.Text = "" Then
            Result = 0
        Else
            Try
                Result = Txt.Text
            Catch ex As Exception
                MsgBox("输入数据有误，可能是非数字！", , "错误提示")
                Result = 0
            End Try
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Piecewise in the period T: rising from 0.45·alfmax at T=0 to alfmax at T=0.1, flat until Tg,
    ''' then falling as (Tg/T)^0.9, never below 0.2·alfmax; e.g. alfmax 0.16, Tg 0.4, T 1.0 gives
    ''' 0.4^0.9·0.16 ≈ 0.070.
    ''' </summary>
    Function Seisalf(ByVal alfmax As Double, ByVal Tg As Double, ByVal T As Double)
        Dim Result As Double
        If T < 0.1 Then
            Result = (5.5 * T + 0.45) * alfmax
        ElseIf (T >= 0.1) And (T < Tg) Then
            Result = alfmax
        ElseIf T >= Tg Then
            Result = ((Tg / T) ^ 0.9) * alfmax
        End If
        If Result < (0.2 * alfmax) Then
            Result = 0.2 * alfmax
        End If
        Return Result
    End Function

    Function StrOutPut(ByVal Name As String, ByVal value As Double) As String
        StrOutPut = Name + "=" + value.ToString
    End Function

    Function StrLock(ByVal pToEncrypt As String) As String '全局应用的函数

        Return pToEncrypt

    End Function

    Function StrPass(ByVal pToDeCrypt As String) As String '全局应用的函数

        Return pToDeCrypt

    End Function


    Sub OutPut(ByVal rich As System.Windows.Forms.RichTextBox, ByVal PName As String, ByVal value As String)
        rich.AppendText(PName + " = " + value + vbCr)
    End Sub

    Function ApdlPass(ByVal pToDeCrypt As String) As String '全局应用的函数

        ' The Base64 text is decoded to bytes, which are read with the system default code page;
        ' malformed Base64 throws FormatException.
        Return System.Text.Encoding.Default.GetString(Convert.FromBase64String(pToDeCrypt))

    End Function

    Sub Writemac(ByVal macPath As String, ByVal macName As String)
        Dim myFile As System.IO.StreamWriter = System.IO.File.CreateText(macPath)
        Try
            myFile.WriteLine(macName)
        Catch e As System.Exception
            MsgBox(e.ToString)
        End Try
        System.Console.WriteLine("The end of the stream has been reached.")
        myFile.Close()
    End Sub

    Sub DeleExt(ByVal ExtPath As String, ByVal Ext As String)
        Dim Filenames As String()
        Dim Eachfile As String
        ' Only files directly in ExtPath are matched; subfolders are left alone.
        Filenames = System.IO.Directory.GetFiles(ExtPath, "*." + Ext)
        For Each Eachfile In Filenames
            System.IO.File.Delete(Eachfile)
        Next Eachfile
    End Sub

    ''' <summary>
    ''' Angles are in degrees, so Tan(45) returns 1.
    ''' </summary>
    Function Tan(ByVal angle As Double)
        Return Math.Tan(Math.PI * angle / 180)
    End Function

    Function Sin(ByVal angle As Double)
        Return Math.Sin(Math.PI * angle / 180)
    End Function

    Function Cos(ByVal angle As Double)
        Return Math.Cos(Math.PI * angle / 180)
    End Function
End Module
