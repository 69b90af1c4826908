' Compares and hashes data-row cell values so that nulls, DBNull, byte arrays and strings match by
' content rather than by reference. Option Compare Text makes the late-bound = in Equals compare
' strings case-insensitively. GetHashCode builds string hashes from a sort key that ignores case,
' kana type and width, so strings that differ only in those ways hash alike.
Option Compare Text

Imports System.Globalization


Public Class DataRowItemComparer
	Implements IEqualityComparer(Of Object)

	Public Overloads Function Equals(x As Object, y As Object) As Boolean Implements IEqualityComparer(Of Object).Equals
		' Two Nothing values, or two DBNull values, count as equal. A mix of the two does not.
		If (x Is Nothing AndAlso y Is Nothing) OrElse (x Is DBNull.Value AndAlso y Is DBNull.Value) Then Return True
		If (x Is Nothing OrElse y Is Nothing) Then Return False
		If x.Equals(y) Then Return True

		Dim aBytesX As Byte() = TryCast(x, Byte())
		Dim aBytesY As Byte() = TryCast(y, Byte())
		If (aBytesX IsNot Nothing) AndAlso (aBytesY IsNot Nothing) Then
			If (aBytesX.Length <> aBytesY.Length) Then Return False

			For i As Integer = 0 To aBytesX.Length - 1
				If aBytesX(i) <> aBytesY(i) Then
					Return False
				End If
			Next

			Return True
		End If

		' This is reached when Equals failed, for example Integer 1 against Long 1L, or "abc"
		' against "ABC". The late-bound = converts and compares them, and DBNull is excluded
		' before it is reached.
		If (x IsNot DBNull.Value) AndAlso (y IsNot DBNull.Value) AndAlso (x = y) Then Return True

		Return False

	End Function

	Public Overloads Function GetHashCode(dataRowItem As Object) As Integer Implements IEqualityComparer(Of Object).GetHashCode
		Dim aBytes As Byte() = TryCast(dataRowItem, Byte())
		If aBytes IsNot Nothing Then
			' The hash is seeded with the array length and mixes in each byte after a 5-bit shift.
			' For {1, 2} the value goes 2, then 65, then 2082.
			Dim iHash As Integer = aBytes.Length
			For Each b As Byte In aBytes
				iHash = ((iHash << 5) Xor (iHash >> 27)) Xor b
			Next
			Return iHash
		End If

		Dim sText As String = TryCast(dataRowItem, String)
		If sText IsNot Nothing Then
			Return CultureInfo.CurrentCulture.CompareInfo.GetSortKey(sText, CompareOptions.IgnoreCase Or CompareOptions.IgnoreKanaType Or CompareOptions.IgnoreWidth).GetHashCode()
		End If

		Return dataRowItem.GetHashCode()
	End Function
End Class
