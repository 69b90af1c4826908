''' <summary>
''' Opens a copy of a template document in Word, gathers the ranges marked "Template", "OpeningText"
''' and "ClosingText" inside its "Templates" section, and later copies the best-matching range into
''' a target document. Either constructor records the meeting, plus the resolution in the second
''' one, and then calls Load, which fills three lists with EnhancedTemplateItem objects that each
''' hold a reference back to this helper. GetBestTemplate asks every item for a MatchScore and
''' returns the range of the top scorer. The Insert methods copy that range through the clipboard
''' and paste it at the start or end of the target's "Templates" section. The template document
''' stays open from Load until Close.
''' </summary>
Friend Class EnhancedTemplateHelper

	''' <summary>
	''' Set only by the first constructor; the resolution constructor leaves it at the enum's
	''' default value.
	''' </summary>
	Public miVersion As M2Common.TemplateSetDocType
	Public moMeeting As M2Common.DB_1_0.MeetingRow = Nothing
	Public moPrintoutResolution As M2Common.DB_1_0.ResolutionRow = Nothing
	Private moTemplates As New List(Of EnhancedTemplateItem)
	Private moBeforeTextTemplates As New List(Of EnhancedTemplateItem)
	Private moAfterTextTemplates As New List(Of EnhancedTemplateItem)
	''' <summary>
	''' The Word document opened by Load; every range held in the three lists is a duplicate taken
	''' from it.
	''' </summary>
	Private moDoc As Microsoft.Office.Interop.Word.Document

	Public Sub New(ByVal sPath As String, _
	 ByVal iVersion As M2Common.TemplateSetDocType, _
	 ByVal oMeeting As M2Common.DB_1_0.MeetingRow)

		miVersion = iVersion
		moMeeting = oMeeting

		' Now Try and load all segments
		Load(sPath)
	End Sub
	''' <summary>
	''' miVersion is not assigned here, and the meeting is taken from the resolution's own
	''' MeetingRow.
	''' </summary>
	Public Sub New(ByVal sPath As String, _
	 ByVal oResoloution As M2Common.DB_1_0.ResolutionRow)

		moPrintoutResolution = oResoloution
		moMeeting = oResoloution.MeetingRow

		' Now Try and load all segments
		Load(sPath)
	End Sub

	Public ReadOnly Property Meeting() As M2Common.DB_1_0.MeetingRow
		Get
			Return moMeeting
		End Get
	End Property

	Public ReadOnly Property Version() As M2Common.TemplateSetDocType
		Get
			Return miVersion
		End Get
	End Property

	''' <summary>Reads templates from path into moTemplates</summary>
	''' <param name="sSrcPath">The source location.</param>
	Private Sub Load(ByVal sSrcPath As String)
		' Word opens the path returned by CreateTempFile rather than sSrcPath itself.
		Dim sTempPath As String = Main.Data.CreateTempFile(sSrcPath)
		moDoc = Main.App.WordOpenDocument(sTempPath, "Insert Templates", True, False)

		' Search for the "templates" HTML Div
		Dim oRange As Microsoft.Office.Interop.Word.Range
		oRange = moDoc.Content

		' When no "Templates" section is found, all three lists stay empty, so every GetBest call
		' returns Nothing.
		If WordUtil.Word_FindHTMLWithAttributes(oRange, "Templates") Then
			' Now that we have the "templates" section, load all of the templates
			Dim aoRanges As List(Of Microsoft.Office.Interop.Word.Range)
			Dim aoAttributes As List(Of Dictionary(Of String, String))
			aoRanges = New List(Of Microsoft.Office.Interop.Word.Range)
			aoAttributes = New List(Of Dictionary(Of String, String))
			' Each search is given oRange.Duplicate, so all three searches start from the same
			' range.
			WordUtil.Word_FindHTMLRangesWithAttributes(oRange.Duplicate, "Template", aoRanges, aoAttributes)
			' aoRanges and aoAttributes are parallel lists, so index iLoop pairs a range with its
			' attribute dictionary.
			For iLoop As Integer = 0 To aoRanges.Count - 1
				AddTemplate(aoRanges(iLoop), aoAttributes(iLoop))
			Next

			' Now look for the opening text
			aoRanges.Clear()
			' Both lists are emptied so the next search fills them from index 0 and the pairing by
			' index still holds.
			aoAttributes.Clear()
			WordUtil.Word_FindHTMLRangesWithAttributes(oRange.Duplicate, "OpeningText", aoRanges, aoAttributes)
			For iLoop As Integer = 0 To aoRanges.Count - 1
				AddBeforeTextTemplate(aoRanges(iLoop), aoAttributes(iLoop))
			Next

			' And the closing text
			aoRanges.Clear()
			aoAttributes.Clear()
			WordUtil.Word_FindHTMLRangesWithAttributes(oRange.Duplicate, "ClosingText", aoRanges, aoAttributes)
			For iLoop As Integer = 0 To aoRanges.Count - 1
				AddAfterTextTemplate(aoRanges(iLoop), aoAttributes(iLoop))
			Next
		End If
	End Sub

	Private Sub AddTemplate(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oAttrs As Dictionary(Of String, String))
		AddTemplate(oRange, oAttrs, moTemplates)
	End Sub
	Private Sub AddBeforeTextTemplate(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oAttrs As Dictionary(Of String, String))
		AddTemplate(oRange, oAttrs, moBeforeTextTemplates)
	End Sub
	Private Sub AddAfterTextTemplate(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oAttrs As Dictionary(Of String, String))
		AddTemplate(oRange, oAttrs, moAfterTextTemplates)
	End Sub
	Private Sub AddTemplate(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oAttrs As Dictionary(Of String, String), ByVal oDest As List(Of EnhancedTemplateItem))
		' The range is duplicated so the stored item keeps its own copy of the range.
		oDest.Add(New EnhancedTemplateItem(Me, oRange.Duplicate, oAttrs))
	End Sub

	Public Function GetBestTemplate(ByVal oItem As M2Common.AgendaOrMinutesItem) As Microsoft.Office.Interop.Word.Range
		Return GetBestTemplate(oItem, moTemplates)
	End Function
	Public Function GetBestBeforeTextTemplate() As Microsoft.Office.Interop.Word.Range
		' No agenda item applies to opening text, so MatchScore receives Nothing.
		Return GetBestTemplate(Nothing, moBeforeTextTemplates)
	End Function
	Public Function GetBestAfterTextTemplate() As Microsoft.Office.Interop.Word.Range
		Return GetBestTemplate(Nothing, moAfterTextTemplates)
	End Function
	''' <summary>
	''' Only a score above zero can win, because iBestScore starts at 0, and a tie keeps the earlier
	''' template. For scores 0, 3, 3 the second item is returned; for all zeros or an empty list the
	''' result is Nothing.
	''' </summary>
	Private Function GetBestTemplate(ByVal oItem As M2Common.AgendaOrMinutesItem, ByVal oTemplates As List(Of EnhancedTemplateItem)) As Microsoft.Office.Interop.Word.Range
		Dim iBestScore As Integer = 0
		Dim oBestTemplate As EnhancedTemplateItem = Nothing

		' find the highest scoring template
		For Each oTemplate As EnhancedTemplateItem In oTemplates
			Dim iScore As Integer = oTemplate.MatchScore(oItem)
			If iScore > iBestScore Then
				iBestScore = iScore
				oBestTemplate = oTemplate
			End If
		Next
		If oBestTemplate Is Nothing Then
			Return Nothing
		Else
			Return oBestTemplate.GetTemplate()
		End If
	End Function

	' Searches through moTemplates, finds the best template, and then copies it
	' into the specified document.
	Public Sub InsertBestOpeningTextTemplate(ByVal oDoc As Microsoft.Office.Interop.Word.Document)
		Dim oRange As Microsoft.Office.Interop.Word.Range

		' Search for the "templates" HTML Div
		oRange = oDoc.Content

		If WordUtil.Word_FindHTMLWithAttributes(oRange, "Templates") Then

			' first, get the date template.
			Dim oBestBeforeTemplate As Microsoft.Office.Interop.Word.Range = GetBestBeforeTextTemplate()
			If oBestBeforeTemplate IsNot Nothing Then
				' Copy puts the range on the clipboard, replacing whatever it held.
				oBestBeforeTemplate.Copy()

				' now paste into oDoc.content
				Dim oDestRange As Microsoft.Office.Interop.Word.Range = oRange.Duplicate
				' Collapsing to the start makes Paste insert before the section's content instead
				' of replacing it.
				oDestRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseStart)
				oDestRange.Paste()
			End If

			' now try and insert it
			If moPrintoutResolution IsNot Nothing Then
				Dim oBestResTemplate As Microsoft.Office.Interop.Word.Range
				' A temporary agenda item is built from the resolution so it can be scored against
				' the ordinary template list.
				oBestResTemplate = GetBestTemplate(New M2Common.AgendaOrMinutesItem(moPrintoutResolution, Main.Data.Cache, 0, False))
				If oBestResTemplate IsNot Nothing Then
					oBestResTemplate.Copy()

					Dim oDestResRange As Microsoft.Office.Interop.Word.Range = oRange.Duplicate
					oDestResRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
					oDestResRange.Paste()
				End If
			End If
		End If
	End Sub

	Public Sub InsertBestClosingTextTemplate(ByVal oDoc As Microsoft.Office.Interop.Word.Document)
		Dim oRange As Microsoft.Office.Interop.Word.Range

		' Search for the "templates" HTML Div
		oRange = oDoc.Content

		If WordUtil.Word_FindHTMLWithAttributes(oRange, "Templates") Then

			' first, get the date template.
			Dim oBestAfterTemplate As Microsoft.Office.Interop.Word.Range = GetBestAfterTextTemplate()
			If oBestAfterTemplate IsNot Nothing Then
				oBestAfterTemplate.Copy()

				' now paste into oDoc.content
				Dim oDestRange As Microsoft.Office.Interop.Word.Range = oRange.Duplicate
				oDestRange.Collapse(Microsoft.Office.Interop.Word.WdCollapseDirection.wdCollapseEnd)
				oDestRange.Paste()
			End If
		End If
	End Sub

	''' <summary>
	''' Closes the template document opened by Load, not the document passed in, and clears
	''' moTemplates only; the opening and closing lists keep their items.
	''' </summary>
	Public Sub Close(ByVal oDoc As Microsoft.Office.Interop.Word.Document)
		moDoc.Close()
		moTemplates.Clear()
	End Sub

End Class
