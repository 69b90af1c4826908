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

	''' <summary>The item with the smallest key, or Nothing when there is none.</summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function MinElement(Of T, K As IComparable)(ByVal Items As IEnumerable(Of T), ByVal KeySelector As Func(Of T, K)) As T
		Dim oBest As T = Nothing
		Dim oBestKey As K = Nothing
		Dim fFound As Boolean = False
		For Each oItem As T In Ne(Items)
			Dim oKey As K = KeySelector(oItem)
			If Not fFound OrElse (oKey IsNot Nothing AndAlso oKey.CompareTo(oBestKey) < 0) Then
				oBest = oItem
				oBestKey = oKey
				fFound = True
			End If
		Next
		Return oBest
	End Function

	''' <summary>Adds the item to the list and returns the list, so the call can be chained.</summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function AddItem(Of T)(ByVal Items As List(Of T), ByVal Item As T) As List(Of T)
		Items.Add(Item)
		Return Items
	End Function

	''' <summary>A dictionary of the items by key in which a repeated key keeps the first item instead of throwing.</summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function ToDictionarySafe(Of T, K, V)(ByVal Items As IEnumerable(Of T), ByVal KeySelector As Func(Of T, K), ByVal ValueSelector As Func(Of T, V)) As Dictionary(Of K, V)
		Dim d As New Dictionary(Of K, V)
		For Each oItem As T In Ne(Items)
			Dim oKey As K = KeySelector(oItem)
			If oKey IsNot Nothing AndAlso Not d.ContainsKey(oKey) Then d.Add(oKey, ValueSelector(oItem))
		Next
		Return d
	End Function

	''' <summary>Makes each column's current value in the row the column's default for new rows (null values are skipped).</summary>
	Public Sub CopyRowValuesToDefaults(ByVal Row As DataRow)
		If Row Is Nothing Then Return
		For Each oColumn As DataColumn In Row.Table.Columns
			If oColumn.AutoIncrement OrElse oColumn.ReadOnly Then Continue For
			If Not Row.IsNull(oColumn) Then oColumn.DefaultValue = Row(oColumn)
		Next
	End Sub

	''' <summary>The kind of drive the path is on (CD-ROM, fixed, network ...); Unknown when it cannot be told.</summary>
	Public Function GetDriveType(ByVal Path As String) As DriveType
		Try
			Return New DriveInfo(System.IO.Path.GetPathRoot(System.IO.Path.GetFullPath(Path))).DriveType
		Catch
			Return DriveType.Unknown
		End Try
	End Function

	''' <summary>The body of a GET of the URL as text; the timeout is in milliseconds.</summary>
	Public Function GetWebRequestString(ByVal URL As String, ByVal TimeoutMS As Integer) As String
		Dim oRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
		oRequest.Timeout = TimeoutMS
		Using oResponse = oRequest.GetResponse(), oReader As New StreamReader(oResponse.GetResponseStream())
			Return oReader.ReadToEnd()
		End Using
	End Function

	''' <summary>The color of a hue (0 to 1), saturation and brightness (0 to 1) with the given alpha.</summary>
	Public Function HSBToRGB(ByVal Alpha As Integer, ByVal Hue As Double, ByVal Saturation As Double, ByVal Brightness As Double) As System.Drawing.Color
		Dim r, g, b As Double
		If Saturation = 0 Then
			r = Brightness : g = Brightness : b = Brightness
		Else
			Dim h As Double = (Hue - Math.Floor(Hue)) * 6
			Dim f As Double = h - Math.Floor(h)
			Dim p As Double = Brightness * (1 - Saturation)
			Dim q As Double = Brightness * (1 - Saturation * f)
			Dim t As Double = Brightness * (1 - Saturation * (1 - f))
			Select Case CInt(Math.Floor(h))
				Case 0 : r = Brightness : g = t : b = p
				Case 1 : r = q : g = Brightness : b = p
				Case 2 : r = p : g = Brightness : b = t
				Case 3 : r = p : g = q : b = Brightness
				Case 4 : r = t : g = p : b = Brightness
				Case Else : r = Brightness : g = p : b = q
			End Select
		End If
		Return System.Drawing.Color.FromArgb(Alpha, CInt(r * 255), CInt(g * 255), CInt(b * 255))
	End Function

	''' <summary>True when some row has one of the comma-separated fields empty (the fields are required).</summary>
	Public Function ValidateRequiredFields(ByVal Rows As DataRow(), ByVal Fields As String) As Boolean
		Dim asFields As String() = Fields.Split(","c).Select(Function(f) f.Trim).Where(Function(f) f <> "").ToArray
		For Each oRow As DataRow In Ne(Rows)
			If oRow.RowState = DataRowState.Deleted OrElse oRow.RowState = DataRowState.Detached Then Continue For
			For Each sField As String In asFields
				If oRow.IsNull(sField) OrElse String.IsNullOrWhiteSpace(oRow(sField).ToString) Then Return True
			Next
		Next
		Return False
	End Function

End Module
