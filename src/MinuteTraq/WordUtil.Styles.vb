' Finds every stretch of a Word document that carries a given style, and writes that style's
' paragraph formatting back onto the text as direct formatting. Word_FindStyle runs a
' formatting-only Find over the whole document and collects one Word_StyleRange for each match.
' FormatParagraphRange is then called on each collected range. It resets the range to Normal and
' copies the range's Par* values onto its ParagraphFormat, then calls FormatRange.
Imports Word = Microsoft.Office.Interop.Word

Partial Module WordUtil

	''' <summary>
	''' The ranges of the document formatted with a style, each with the formatting the style gives,
	''' for Word_RemoveWordStyles to write back as direct formatting.
	''' </summary>
	Private Function Word_FindStyle(ByVal oDoc As Word.Document, ByVal oStyle As Word.Style) As ArrayList
		Dim aStyleRanges As New ArrayList
		' Find.Execute moves the range it runs on to each match, so the search works on a
		' duplicate and oDoc.Content itself is left unchanged.
		Dim oRange As Word.Range = oDoc.Content.Duplicate
		With oRange.Find
			.ClearFormatting()
			' With empty text and Format set to True, the search matches on the style alone,
			' whatever the text is.
			.Text = ""
			.Style = oStyle
			.Format = True
			.Forward = True
			' wdFindStop ends the search at the end of the document. Without it the search would
			' wrap around and the loop below would never end.
			.Wrap = Word.WdFindWrap.wdFindStop
		End With
		' Each successful Execute moves oRange onto the next match. The loop ends when Execute
		' returns False, so a style that is not used gives an empty list.
		Do While oRange.Find.Execute()
			aStyleRanges.Add(New Word_StyleRange(oRange, oStyle))
		Loop
		Return aStyleRanges
	End Function

	Partial Private Class Word_StyleRange

		''' <summary>Writes a paragraph style's paragraph and font formatting on the range, in place of the style.</summary>
		Public Sub FormatParagraphRange()

			' Only format if a paragraph style
			If Me.Style.Type = Microsoft.Office.Interop.Word.WdStyleType.wdStyleTypeParagraph Then
				' The style is reset before the direct formatting is written. Setting a style
				' after the writes below would replace them.
				Me.Range.Style = "Normal"
				With Me.Range.ParagraphFormat
					' Indents and Spacing
					.AddSpaceBetweenFarEastAndAlpha = CType(Me.ParAddSpaceBetweenFarEastAndAlpha, Integer)
					.AddSpaceBetweenFarEastAndDigit = CType(Me.ParAddSpaceBetweenFarEastAndDigit, Integer)
					.Alignment = Me.ParAlignment
					.AutoAdjustRightIndent = CType(Me.ParAutoAdjustRightIndent, Integer)
					.BaseLineAlignment = Me.ParBaseLineAlignment

					' Borders
					.Borders.AlwaysInFront = Me.ParBordersAlwaysInFront
					' Border distances and line settings are written onto the paragraph's own
					' Borders, so the borders stay after the style is gone.
					.Borders.DistanceFrom = Me.ParBordersDistanceFrom
					.Borders.DistanceFromBottom = Me.ParBordersDistanceFromBottom
					.Borders.DistanceFromLeft = Me.ParBordersDistanceFromLeft
					.Borders.DistanceFromRight = Me.ParBordersDistanceFromRight
					.Borders.DistanceFromTop = Me.ParBordersDistanceFromTop
					.Borders.Enable = CType(Me.ParBordersEnable, Integer)
					.Borders.EnableFirstPageInSection = Me.ParBordersEnableFirstPageInSection
					.Borders.EnableOtherPagesInSection = Me.ParBordersEnableOtherPagesInSection
					.Borders.InsideColor = Me.ParBordersInsideColor
					.Borders.InsideColorIndex = Me.ParBordersInsideColorIndex
					.Borders.InsideLineStyle = Me.ParBordersInsideLineStyle
					.Borders.InsideLineWidth = Me.ParBordersInsideLineWidth
					.Borders.JoinBorders = Me.ParBordersJoinBorders
					.Borders.OutsideColor = Me.ParBordersOutsideColor
					.Borders.OutsideColorIndex = Me.ParBordersOutsideColorIndex
					.Borders.OutsideLineStyle = Me.ParBordersOutsideLineStyle
					.Borders.OutsideLineWidth = Me.ParBordersOutsideLineWidth
					.Borders.Shadow = Me.ParBordersShadow
					.Borders.SurroundFooter = Me.ParBordersSurroundFooter
					.Borders.SurroundHeader = Me.ParBordersSurroundHeader
					.CharacterUnitFirstLineIndent = Me.ParCharacterUnitFirstLineIndent
					.CharacterUnitLeftIndent = Me.ParCharacterUnitLeftIndent
					.CharacterUnitRightIndent = Me.ParCharacterUnitRightIndent
					.DisableLineHeightGrid = CType(Me.ParDisableLineHeightGrid, Integer)
					.FirstLineIndent = Me.ParFirstLineIndent
					.HalfWidthPunctuationOnTopOfLine = CType(Me.ParHalfWidthPunctuationOnTopOfLine, Integer)
					.HangingPunctuation = CType(Me.ParHangingPunctuation, Integer)
					.Hyphenation = CType(Me.ParHyphenation, Integer)
					.KeepTogether = CType(Me.ParKeepTogether, Integer)
					.KeepWithNext = CType(Me.ParKeepWithNext, Integer)
					.LeftIndent = Me.ParLeftIndent
					.LineSpacingRule = Me.ParLineSpacingRule
					.LineSpacing = Me.ParLineSpacing
					.LineUnitAfter = Me.ParLineUnitAfter
					.LineUnitBefore = Me.ParLineUnitBefore
					.NoLineNumber = CType(Me.ParNoLineNumber, Integer)
					.OutlineLevel = Me.ParOutlineLevel
					.PageBreakBefore = CType(Me.ParPageBreakBefore, Integer)
					.ReadingOrder = Me.ParReadingOrder
					.RightIndent = Me.ParRightIndent

					' Shading (Extension)
					.Shading.BackgroundPatternColor = Me.ParShadingBackgroundPatternColor
					.Shading.BackgroundPatternColorIndex = Me.ParShadingBackgroundPatternColorIndex
					.Shading.ForegroundPatternColor = Me.ParShadingForegroundPatternColor
					.Shading.ForegroundPatternColorIndex = Me.ParShadingForegroundPatternColorIndex
					.Shading.Texture = Me.ParShadingTexture

					' Space
					.SpaceAfter = Me.ParSpaceAfter
					.SpaceAfterAuto = CType(Me.ParSpaceAfterAuto, Integer)
					.SpaceBefore = Me.ParSpaceBefore
					.SpaceBeforeAuto = CType(Me.ParSpaceBeforeAuto, Integer)

					' Line and Page Breaks
					.WidowControl = CType(Me.ParWidowControl, Integer)
					.WordWrap = CType(Me.ParWordWrap, Integer)
				End With
				' Only ranges with a paragraph style get here. A character-style range is left
				' untouched by this method.
				Me.FormatRange()
			End If
		End Sub

	End Class

End Module
