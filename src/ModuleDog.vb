''' <summary>
''' Keeps one program-wide FrmMain and FrmReg instance, and a Dog class that pairs the native
''' DogRead import from Check with defaults: 0 bytes, address 1, serial 0.
''' </summary>
Module ModuleDog
    Public FrmMain1 As New FrmMain
    Public FrmReg1 As New FrmReg
    Public Class Dog
        Inherits Object
        Declare Function DogRead_Str Lib "Check" Alias "DogRead" (ByVal DogBytes As Integer, ByVal DogAddr As Integer, ByRef DogData As String) As Integer
        Public DogBytes As Integer
        Public DogAddr As Integer
        Public DogSN As Integer
        Public Sub New()
            MyBase.new()
            DogBytes = 0
            DogAddr = 1
            DogSN = 0
        End Sub
    End Class

End Module
