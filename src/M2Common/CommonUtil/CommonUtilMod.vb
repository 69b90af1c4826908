Imports System.Runtime.CompilerServices

Namespace CommonUtil
' This module contains common functions that can be applied to variables used throughout the application
Public Module CommonUtilMod

	<System.Runtime.CompilerServices.Extension()>
	Public Function ToInt(longValue As Long) As Integer
		Return CInt(longValue)
	End Function

	Public Function ToLong(intValue As Integer) As Long
		Return CLng(intValue)
	End Function

End Module
End Namespace
