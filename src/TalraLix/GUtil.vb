' Picks a font name for drawn signatures. It takes the first installed family from a preferred
' script-font list, checked in list order. Failing that, it takes the first installed family whose
' lower-cased name contains "script", and otherwise Arial.
Imports M2Common

Friend Module GUtil

	Public Function Word_GetDefaultSignatureFont() As String
		'Find first installed script font
		Dim aBestFonts() As String = {
				  "French Script MT",
				  "Rage Italic",
				  "Brush Style Script MT",
				  "Segoe Script",
				  "Lucida Handwriting",
				  "Free Style Script",
				  "Levenim MT",
				  "Monotype Corsiva"}

		Dim sFont As String = ""

		Dim oFontLib As New Drawing.Text.InstalledFontCollection
		Dim aFamilies() As System.Drawing.FontFamily = oFontLib.Families

		'Check for best fonts first
		For Each sTempFont As String In aBestFonts
			For Each oFF As System.Drawing.FontFamily In aFamilies
				If oFF.Name = sTempFont Then
					sFont = sTempFont
					Exit For
				End If
			Next
			' Leaving the outer loop as soon as a name is found makes list order the priority
			' order.
			If Not Util.Empty(sFont) Then Exit For
		Next

		If Util.Empty(sFont) Then

			'Check installed fonts for any other script font
			For Each oFF As System.Drawing.FontFamily In aFamilies
				If oFF.Name.ToLower.Contains("script") Then
					sFont = oFF.Name
					Exit For
				End If
			Next

		End If

		' The font families and the collection are disposed before returning, since only the name
		' string is needed.
		For Each oFF As System.Drawing.FontFamily In aFamilies
			oFF.Dispose()
		Next
		oFontLib.Dispose()

		'Worst case
		If Util.Empty(sFont) Then sFont = "Arial"

		Return sFont

	End Function

End Module
