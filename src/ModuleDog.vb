' Declares the external DogRead routine from the Check library, and a Dog class whose address
' starts at 1 and whose count and serial start at 0.
Option Strict Off
Option Explicit On 
Module ModuleDog
	
    Class Dog
		Public DogBytes As Integer
		Public DogAddr As Integer
		Public DogSN As Integer
		
		Declare Function DogRead_Str Lib "Check" Alias "DogRead" (ByVal DogBytes As Integer, ByVal DogAddr As Integer, ByVal DogData As String) As Integer
		
		'类构造函数
		Public Sub New()
			MyBase.New()
			'初始化
			DogBytes = 0
			DogAddr = 1
			DogSN = 0
		End Sub
	End Class
End Module
