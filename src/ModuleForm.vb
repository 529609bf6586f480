Option Strict Off
Option Explicit On 
Module ModuleForm
	Public FrmReg1 As New FrmReg
	Public FrmMain1 As New FormMain
	Public FrmSkirt1 As New FrmSkirt
	Public CheckError(15) As String
	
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
