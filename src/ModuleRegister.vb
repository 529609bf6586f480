' A license number is derived from the C: drive's volume serial. GetHardDiskID reads the serial
' through the Windows GetVolumeInformation call. Password sums each decimal digit of a Long times
' its position, cubes the sum and adds 99.
Option Strict Off
Option Explicit On 
Module ModuleRegister
    Public systemDirectoryStr As String
    '获取硬盘卷标号---------------------------------
    Private Declare Function GetVolumeInformation Lib "kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Long, ByVal lpMaximumComponentLength As Integer, ByVal lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer

    Private Declare Function mciExecute Lib "winmm.dll" (ByVal lpstrCommand As String) As Long
    Private Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Long, ByVal hwndCallback As Long) As Long
    Public Function GetHardDiskID() As Object
        Dim VolumeSerialNumber As Long, MaximumComponentLength As Integer, FileSystemFlags As Integer
        Dim VOLUMENAME As String = New String(Chr(0), 255), FILESYSTEM As String = New String(Chr(0), 255)
        Dim DriveLetter As String = "C:\"
        ' The serial comes back through the ByRef argument, and the call's own return value is not
        ' checked.
        Call GetVolumeInformation(DriveLetter, VOLUMENAME, 256, VolumeSerialNumber, MaximumComponentLength, FileSystemFlags, FILESYSTEM, 256)
        GetHardDiskID = VolumeSerialNumber
    End Function

    '根据序列号生成密码---------------------------------
    Public Function Password(ByVal HardDiskID As Long) As Object
        Dim AStr As Long
        Dim Temp As Integer, Len1 As Integer, i As Integer
        '获取序列号
        AStr = 0
        Dim str0 As String
        str0 = Trim(CStr(HardDiskID))
        Len1 = Len(str0)
        For i = 1 To Len1
            Temp = CInt(Mid(str0, i, 1))
            ' For 123 the sum is 1×1 + 2×2 + 3×3 = 14, and 14³ + 99 gives 2843.
            AStr = AStr + Temp * i
        Next
        AStr = CLng(AStr ^ 3 + 99)
        Password = (AStr)
    End Function
End Module
