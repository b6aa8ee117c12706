' Reads a named text file from a folder, and writes stress-intensity check lines into a Word
' report, clearing the shared FlagCheckResults flag whenever a check fails.
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices.Marshal

Partial Module ModuleWord
    ''****************从TXT文件中获取数据*******************
    Public Function InsertPathData(ByVal FileName As String, ByVal txtName As String) As String
        Dim myStream As System.IO.StreamReader = Nothing
        Dim myString As String = Nothing
        Try
            ' The folder and name are joined with a backslash and ".txt", so "C:\data" and "steel"
            ' give "C:\data\steel.txt".
            Dim pathSteel As String = FileName + "\" + txtName + ".txt"
            myStream = System.IO.File.OpenText(pathSteel)
            myString = myStream.ReadToEnd()
        Catch ex As Exception
            ' Any failure is shown in a message box, and the function then returns Nothing.
            MsgBox(ex.ToString())
        End Try

        Console.WriteLine("The end of the stream has been reached.")
        ' The stream is Nothing if opening the file failed, so Close is skipped.
        If myStream IsNot Nothing Then
            myStream.Close()
        End If
        Return myString
    End Function

    Sub PmCheck(ByVal StressValue As Double, ByVal StressCheck As Double, ByVal ReportDoc As Document)
        ' The comparison is strict, so a value of 150.00 against a limit of 150.00 goes to the
        ' failure branch.
        If StressValue < StressCheck Then
            InsertTextNotB("    局部薄膜应力强度：SII = " + StressValue.ToString("f2") + " < 1.5KSmt = " + StressCheck.ToString("f2") + " MPa", ReportDoc)
        Else
            ' These routines only set the flag to False and never back to True.
            FlagCheckResults = False
            InsertTextRed("    局部薄膜应力强度：SII = " + StressValue.ToString("f2") + " > 1.5KSmt = " + StressCheck.ToString("f2") + " MPa 不合格！", ReportDoc)
            RecoverBlack(ReportDoc)
        End If
    End Sub
    Sub PmPbCheck(ByVal StressValue As Double, ByVal StressCheck As Double, ByVal ReportDoc As Document)
        If StressValue < StressCheck Then
            InsertTextNotB("    薄膜加弯曲应力强度：SIII = " + StressValue.ToString("f2") + " < 1.5KSmt = " + StressCheck.ToString("f2") + " MPa", ReportDoc)
        Else
            FlagCheckResults = False
            InsertTextRed("    薄膜加弯曲应力强度：SIII = " + StressValue.ToString("f2") + " > 1.5KSmt = " + StressCheck.ToString("f2") + " MPa 不合格！", ReportDoc)
            RecoverBlack(ReportDoc)
        End If
    End Sub

End Module
