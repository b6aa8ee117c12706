''' <summary>
''' Derives a numeric check value from the serial number of volume C:, read through the Win32
''' GetVolumeInformationA call, with Password turning that serial into a number.
''' </summary>
Module ModuleRegister
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" _
        (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, _
        ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Long, _
        ByVal lpMaximumComponentLength As Integer, ByVal lpFileSystemFlags As Integer, _
        ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer
    Private Declare Function mciExecute Lib "winmm.dll" (ByVal lpstrCommand As String) As Long

    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" _
    (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, _
    ByVal uReturnLength As Long, ByVal hwndCallback As Long) As Long


    Public systemDirectoryStr As String  '打包成系统文件的路径

    Public Function GetHardDiskID()
        Dim VolLabel As String '卷标
        Dim VolSerialNum As Long  '卷序号
        Dim FsMaxNameLen As Integer '最大文件名长度
        Dim FsFlag As Integer '系统标记
        Dim FsType As String '文件系统类型
        VolLabel = New String(Chr(0), 255)
        FsType = New String(Chr(0), 255)
        ' Only the serial number, written back through the ByRef argument, is kept; the label and
        ' file-system name buffers are discarded.
        GetVolumeInformation("C:\", VolLabel, 256, VolSerialNum, FsMaxNameLen, FsFlag, FsType, 256)
        GetHardDiskID = VolSerialNum
    End Function


    Function Password(ByVal HardDiskID As Long)
        Dim i As Integer
        Dim num As Long
        num = 0
        Dim Id As Integer
        Dim Hid As String
        Hid = Trim(CStr(HardDiskID))
        Dim kk As Integer
        kk = Len(Hid)
        ' Each decimal digit is weighted by its 1-based position and summed, then cubed plus 99:
        ' 123 gives 1+4+9=14 and 14^3+99=2843.
        For i = 1 To kk
            ' A negative ID puts "-" at position 1, which fails the conversion to Integer and
            ' throws.
            Id = CStr(Mid(Hid, i, 1))
            num = num + Id * i
        Next i
        num = Math.Pow(num, 3) + 99

        Return num
    End Function

End Module
