Option Strict Off
Option Explicit On 
Module ModuleForm
	Public FrmReg1 As New FrmReg
	Public FrmMain1 As New FormMain
	Public FrmSkirt1 As New FrmSkirt
	Public CheckError(15) As String

    ''' <summary>
    ''' The program's start: runs the window StartForm chooses.
    ''' </summary>
    Public Sub Main()
        Application.Run(StartForm())
    End Sub

    ''' <summary>
    ''' The main window when license.ini's second line is the password for the date stored in its
    ''' first line, as FrmReg checks it; the registration window otherwise.
    ''' </summary>
    Public Function StartForm() As Form
        Try
            Dim lines() As String = IO.File.ReadAllLines(Application.StartupPath() + "\license.ini")
            Dim days As Long = DateDiff("d", CDate("2010-1-1 20:33:55"), CDate(StrPass(lines(0))))
            If CLng(lines(1)) = Password(GetHardDiskID() + days) Then Return FrmMain1
        Catch ex As Exception
        End Try
        Return FrmReg1
    End Function

    ''' <summary>
    ''' Returns sname unchanged when flag is True and an empty string otherwise, typed as Object.
    ''' </summary>
    Public Function CheckErrorName(ByVal sname As String, ByVal flag As Boolean) As Object
        If flag = True Then
        Else
            sname = ""
        End If
        CheckErrorName = sname
    End Function
End Module
