' Word_StyleRange takes a snapshot of a Word style's font settings, and for paragraph styles its
' paragraph format as well, and stores them in properties tied to a duplicate of a range. The
' constructor reads the font from the style itself for paragraph styles but from the range for
' character and other style types. FormatCharRange acts only for character styles: it resets the
' range's font and then calls FormatRange, which writes the saved font values back. The paragraph
' values are captured, but the write-back methods here restore font properties only.
Partial Module WordUtil

#Region "Styles"
	Partial Private Class Word_StyleRange

		' General

		' Advanced

		' Paragraph Properties

		''' <summary>Constructor</summary>
		''' <param name="oRange">The range to associate.</param>
		''' <param name="oStyle">The style to load from.</param>
		Public Sub New(ByVal oRange As Microsoft.Office.Interop.Word.Range, ByVal oStyle As Microsoft.Office.Interop.Word.Style)
			' The range is duplicated so the stored range is a separate Range object from the one
			' the caller passed in.
			Me.Range = oRange.Duplicate
			Me.Style = oStyle
			Me.StyleName = oStyle.NameLocal

			' Make a shortcut for setting fomatting info
			Dim oFont As Microsoft.Office.Interop.Word.Font
			' A paragraph style's own font is used; for character and any other style types the
			' font actually on the range's text is read instead, so direct formatting is included.
			Select Case oStyle.Type
				Case Microsoft.Office.Interop.Word.WdStyleType.wdStyleTypeParagraph
					oFont = oStyle.Font
				Case Microsoft.Office.Interop.Word.WdStyleType.wdStyleTypeCharacter
					oFont = oRange.Font
				Case Else
					oFont = oRange.Font
			End Select

			' Text Font
			Me.Name = oFont.Name
			' CLng rounds to a whole number using banker's rounding: 10.5 pt becomes 10 and 11.5
			' pt becomes 12, and the half point is lost when FormatRange writes the size back.
			Me.Size = CLng(oFont.Size)
			' Word reports True as -1 and a mixed range as wdUndefined; both are non-zero, so both
			' are stored as True.
			Me.Bold = (oFont.Bold <> 0)
			Me.Italic = (oFont.Italic <> 0)
			Me.Underline = oFont.Underline
			Me.Superscript = (oFont.Superscript <> 0)
			Me.Subscript = (oFont.Subscript <> 0)
			Me.UnderlineColor = oFont.UnderlineColor
			Me.StrikeThrough = (oFont.StrikeThrough <> 0)
			Me.DoubleStrikeThrough = (oFont.DoubleStrikeThrough <> 0)
			Me.Outline = (oFont.Outline <> 0)
			Me.Emboss = (oFont.Emboss <> 0)
			Me.Shadow = (oFont.Shadow <> 0)
			Me.Hidden = (oFont.Hidden <> 0)
			Me.SmallCaps = (oFont.SmallCaps <> 0)
			Me.AllCaps = (oFont.AllCaps <> 0)
			' Stored as a Long and cast back to WdColor in FormatRange.
			Me.Color = CLng(oFont.Color)

			' Compatibility
			Me.Engrave = (oFont.Engrave <> 0)

			' Advanced
			Me.Spacing = oFont.Spacing
			Me.Scaling = oFont.Scaling
			Me.Position = oFont.Position
			Me.Kerning = oFont.Kerning
			Me.Animation = oFont.Animation

			' Load Paragraph Info
			If oStyle.Type = Microsoft.Office.Interop.Word.WdStyleType.wdStyleTypeParagraph Then
				Dim oParagraphFormat As Microsoft.Office.Interop.Word.ParagraphFormat = oStyle.ParagraphFormat

				' Indents and Spacing
				Me.ParAddSpaceBetweenFarEastAndAlpha = (oParagraphFormat.AddSpaceBetweenFarEastAndAlpha <> 0)
				Me.ParAddSpaceBetweenFarEastAndDigit = (oParagraphFormat.AddSpaceBetweenFarEastAndDigit <> 0)
				Me.ParAlignment = oParagraphFormat.Alignment
				Me.ParAutoAdjustRightIndent = (oParagraphFormat.AutoAdjustRightIndent <> 0)
				Me.ParBaseLineAlignment = oParagraphFormat.BaseLineAlignment

				' Borders
				Me.ParBordersAlwaysInFront = oParagraphFormat.Borders.AlwaysInFront
				Me.ParBordersDistanceFrom = oParagraphFormat.Borders.DistanceFrom
				Me.ParBordersDistanceFromBottom = oParagraphFormat.Borders.DistanceFromBottom
				Me.ParBordersDistanceFromLeft = oParagraphFormat.Borders.DistanceFromLeft
				Me.ParBordersDistanceFromRight = oParagraphFormat.Borders.DistanceFromRight
				Me.ParBordersDistanceFromTop = oParagraphFormat.Borders.DistanceFromTop
				Me.ParBordersEnable = (oParagraphFormat.Borders.Enable <> 0)
				Me.ParBordersEnableFirstPageInSection = oParagraphFormat.Borders.EnableFirstPageInSection
				Me.ParBordersEnableOtherPagesInSection = oParagraphFormat.Borders.EnableOtherPagesInSection
				Me.ParBordersInsideColor = oParagraphFormat.Borders.InsideColor
				Me.ParBordersInsideColorIndex = oParagraphFormat.Borders.InsideColorIndex
				Me.ParBordersInsideLineStyle = oParagraphFormat.Borders.InsideLineStyle
				Me.ParBordersInsideLineWidth = oParagraphFormat.Borders.InsideLineWidth
				Me.ParBordersJoinBorders = oParagraphFormat.Borders.JoinBorders
				Me.ParBordersOutsideColor = oParagraphFormat.Borders.OutsideColor
				Me.ParBordersOutsideColorIndex = oParagraphFormat.Borders.OutsideColorIndex
				Me.ParBordersOutsideLineStyle = oParagraphFormat.Borders.OutsideLineStyle
				Me.ParBordersOutsideLineWidth = oParagraphFormat.Borders.OutsideLineWidth
				Me.ParBordersShadow = oParagraphFormat.Borders.Shadow
				Me.ParBordersSurroundFooter = oParagraphFormat.Borders.SurroundFooter
				Me.ParBordersSurroundHeader = oParagraphFormat.Borders.SurroundHeader
				Me.ParCharacterUnitFirstLineIndent = oParagraphFormat.CharacterUnitFirstLineIndent
				Me.ParCharacterUnitLeftIndent = oParagraphFormat.CharacterUnitLeftIndent
				Me.ParCharacterUnitRightIndent = oParagraphFormat.CharacterUnitRightIndent
				Me.ParDisableLineHeightGrid = (oParagraphFormat.DisableLineHeightGrid <> 0)
				Me.ParFirstLineIndent = oParagraphFormat.FirstLineIndent
				Me.ParHalfWidthPunctuationOnTopOfLine = (oParagraphFormat.HalfWidthPunctuationOnTopOfLine <> 0)
				Me.ParHangingPunctuation = (oParagraphFormat.HangingPunctuation <> 0)
				Me.ParHyphenation = (oParagraphFormat.Hyphenation <> 0)
				Me.ParKeepTogether = (oParagraphFormat.KeepTogether <> 0)
				Me.ParKeepWithNext = (oParagraphFormat.KeepWithNext <> 0)
				Me.ParLeftIndent = oParagraphFormat.LeftIndent
				Me.ParLineSpacing = oParagraphFormat.LineSpacing
				Me.ParLineSpacingRule = oParagraphFormat.LineSpacingRule
				Me.ParLineUnitAfter = oParagraphFormat.LineUnitAfter
				Me.ParLineUnitBefore = oParagraphFormat.LineUnitBefore
				Me.ParNoLineNumber = (oParagraphFormat.NoLineNumber <> 0)
				Me.ParOutlineLevel = oParagraphFormat.OutlineLevel
				Me.ParPageBreakBefore = (oParagraphFormat.PageBreakBefore <> 0)
				Me.ParReadingOrder = oParagraphFormat.ReadingOrder
				Me.ParRightIndent = oParagraphFormat.RightIndent

				' Shading (Extension)
				Me.ParShadingBackgroundPatternColor = oParagraphFormat.Shading.BackgroundPatternColor
				Me.ParShadingBackgroundPatternColorIndex = oParagraphFormat.Shading.BackgroundPatternColorIndex
				Me.ParShadingForegroundPatternColor = oParagraphFormat.Shading.ForegroundPatternColor
				Me.ParShadingForegroundPatternColorIndex = oParagraphFormat.Shading.ForegroundPatternColorIndex
				Me.ParShadingTexture = oParagraphFormat.Shading.Texture

				' Space
				Me.ParSpaceAfter = oParagraphFormat.SpaceAfter
				Me.ParSpaceAfterAuto = (oParagraphFormat.SpaceAfterAuto <> 0)
				Me.ParSpaceBefore = oParagraphFormat.SpaceBefore
				Me.ParSpaceBeforeAuto = (oParagraphFormat.SpaceBeforeAuto <> 0)

				' Line and Page Breaks
				Me.ParWidowControl = (oParagraphFormat.WidowControl <> 0)
				Me.ParWordWrap = (oParagraphFormat.WordWrap <> 0)
			End If

		End Sub

		''' <summary>Does a plain character range write all formatting on the range.</summary>
		Public Sub FormatCharRange()

			' Only format if just a character style
			If Me.Style.Type = Microsoft.Office.Interop.Word.WdStyleType.wdStyleTypeCharacter Then
				' Resetting first clears direct character formatting, so only the saved values
				' remain afterwards.
				Me.Range.Font.Reset()
				Me.FormatRange()
			End If
		End Sub

		''' <summary>Does a plain range write all formatting for the range.</summary>
		Public Sub FormatRange()

			' Apply basic font info for all styles
			With Me.Range.Font
				' General
				.Name = Me.Name
				.Size = CSng(Me.Size)
				' In VB, CType(True, Integer) is -1, which matches Word's True, and False gives 0.
				.Bold = CType(Me.Bold, Integer)
				.Italic = CType(Me.Italic, Integer)
				.Underline = Me.Underline
				.Superscript = CType(Me.Superscript, Integer)
				.Subscript = CType(Me.Subscript, Integer)
				.UnderlineColor = Me.UnderlineColor
				.StrikeThrough = CType(Me.StrikeThrough, Integer)
				.DoubleStrikeThrough = CType(Me.DoubleStrikeThrough, Integer)
				.Outline = CType(Me.Outline, Integer)
				.Emboss = CType(Me.Emboss, Integer)
				.Shadow = CType(Me.Shadow, Integer)
				.Hidden = CType(Me.Hidden, Integer)
				.SmallCaps = CType(Me.SmallCaps, Integer)
				.AllCaps = CType(Me.AllCaps, Integer)
				.Color = CType(Me.Color, Microsoft.Office.Interop.Word.WdColor)
				' Compatabiliy
				.Engrave = CType(Me.Engrave, Integer)
				' Spacing, scaling, position, kerning and animation are written back exactly as
				' they were read, with no conversion.
				.Spacing = Me.Spacing
				.Scaling = Me.Scaling
				.Position = Me.Position
				.Kerning = Me.Kerning
				.Animation = Me.Animation
			End With

		End Sub

	End Class

#End Region

End Module
