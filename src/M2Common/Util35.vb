' Small helpers: emptying a StringBuilder, parsing enums without letting exceptions escape, and
' replacing the process-wide default cultures through CultureInfo's private static fields.
Imports System.Runtime.CompilerServices
Imports System.Reflection
Imports System.Text
Imports System.Globalization


Public Module Util35

	Public Sub Clear(oBuilder As StringBuilder)
		' Length must be set first, because setting Capacity below the current Length throws
		' ArgumentOutOfRangeException.
		oBuilder.Length = 0
		oBuilder.Capacity = 0
	End Sub

	Public Function EnumTryParse(Of T)(str As String, ByRef val As T) As Boolean
		Try
			' Any failure, such as Nothing or an unknown name, returns False and leaves val
			' unchanged. Enum.Parse is case-sensitive here.
			Dim v = [Enum].Parse(GetType(T), str)
			val = DirectCast(v, T)
			Return True
		Catch ex As Exception
			Return False
		End Try
    End Function

    Public Sub SetDefaultThreadCurrentCulture(culture As CultureInfo)
        Dim t As Type = GetType(CultureInfo)
        ' Each field is tried under two alternative names. If neither exists, that culture is left
        ' unchanged and no error is raised.
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic
        Dim f As FieldInfo = t.GetField("s_userDefaultCulture", flags)
        Dim g As FieldInfo = t.GetField("s_userDefaultUICulture", flags)

        If f Is Nothing Then
            f = t.GetField("m_userDefaultCulture", flags)
        End If

        If g Is Nothing Then
            g = t.GetField("m_userDefaultUICulture", flags)
        End If

        If f IsNot Nothing Then
            f.SetValue(Nothing, culture)
        End If

        If g IsNot Nothing Then
            g.SetValue(Nothing, culture)
        End If
    End Sub


End Module
