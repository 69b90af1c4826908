Imports System.IO

''' <summary>
''' More of the shared helpers, those the program (020) calls as Util.X: iteration with an index,
''' text and unit conversions, logins, paths and URLs, registry values, and the row errors of a
''' table.
''' </summary>
Partial Public Module Util

	''' <summary>
	''' Calls the action with each item and its index (from 0); no items, no calls.
	''' </summary>
	Public Sub ForEach(Of T)(ByVal Items As IEnumerable(Of T), ByVal Action As Action(Of Integer, T))
		If Items Is Nothing Then Return
		Dim i As Integer = 0
		For Each oItem As T In Items
			Action(i, oItem)
			i += 1
		Next
	End Sub

	''' <summary>
	''' Nothing for blank text, else the text itself.
	''' </summary>
	Public Function NullIfEmpty(ByVal Text As String) As String
		If Empty(Text) Then Return Nothing
		Return Text
	End Function

	''' <summary>
	''' The text escaped for a URL (a space becomes %20).
	''' </summary>
	Public Function URLEncode(ByVal Text As String) As String
		If Text Is Nothing Then Return String.Empty
		Return Uri.EscapeDataString(Text)
	End Function

	''' <summary>
	''' 1440 twips make an inch.
	''' </summary>
	Public Function InchesToTwips(ByVal Inches As Double) As Integer
		Return CInt(Math.Round(Inches * 1440))
	End Function

	Public Function TwipsToInches(ByVal Twips As Double) As Single
		Return CSng(Twips / 1440)
	End Function

	Public Function MillisecondsAgo(ByVal Moment As DateTime) As Double
		Return (Now - Moment).TotalMilliseconds
	End Function

	''' <summary>
	''' Splits user@domain or DOMAIN\user; a login with neither takes this machine's name as its
	''' domain.
	''' </summary>
	Public Sub SplitLogin(ByVal FullLogin As String, ByRef Domain As String, ByRef UserName As String)
		Dim iPos As Integer
		If FullLogin.IndexOf("@") > 0 Then
			iPos = FullLogin.LastIndexOf("@")
			UserName = FullLogin.Substring(0, iPos)
			Domain = FullLogin.Substring(iPos + 1)
		ElseIf FullLogin.IndexOf("\") > 0 Then
			iPos = FullLogin.LastIndexOf("\")
			UserName = FullLogin.Substring(iPos + 1)
			Domain = FullLogin.Substring(0, iPos)
		Else
			UserName = FullLogin
			Domain = Environment.MachineName
		End If
	End Sub

	Public Function ToByte(ByVal Value As Object) As Byte
		Return Convert.ToByte(Value)
	End Function

	Public Sub SwapT(Of T)(ByRef A As T, ByRef B As T)
		Dim oTemp As T = A
		A = B
		B = oTemp
	End Sub

	''' <summary>
	''' True when the file or folder exists; a path that does not answer within the timeout (an
	''' unreachable share) counts as missing.
	''' </summary>
	Public Function PathExists(ByVal Path As String, ByVal TimeoutMilliseconds As Integer) As Boolean
		If Empty(Path) Then Return False
		Dim oCheck = Threading.Tasks.Task.Run(Function() Directory.Exists(Path) OrElse File.Exists(Path))
		Return oCheck.Wait(TimeoutMilliseconds) AndAlso oCheck.Result
	End Function

	''' <summary>
	''' The address, made absolute against the base address when it is relative.
	''' </summary>
	Public Function ParseURI(ByVal Address As String, ByVal BaseAddress As String) As Uri
		Dim oUri As Uri = Nothing
		If Uri.TryCreate(Address, UriKind.Absolute, oUri) Then Return oUri
		Return New Uri(New Uri(BaseAddress), Address)
	End Function

	''' <summary>
	''' True on Windows XP (NT 5.1) or later.
	''' </summary>
	Public Function IsXPOrHigher() As Boolean
		Dim oInfo As OperatingSystem = Environment.OSVersion
		Return oInfo.Platform = PlatformID.Win32NT AndAlso oInfo.Version.CompareTo(New System.Version(5, 1)) >= 0
	End Function

	''' <summary>
	''' Clears the errors set on the table's rows and their columns.
	''' </summary>
	Public Sub ClearErrors(ByVal Table As DataTable)
		If Table Is Nothing Then Return
		For Each oRow As DataRow In Table.Rows
			oRow.ClearErrors()
		Next
	End Sub

	''' <summary>
	''' A registry value (KEY\path, value name; Nothing for the key's default value), or the default
	''' when the key or value is missing.
	''' </summary>
	Public Function GetRegValue(ByVal KeyPath As String, ByVal ValueName As String, ByVal DefaultValue As Object) As Object
		Try
			Return If(Microsoft.Win32.Registry.GetValue(KeyPath, ValueName, DefaultValue), DefaultValue)
		Catch ex As Exception
			Return DefaultValue
		End Try
	End Function

End Module
