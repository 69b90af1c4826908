' Passes non-empty error text to ExUtil.ExLog, except refused-connection errors; non-error text is
' dropped.
Imports EBoardroom.Communication
Imports M2Common
Imports M2Common.Util

Public Class EBLogger

	Public Sub Log(ByVal text As String, ByVal isError As Boolean)
		If Empty(text) Then Exit Sub
		If (isError AndAlso Not text.Contains("target machine actively refused")) Then ExUtil.ExLog(text)
	End Sub

	Public Event LogWrite(ByVal Text As String)
	Public Connection As IConnection
End Class
