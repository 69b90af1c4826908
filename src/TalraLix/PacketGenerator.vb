' Builds one merged PDF packet for an agenda or minutes document. It opens the packet header PDF,
' then walks the item tree depth-first in item-number order, appending each item's converted PDF
' and stamping watermark text on every page it added. Each item's packet page number is written
' back into its data row. BuildPDFBookmarks must run after the whole tree is appended, because the
' appendix bookmarks read the page-number columns that SetItemPageNum fills. Append failures are
' gathered in msError rather than thrown, while path-resolution errors from GetGeneratedItemPath
' propagate to the caller of CreatePacket.
Imports System.Drawing
Imports System.Windows.Forms
Imports ceTe.BelleTor
Imports ceTe.BelleTor.Merger
Imports TalraLix.BelleTorUtil
Imports M2Common
Imports M2Common.OutlineUtil
Imports M2Common.Util
Imports MinuteTraqMisc.Enums

''' <summary>
''' One instance serves one document ID. Its fields carry state between the append pass and the
''' bookmark pass, so a single CreatePacket call per instance is the pattern the code supports.
''' </summary>
Public Class PacketGenerator
	'BitBox 7391 - limit the length of appended PDF files to 30 seconds
	'This is to prevent files from taking too long to add to the output PDF
	Public Const CMaxAllowedAppendPDFSeconds As Integer = 30

	''' <summary>
	''' Source of the data cache, template settings, document version and file retriever used by
	''' every method here.
	''' </summary>
	Dim moGenerator As Generator
	''' <summary>
	''' AgendaID or MinutesID used to select the top-level rows in both the append pass and the
	''' bookmark pass.
	''' </summary>
	Dim miDocumentID As Integer
	Dim moParams As GenerateParams
	Dim moMetaData As New PacketMetaData
	''' <summary>
	''' Accumulates one message per failed item, separated by vbCrLf. It stays empty when nothing
	''' failed and is handed to the output as-is.
	''' </summary>
	Private msError As String = ""
	''' <summary>
	''' Collects slow-append and extended-dimension notes; its text is attached to the output at the
	''' end of CreatePacket.
	''' </summary>
	Private mDiagnostic As New PacketDiagnosticInfo
	''' <summary>
	''' Built once in the constructor from the data cache and consulted first by
	''' GetGeneratedItemPath when looking up an item's snapshot.
	''' </summary>
	Private mSnapshotCollection As PacketSnapshotCollection

	''' <summary>
	''' Names the page edge or corner a watermark is placed at. RightSide is the vertical strip
	''' whose text is turned a further quarter turn.
	''' </summary>
	Private Enum ControlOrientation
		TopLeft
		TopRight
		BottomLeft
		BottomRight
		RightSide
	End Enum

	''' <summary>
	''' Shared by all instances and created on first read, so every append in the process uses the
	''' same option object.
	''' </summary>
	Private Shared moMergeOptions As MergeOptions
	''' <summary>
	''' Keeps page annotations from appended files but drops their outlines, so the only bookmarks
	''' in the packet are the ones BuildPDFBookmarks adds.
	''' </summary>
	Public Shared ReadOnly Property MergeOptions As MergeOptions
		Get
			If moMergeOptions Is Nothing Then
				moMergeOptions = New MergeOptions
				moMergeOptions.PageAnnotations = True
				moMergeOptions.Outlines = False
			End If
			Return moMergeOptions
		End Get
	End Property

	''' <summary>
	''' Stores the inputs and loads the snapshot collection. No PDF work happens until CreatePacket.
	''' </summary>
	Public Sub New(ByVal oGenerator As Generator, ByVal iDocID As Long, ByVal oParams As GenerateParams)
		moGenerator = oGenerator
		miDocumentID = iDocID
		moParams = oParams
		' Loaded here so that every GetGeneratedItemPath call during the recursive append reuses
		' the same collection.
		mSnapshotCollection = PacketSnapshotCollection.FromDataset(oGenerator.DataCache, True)
	End Sub

	''' <summary>
	''' Returns Nothing when the header is not a PDF. Otherwise it returns the merged document
	''' together with metadata, errors and diagnostics.
	''' </summary>
	Public Function CreatePacket() As GeneratorPacketOutput
		'Initialize the license if this is the first time running here
		InitLicense()
		' The header path depends on both the document version and the document ID, so each
		' version starts from its own header PDF.
		Dim sHeaderHTML As String = moGenerator.FileRetriever.GetPacketHeaderPath(moGenerator.Version, miDocumentID)

		'Temporarily bail out if the header is not a pdf file
		If IO.Path.GetExtension(sHeaderHTML).ToLower <> ".pdf" Then Return Nothing

		'Create the Header object with the HTML from the Content Template
		Dim oHeader As New ceTe.BelleTor.Merger.MergeDocument(sHeaderHTML)

		' Only root rows are selected, ordered by ItemNum. AppendPacketItem recurses into the
		' children, so packet page order is depth-first outline order.
		If moGenerator.GeneratingAgenda Then
			'Append the Meeting Packet
			For Each oDR As DB_1_0.AgendaItemRow In moGenerator.DataCache.AgendaItem.Select("AgendaID = " & miDocumentID & " AND ParentItemID is Null", "ItemNum")
				AppendPacketItem(oHeader, New AgendaOrMinutesItem(oDR, moGenerator.DataCache))
			Next
		Else
			'Append the Meeting Packet
			For Each oDR As DB_1_0.MinutesItemRow In moGenerator.DataCache.MinutesItem.Select("MinutesID = " & miDocumentID & " AND ParentItemID is Null", "ItemNum")
				AppendPacketItem(oHeader, New AgendaOrMinutesItem(oDR, moGenerator.DataCache))
			Next
		End If

		'Create Bookmarks
		BuildPDFBookmarks(oHeader)

		'Set the document open mode to show its Bookmarks
		oHeader.InitialPageMode = PageMode.UseOutlines

           'Set the packet's author to the meeting group's organizer.
           Dim oMeetRow As DB_1_0.MeetingRow = moGenerator.MeetingRow
           ' With no organizer found, Author is left at whatever the header PDF already carried.
           Dim oOrg = moGenerator.DataCacheUtil.GetMeetingGroupOrganizer(oMeetRow.DepartmentID)
           If oOrg IsNot Nothing Then oHeader.Author = oOrg.UserName
           oHeader.Creator = "MinuteTraq by MIBEVEL"
           ' Uses the first board name from agency settings, joined to the meeting type name.
           oHeader.Subject = Main.Master.AgencySettings.BoardName(0) & " - " & oMeetRow.MeetingTypeRow.MeetingTypeName
           ' Formats the meeting date with the long weekday, month name, day and four-digit year
           ' pattern.
           oHeader.Title = "Agenda - " & oMeetRow.MeetingDate.ToString("dddd, MMMM d, yyyy")

           'Set the initial page for the document, which will appear when the user first open it.
           oHeader.InitialPage = 1

		' Attached last so the metadata reflects the parameters this packet was built with.
		moMetaData.GenerateParams = moParams

           ' The diagnostic text is taken at this point, after all appends and bookmarks are done.
           Return New GeneratorPacketOutput(oHeader, moMetaData, moGenerator.DataCache, msError, PageNumbersDiagnostic) With {.DiagnosticInfo = mDiagnostic.ToString()}
	End Function

	''' <summary>
	''' Appends one item's PDF, watermarks its pages and records its page number, then recurses into
	''' its children. Each child is handled whether or not its parent produced pages.
	''' </summary>
	Private Sub AppendPacketItem(ByVal oPacket As MergeDocument, ByVal oItem As AgendaOrMinutesItem)
		' Output slots for CompensateForPageRotation. Each watermark call overwrites them by
		' reference before CreateText reads them, so no value carries over between watermarks.
		Dim textangle As Single, xPos As Single, yPos As Single
		Dim hAlign As TextAlign
		Dim anchors As AnchorStyles
		Dim textXOffset As Integer, textYOffset As Integer, textWidthOffset As Integer, textHeightOffset As Integer
		' Nothing when this version excludes the item. Exceptions from this call are outside the
		' Try below, so they end the whole packet build.
		Dim sAbsoluteConvertedPath As String = GetGeneratedItemPath(oItem)

		'Append the item's converted path, and it's children's converted paths, unless its a packet page and is conf/hidden from the public
		If Not Empty(sAbsoluteConvertedPath) Then
			Dim bAppended As Boolean = False

			' A positive result means another row of the same type pointing at the same child was
			' already appended. This item then reuses that page number instead of adding the file
			' a second time.
			Dim iPageNum As Integer = FindDupItemPageNum(oItem, True)

			' With only Case Else, this block runs for every path.
			Select Case sAbsoluteConvertedPath
				Case Else
					' Reused items get their page number recorded and skip the append and
					' watermark work entirely.
					If iPageNum > 0 Then
						SetItemPageNum(oItem, True, iPageNum)
						bAppended = True
					ElseIf IO.File.Exists(sAbsoluteConvertedPath) Then
						Try
							Dim oTimer As New Stopwatch
							oTimer.Start()

							If moGenerator IsNot Nothing AndAlso moGenerator.AlwaysCheckAppendablesForCorruption Then
								' Runs only when the generator asks for it. Any exception it
								' raises lands in the Catch below and is reported for this item
								' alone.
								BelleTorUtilPublic.CanAppendPDFToMergeDocument(sAbsoluteConvertedPath, True)
							End If
							' Pages are numbered from 1, so the new content starts one past the
							' current count. For example, a 3-page header makes the first appended
							' page 4.
							iPageNum = oPacket.Pages.Count + 1
							oPacket.Append(sAbsoluteConvertedPath, MergeOptions)
							bAppended = True

							' Recorded right after the append, so even if watermarking fails later
							' the item still points at its pages and bAppended stays True.
							SetItemPageNum(oItem, True, iPageNum)

							'Set the desc watermark
							For iPage As Integer = iPageNum To oPacket.Pages.Count
								Dim oPage As Page = oPacket.Pages(iPage - 1)
								' The placement math works in the units PointsToInches returns,
								' the same units as the widths 4, 0.75, 1.25 and the 0.25 heights
								' passed below.
								Dim oPageSize As New SizeF(PointsToInches(oPage.Dimensions.Width), PointsToInches(oPage.Dimensions.Height))

								Dim oExtended = TryCast(oPage.Dimensions, ExtendedPageDimensions)
								If oExtended IsNot Nothing Then
									mDiagnostic.LogExtendedDimensions(sAbsoluteConvertedPath, oExtended)
								End If

								' Resolutions get no type prefix. Every other type is prefixed
								' with its type name, falling back to "Unknown".
								Dim sDesc As String = IIf(oItem.ItemType = M2Common.MinutesItemType.Resolution, String.Empty, moGenerator.DataCacheUtil.GetMinutesItemTypeName(oItem.ItemType, "Unknown"))
								If oItem.ItemType = M2Common.MinutesItemType.Attachment Then
									' The numbering prefix replaces the type name only when
									' numbering is on and the prefix is non-empty. Otherwise the
									' number is appended after the type name.
									If moGenerator.TemplateSetSettings.AttachmentNumberingFormat <> AttachmentNumberingFormat.None AndAlso moGenerator.TemplateSetSettings.AttachmentNumberingPrefix.Length > 0 Then
										sDesc = moGenerator.TemplateSetSettings.AttachmentNumberingPrefix
									End If
									Select Case moGenerator.TemplateSetSettings.AttachmentNumberingFormat

										Case AttachmentNumberingFormat.Full
											sDesc &= GetOutlineNumFull(oItem.DataRow, ".")

										Case AttachmentNumberingFormat.SequentialNumbers
											sDesc &= GetSortNum(oItem.DataRow, True)

										Case AttachmentNumberingFormat.SequentialLetters
											sDesc &= NumToLetter(GetSortNum(oItem.DataRow, True), True)

									End Select
								End If
								' The ": " separator appears only when something precedes the
								' title. A resolution reads just "Title", and an attachment
								' without numbering reads "Attachment: Title".
								sDesc &= IIf(sDesc.Length > 0, ": ", String.Empty) & oItem.Title(True)

								Dim oAtt As DB_1_0.AttachmentRow = oItem.GetAttachment()
								' Revision 0 adds nothing; any higher revision appends " [Revision
								' n]".
								If oAtt IsNot Nothing AndAlso oAtt.RevisionNum > 0 Then
									sDesc &= " [Revision " & CInt(oAtt.RevisionNum) & "]"
								End If

								Dim sPacketText As String = Main.Master.Terminology.Packet

								' Top-left box, 4 wide by 0.25 tall, holding the description.
								If moGenerator.TemplateSetSettings.AppendixWatermarkTopLeft Then
									'Description: Top Left
									CompensateForPageRotation(ControlOrientation.TopLeft, oPage.Rotate, oPageSize, 4, 0.25F, textangle, xPos, yPos, hAlign, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
									CreateText(oPage, "HeaderLeft" & iPage, sDesc, True, True, xPos, yPos, 4, 0.25F, hAlign, 1, Nothing, Nothing, textangle, 10, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
								End If

								'Set the confidential watermark
								If oItem.Confidential AndAlso oAtt IsNot Nothing Then
									CompensateForPageRotation(ControlOrientation.TopLeft, oPage.Rotate, oPageSize, 4, 0.25F, textangle, xPos, yPos, hAlign, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
									CreateText(oPage, "HeaderLeft" & iPage, "CONFIDENTIAL", True, True, xPos, yPos, 4, 0.25F, TextAlign.Left, 0, RgbColor.White, RgbColor.DarkRed, textangle, moGenerator.TemplateSetSettings.AppendixWatermarkTopLeftFontSize, AnchorStyles.Top Or AnchorStyles.Left, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
								End If


								'Set the Legislative File ID watermark
								If moGenerator.TemplateSetSettings.AppendixWatermarkTopRight Then
									CompensateForPageRotation(ControlOrientation.TopRight, oPage.Rotate, oPageSize, 0.75F, 0.25F, textangle, xPos, yPos, hAlign, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
									CreateText(oPage, "HeaderRight" & iPage, GetOutlineNumFull(oItem.DataRow, "."), True, True, xPos, yPos, 0.75F, 0.25F, hAlign, 1, Nothing, Nothing, textangle, moGenerator.TemplateSetSettings.AppendixWatermarkTopRightFontSize, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
								End If

								'Set the Parent Title watermark
								If moGenerator.TemplateSetSettings.AppendixWatermarkBottomLeft Then
									' The bottom-left box shows the parent item's title.
									CompensateForPageRotation(ControlOrientation.BottomLeft, oPage.Rotate, oPageSize, 4, 0.25F, textangle, xPos, yPos, hAlign, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
									CreateText(oPage, "FooterLeft" & iPage, oItem.GetParent().Title(True), True, True, xPos, yPos, 4, 0.25F, hAlign, 1, Nothing, Nothing, textangle, 10, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
								End If

								'Set the page number watermark
								If moGenerator.TemplateSetSettings.AppendixWatermarkBottomRight Then
									CompensateForPageRotation(ControlOrientation.BottomRight, oPage.Rotate, oPageSize, 1.25F, 0.25F, textangle, xPos, yPos, hAlign, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
									CreateText(oPage, "FooterRight" & iPage, sPacketText & " Pg. " & iPage, False, True, xPos, yPos, 1.25F, 0.25F, hAlign, 1, Nothing, Nothing, textangle, moGenerator.TemplateSetSettings.AppendixWatermarkBottomRightFontSize, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
								End If

								' A parent-less item records an error and stops watermarking its
								' remaining pages. Pages already appended stay in the packet.
								If oItem.GetParent Is Nothing Then
									If Not Empty(msError) Then msError &= vbCrLf
									msError &= "There was an error appending the file: " & GetOutlineNumFullWithSeparator(oItem.DataRow, " · ", True) & oItem.Title(True)
									Exit For
								End If

								'Set the Legislative File Outline Num and Title, on the right side.
								If moGenerator.TemplateSetSettings.AppendixWatermarkRightSide AndAlso oItem.ItemType <> M2Common.MinutesItemType.Resolution Then
									Dim iWidth As Single
									' Example: an unrotated page 11 tall with a top margin of 0.5
									' gives 11 - 1 - 1 = 9 for the strip length.
									If oPage.Rotate = 90 Or oPage.Rotate = 270 Then
										iWidth = oPageSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop * 2 - 1
									Else
										iWidth = oPageSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop * 2 - 1
									End If
									CompensateForPageRotation(ControlOrientation.RightSide, oPage.Rotate, oPageSize, iWidth, 0.25F, textangle, xPos, yPos, hAlign, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
									CreateText(oPage, "RightSide" & iPage, sDesc & "  (" & oItem.GetParent().Title(True) & ")", True, True, xPos, yPos, iWidth, 0.25F, hAlign, 0, RgbColor.White, RgbColor.DarkRed, textangle, 10, anchors, textXOffset, textYOffset, textWidthOffset, textHeightOffset)
								End If

								oPage = Nothing
							Next


							'BitBox 7391
							'Pop a note in the diagnostic panel if this is taking more than a second
							'Provide a reasonable time to allow BelleTor to cleanup its memory
							oTimer.Stop()
							' Any item taking over one second, from the corruption check through
							' the last watermark, is noted in the diagnostics.
							If oTimer.Elapsed.TotalSeconds > 1 Then
								mDiagnostic.LogDelayedAppend(sAbsoluteConvertedPath, oTimer.Elapsed.TotalSeconds)
							End If

							' Throwing here jumps to the Catch just below. The pages already
							' appended and stamped remain; only an error message records the slow
							' file.
							If oTimer.Elapsed.TotalSeconds > CMaxAllowedAppendPDFSeconds Then
								Throw New Exception("PDF took " & oTimer.Elapsed.TotalSeconds.ToString & " seconds to embed in the packet. This may indicate that the document is corrupt.")
							End If
						Catch eAny As Exception
							If Not Empty(msError) Then msError &= vbCrLf
							msError &= "There was an error appending the file: " & GetOutlineNumFullWithSeparator(oItem.DataRow, " · ", True) & oItem.Title(True)
							msError &= vbCrLf & eAny.Message & vbCrLf
						End Try
					End If

			End Select

			'Record the page number for the cover sheets, or zero for items without pages (attachments, communication)
			If Not bAppended Then
				SetItemPageNum(oItem, True, 0)
			End If
		End If

		' Children are processed even when the parent was skipped, so an attachment can appear
		' without its resolution's printout.
		For Each oChildItem As AgendaOrMinutesItem In oItem.GetChildren(False)
			AppendPacketItem(oPacket, oChildItem)
		Next
	End Sub


	'Called to compensate for page rotation, calculates the xy offsets, width, height, hAlign, text angle, and anchors
	Private Sub CompensateForPageRotation(ByVal orientation As ControlOrientation, ByVal pageRotation As Single, ByVal oSize As SizeF, ByVal controlWidth As Single, ByVal controlHeight As Single, ByRef textAngle As Single, ByRef xPos As Single, ByRef yPos As Single, ByRef hAlign As TextAlign, ByVal anchors As AnchorStyles, ByRef textXOffset As Integer, ByRef textYOffset As Integer, ByRef textWidthOffset As Integer, ByRef textHeightOffset As Integer)
		'Set up the Angle and Text Offsets to reverse the page rotation
		textAngle = CType(360.0 - pageRotation, Single)
		textAngle = textAngle Mod 360

		'Keep page rotation within the 0 to 360 range
		Dim iRotate As Integer = Math.Round(CDec(pageRotation / 90.0), MidpointRounding.AwayFromZero) * 90 'Round to the nearest of 0, 90, 180, 270
		iRotate = iRotate Mod 360
		' The x and y offsets trade places on quarter turns and flip sign on half turns. Width and
		' height shrink by 6 and 4, swapped at 90 and 270.
		Select Case iRotate
			Case 0
				textXOffset = 3
				textYOffset = 2
				textWidthOffset = -6
				textHeightOffset = -4
			Case 90
				textXOffset = 2
				textYOffset = -3
				textWidthOffset = -4
				textHeightOffset = -6
			Case 180
				textXOffset = -3
				textYOffset = -2
				textWidthOffset = -6
				textHeightOffset = -4
			Case 270
				textXOffset = -2
				textYOffset = 3
				textWidthOffset = -4
				textHeightOffset = -6
		End Select

		Select Case orientation
			Case ControlOrientation.TopLeft
				'Description: Top Left
				hAlign = TextAlign.Left
				anchors = AnchorStyles.None
				' Unrotated example with an 8.5 by 11 page and both margins 0.5: the box lands at
				' (0.5, 0.5).
				Select Case iRotate
					Case 0
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
					Case 90
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlHeight
					Case 180
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlHeight
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
					Case 270
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlHeight
				End Select

			Case ControlOrientation.BottomLeft
				'Description: Bottom Left
				hAlign = TextAlign.Left
				anchors = AnchorStyles.None
				' Unrotated, the bottom edge sits at height - top margin - box height. For an
				' 11-tall page with a 0.5 margin and a 0.25 box, that is 10.25.
				Select Case iRotate
					Case 0
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop - controlHeight
					Case 90
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop - controlHeight
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlHeight
					Case 180
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlHeight
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + controlHeight
					Case 270
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + controlHeight
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlHeight
				End Select

			Case ControlOrientation.TopRight
				'Description: Top Right
				hAlign = TextAlign.Right
				anchors = AnchorStyles.Top Or AnchorStyles.Right
				' Unrotated, the box's left edge is width - left margin - box width. For 8.5 - 0.5
				' - 0.75 the result is 7.25, so right-aligned text ends at the margin.
				Select Case iRotate
					Case 0
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlWidth
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
					Case 90
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlWidth
					Case 180
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlWidth
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
					Case 270
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlWidth
				End Select

			Case ControlOrientation.BottomRight
				'Description: Bottom Right
				hAlign = TextAlign.Right
				anchors = AnchorStyles.Bottom Or AnchorStyles.Right
				' Unrotated example: x = 8.5 - 0.5 - 1.25 = 6.75 and y = 11 - 0.5 - 0.25 = 10.25.
				Select Case iRotate
					Case 0
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlWidth
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop - controlHeight
					Case 90
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop - controlHeight
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlWidth
					Case 180
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlWidth
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + controlHeight
					Case 270
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + controlHeight
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlWidth
				End Select

			' The extra -90 turns the text to run along the right edge. On an unrotated page the
			' final angle is -90.
			Case ControlOrientation.RightSide
				hAlign = TextAlign.Right
				anchors = AnchorStyles.None
				textAngle -= 90
				' The added 0.5 moves the strip past the top margin. Unrotated with a strip length
				' of 9, 0.25 height and 0.5 margins, this gives x = 7.75 and y = 10.
				Select Case iRotate
					Case 0
						xPos = oSize.Width - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlHeight
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + 0.5 + controlWidth
					Case 90
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + 0.5 + controlWidth
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlHeight
					Case 180
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft + controlHeight
						yPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + 0.5
					Case 270
						xPos = moGenerator.TemplateSetSettings.AppendixWatermarkMarginTop + 0.5
						yPos = oSize.Height - moGenerator.TemplateSetSettings.AppendixWatermarkMarginLeft - controlHeight
				End Select

		End Select
	End Sub

	''' <summary>
	''' Returns the file to append, or Nothing when the item is excluded from this version. It
	''' throws when an included item's file cannot be found.
	''' </summary>
	Private Function GetGeneratedItemPath(ByVal oItem As AgendaOrMinutesItem) As String
		Dim sFullPacketItemPath As String = Nothing

		Dim oSnapshotRow As DB_1_0.SnapshotRow = Nothing
		' Prefers the collection's snapshot for this child, type and version, falling back to the
		' item's own snapshot.
		oSnapshotRow = mSnapshotCollection.TryGet(oItem.ChildID, oItem.ChildType(), moGenerator.Version)
		If oSnapshotRow Is Nothing Then oSnapshotRow = oItem.GetSnapshot()

		Dim bIncludeConversionInPacket As Boolean = False
		Dim bConversionIncludeOnBoard As Boolean = False
		Dim sConvertedPath As String = ""
		' Without any snapshot the path stays "". Only AcceptMinutes can still supply a path
		' below.
		If oSnapshotRow IsNot Nothing Then
			'Fetch the absolute path to the converted item.
			sConvertedPath = moGenerator.FileRetriever.GetSnapshotPath(oSnapshotRow.SnapshotID, moGenerator.DataCache.Snapshot)
		End If

		' Item types not listed here keep the include flag False, so they never contribute a file.
		Select Case oItem.ItemType
			Case M2Common.MinutesItemType.Resolution
				Dim oResRow As DB_1_0.ResolutionRow = oItem.GetResolution
				bIncludeConversionInPacket = oResRow.Confidential

				' A resolution can be included only when its type has an appendix template;
				' otherwise the flag ends up False.
				If Not oResRow.LegiFileTypeRow.IsAppendixTemplateIDNull Then
					With oResRow
						' Full and staff versions drop confidential resolutions. The public
						' version also requires IsResolutionPublic, and the board version ignores
						' confidentiality.
						Select Case moGenerator.Version
                               Case TemplateSetDocType.FullAgenda, TemplateSetDocType.FullMinutes
								bConversionIncludeOnBoard = moParams.LegiFilesInAppendix AndAlso Not .Confidential
                               Case TemplateSetDocType.PublicAgenda, TemplateSetDocType.PublicMinutes
                                   bConversionIncludeOnBoard = moParams.LegiFilesInAppendixPublic AndAlso Not .Confidential AndAlso moGenerator.DataCacheUtil.IsResolutionPublic(oResRow)
                               Case TemplateSetDocType.BoardAgenda, TemplateSetDocType.BoardMinutes
                                   bConversionIncludeOnBoard = moParams.LegiFilesInAppendixBoard
                               Case TemplateSetDocType.StaffAgenda, TemplateSetDocType.StaffMinutes
                                   bConversionIncludeOnBoard = moParams.LegiFilesInAppendixStaff AndAlso Not .Confidential
						End Select
					End With

				End If
				' The value set from Confidential above is replaced here, so only the version rule
				' decides inclusion.
				bIncludeConversionInPacket = bConversionIncludeOnBoard

			Case M2Common.MinutesItemType.Attachment
				With oItem.GetAttachment
					' The flag first holds whether the attachment or its resolution is
					' confidential. The version rules below read it before it is overwritten.
					bIncludeConversionInPacket = .AttachmentVisibilityID = AttachmentVisibility.Confidential OrElse .ResolutionRow.Confidential

					Select Case moGenerator.Version
                           Case TemplateSetDocType.FullAgenda, TemplateSetDocType.FullMinutes
                               ' Full version: the attachment must be marked Include and not be
                               ' confidential. It must also be public, unless the agency allows
                               ' internal attachments in the full packet.
                               bConversionIncludeOnBoard = .IncludeAgendaID = MinuteTraqMisc.Enums.AttachmentIncludeOption.Include AndAlso Not bIncludeConversionInPacket AndAlso (.AttachmentVisibilityID = AttachmentVisibility.Public OrElse Main.Master.AgencySettings.AttachmentIncludeInternalInFullPacket)
                           Case TemplateSetDocType.PublicAgenda, TemplateSetDocType.PublicMinutes
                               ' Public version: the attachment must be marked Include, not
                               ' confidential, and strictly public.
                               bConversionIncludeOnBoard = .IncludeAgendaID = MinuteTraqMisc.Enums.AttachmentIncludeOption.Include AndAlso Not bIncludeConversionInPacket AndAlso .AttachmentVisibilityID = AttachmentVisibility.Public
                           Case TemplateSetDocType.BoardAgenda, TemplateSetDocType.BoardMinutes
                               'If any attachment is posted to the board, include it
                               bConversionIncludeOnBoard = .IncludeAgendaID = MinuteTraqMisc.Enums.AttachmentIncludeOption.Include
                           Case TemplateSetDocType.StaffAgenda, TemplateSetDocType.StaffMinutes
                               ' Staff version: the attachment must be marked Include and not be
                               ' confidential; internal attachments are allowed.
                               bConversionIncludeOnBoard = .IncludeAgendaID = MinuteTraqMisc.Enums.AttachmentIncludeOption.Include AndAlso Not bIncludeConversionInPacket

					End Select
					bIncludeConversionInPacket = bConversionIncludeOnBoard
				End With

			' With the Never setting, the flag stays False and nothing is appended for minutes
			' acceptance.
			Case M2Common.MinutesItemType.AcceptMinutes
				If Main.Master.AgencySettings.MinutesAcceptanceInclude = MinutesAcceptanceInclude.Never Then
					'Skip this area completely

				Else
					Dim oMinRow As DB_1_0.MinutesRow = oItem.GetAcceptMinutes

					'Skip the pre-published designation if this setting is turned on.
					'But if the current version should contain the minutes, continue.
					If Not Main.Master.AgencySettings.MinutesConfidentialUntilPublished OrElse moGenerator.Version = TemplateSetDocType.BoardAgenda OrElse moGenerator.Version = TemplateSetDocType.BoardMinutes OrElse Not oMinRow.IsWebUploadNull Then
						' The Draft setting selects the draft PDF; any other setting selects the
						' final PDF.
						Dim eFileKind As M2Common.DataFileType = IIf(Main.Master.AgencySettings.MinutesAcceptanceInclude = MinutesAcceptanceInclude.Draft, M2Common.DataFileType.MinutesDraftPDF, M2Common.DataFileType.MinutesFinalPDF)
						sConvertedPath = moGenerator.FileRetriever.GetDataFilePath(eFileKind, oMinRow.MinutesID, "pdf")  'could be changed later to doc or docx

						' Falls back to a Word file beside the missing PDF. Both Replace calls
						' work on the PDF path, so "x.pdf" is tried as "x.doc" and then "x.docx".
						If Not IO.File.Exists(sConvertedPath) Then
							Dim sFilePath As String = sConvertedPath.Replace(".pdf", ".doc")
							If Not IO.File.Exists(sFilePath) Then sFilePath = sConvertedPath.Replace(".pdf", ".docx")
							If Not IO.File.Exists(sFilePath) Then
								' Thrown outside AppendPacketItem's Try, so it aborts the whole
								' packet rather than being logged.
								Throw New Exception("The Minutes Acceptance for this Meeting could not be appended.")
							Else
								' Converts the Word file to a temporary PDF with Aspose.Words, and
								' that temporary file becomes the path to append.
								Dim word = New Aspose.Words.License()
								word.SetLicense("Aspose.Total.lic")

								Dim oDoc As New Aspose.Words.Document(sFilePath)
								moGenerator.FileRetriever.CreateTempFile(".pdf", "GetGeneratedItemPath")
								sConvertedPath = moGenerator.FileRetriever.CreateTempFile(".pdf", "GetGeneratedItemPath")
								oDoc.Save(sConvertedPath, Aspose.Words.SaveFormat.Pdf)
							End If
						End If

						' The flag is set only after a path exists, either the PDF found on disk
						' or the converted temporary file.
						bIncludeConversionInPacket = True
					End If
				End If

			' A communication is included only when its row exists and has a file format.
			Case M2Common.MinutesItemType.Communication
				bIncludeConversionInPacket = True
				Dim oComm As DB_1_0.CommunicationRow = oItem.GetCommunication
				If oComm Is Nothing OrElse oComm.IsFileFormatNull Then
					bIncludeConversionInPacket = False
				End If

		End Select

		' An empty path is returned unchanged, and AppendPacketItem's own Empty check then skips
		' it. A non-empty path must exist on disk.
		If bIncludeConversionInPacket Then
			If Empty(sConvertedPath) OrElse IO.File.Exists(sConvertedPath) Then
					sFullPacketItemPath = sConvertedPath
			Else
				' A missing file for an attachment gets a message naming the attachment and its
				' resolution. Other types report the bare path.
				Select Case oItem.ItemType
					Case M2Common.MinutesItemType.Attachment
						Throw New Exception("The attachment """ & oItem.Title(False) & """ of " & moGenerator.DataCacheUtil.GetResolutionTypeAndNum(oItem.GetAttachment.ResolutionID, False) & " could not be converted to PDF. Please make sure that this item is in a format that can be converted to PDF, or remove this attachment from the outline.")
					Case Else
						Throw New Exception("Unable to find the converted PDF file " & sConvertedPath)
				End Select
			End If
		Else
			sFullPacketItemPath = Nothing
		End If

		Return sFullPacketItemPath
	End Function

	''' <summary>
	''' The column depends on the version and on whether the appendix or cover-sheet page is wanted;
	''' 0 is passed as the default.
	''' </summary>
	Private Function GetItemPageNum(ByVal oItem As AgendaOrMinutesItem, ByVal Appendix As Boolean) As Integer
		Dim sColName As String = DBUtil.GetPageNumColName(moGenerator.Version, Appendix)
		Return oItem.GetPropertyValue(Of Integer)(sColName, 0)
	End Function

	Private mPageNumbersDiagnostic As PageNumDiagnostic
	''' <summary>
	''' Created on first use and shared with the output. SetItemPageNum records every page-number
	''' comparison into it.
	''' </summary>
	Public ReadOnly Property PageNumbersDiagnostic As PageNumDiagnostic
		Get
			If mPageNumbersDiagnostic Is Nothing Then mPageNumbersDiagnostic = New PageNumDiagnostic
			Return mPageNumbersDiagnostic
		End Get
	End Property

	''' <summary>
	''' Writes only when the value actually changes, so rows whose page number is unchanged are not
	''' marked modified.
	''' </summary>
	Private Sub SetItemPageNum(ByVal oItem As AgendaOrMinutesItem, ByVal Appendix As Boolean, ByVal PageNum As Integer)
		Dim iOrigValue As Integer = GetItemPageNum(oItem, Appendix)
		Dim sColName As String = DBUtil.GetPageNumColName(moGenerator.Version, Appendix)
		With oItem.DataRow
			' Zero or negative means the item has no pages, stored as DBNull rather than 0.
			If PageNum <= 0 Then
				'Don't want a filled in value - but want to return null
				If Not .IsNull(sColName) Then .Item(sColName) = System.DBNull.Value
			Else
				If .IsNull(sColName) OrElse .Item(sColName) <> PageNum Then .Item(sColName) = PageNum
			End If
		End With

		' Logs the value before and after the write, so changes between builds can be traced.
		PageNumbersDiagnostic.Compare(oItem, moGenerator.Version, sColName, iOrigValue, GetItemPageNum(oItem, Appendix))
	End Sub


	''' <summary>
	''' Looks for another row in the same agenda or minutes that has the same item type and the same
	''' referenced child, with a page number already set. It returns that page, or 0 when no such
	''' row exists.
	''' </summary>
	Private Function FindDupItemPageNum(ByVal oItem As AgendaOrMinutesItem, ByVal Appendix As Boolean) As Integer
		Dim sColName As String = DBUtil.GetPageNumColName(moGenerator.Version, Appendix)
		' The filter reads "<IDField> <> id AND MinutesItemTypeID = type AND <ItemField> = child
		' AND (<page column> IS NOT NULL)", excluding the item itself.
		Dim sFilter As String = oItem.IDField & " <> " & oItem.IDValue.ToString & " AND MinutesItemTypeID = " & CInt(oItem.ItemType).ToString & " AND " & oItem.ItemField & " = " & oItem.ChildID.ToString & " AND (" & sColName & " IS NOT NULL)"
		If oItem.IsAgendaItem Then
			sFilter &= " AND AgendaID = " & oItem.GetPropertyValue(Of Integer)("AgendaID", 0)
		Else
			sFilter &= " AND MinutesID = " & oItem.GetPropertyValue(Of Integer)("MinutesID", 0)
		End If
		Dim oRow As DataRow = Util.FindRow(oItem.DataTable, sFilter, "", DataViewRowState.CurrentRows)
		If oRow Is Nothing Then
			Return 0
		Else
			' When several rows match, the first row FindRow returns supplies the page number.
			Return oRow.Item(sColName)
		End If
	End Function

	''' <summary>
	''' Chooses the root bookmark label from the agency's terminology for each version. An unlisted
	''' version is labelled "Outline".
	''' </summary>
	Private Function GetOutlineBookmarkName() As String
		Select Case moGenerator.Version
			Case TemplateSetDocType.BoardAgenda
				Return Main.Master.Terminology.BoardAgenda

			Case TemplateSetDocType.FullAgenda
				Return Main.Master.Terminology.FullAgenda

			Case TemplateSetDocType.PublicAgenda
				Return Main.Master.Terminology.PublicAgenda

			Case TemplateSetDocType.StaffAgenda
				Return Main.Master.Terminology.StaffAgenda

			Case TemplateSetDocType.BoardMinutes
				Return Main.Master.Terminology.BoardMinutes

			Case TemplateSetDocType.FullMinutes
				Return Main.Master.Terminology.FullMinutes

			Case TemplateSetDocType.PublicMinutes
				Return Main.Master.Terminology.PublicMinutes

			Case TemplateSetDocType.StaffMinutes
				Return Main.Master.Terminology.StaffMinutes

			Case Else
				Return "Outline"
		End Select
	End Function

	''' <summary>
	''' Adds a root bookmark on page 1, nests one bookmark per item beneath it, then adds an
	''' "Appendix" root listing items whose appendix page column is set.
	''' </summary>
	Private Sub BuildPDFBookmarks(ByVal oPacket As MergeDocument)
		Dim lstAppendix As New List(Of AgendaOrMinutesItem)

		Dim oMain As Outline = AddPDFBookmark(oPacket, Nothing, GetOutlineBookmarkName(), 1)
		' The outline root is expanded only when the parameters ask for the outline to be open.
		oMain.Expanded = (moParams.PDFBookmarkExpand = PDFBookmarkExpand.Outline)

		If moGenerator.GeneratingAgenda Then

			For Each oDR As DB_1_0.AgendaItemRow In moGenerator.DataCache.AgendaItem.Select("AgendaID = " & miDocumentID & " AND ParentItemID is Null", "ItemNum")
				Dim oItem As AgendaOrMinutesItem = New AgendaOrMinutesItem(oDR, moGenerator.DataCache)
				lstAppendix.AddRange(BuildPDFBookmarks(oPacket, oMain.ChildOutlines, oItem))
			Next

		Else
			For Each oDR As DB_1_0.MinutesItemRow In moGenerator.DataCache.MinutesItem.Select("MinutesID = " & miDocumentID & " AND ParentItemID is Null", "ItemNum")
				Dim oItem As AgendaOrMinutesItem = New AgendaOrMinutesItem(oDR, moGenerator.DataCache)
				lstAppendix.AddRange(BuildPDFBookmarks(oPacket, oMain.ChildOutlines, oItem))
			Next

		End If

		' The Appendix bookmark opens at the first collected item's page, which is the earliest
		' item in depth-first outline order.
		If lstAppendix.Count > 0 Then
			Dim sColName As String = DBUtil.GetPageNumColName(moGenerator.Version, True)
			Dim oAppendix As Outline = AddPDFBookmark(oPacket, Nothing, "Appendix", lstAppendix.Item(0).GetPropertyValue(Of Integer)(sColName, 1))
			oAppendix.Expanded = (moParams.PDFBookmarkExpand = PDFBookmarkExpand.Appendix)

			'Add the resolutions, and the attachments whose parent is not in the appendix
			For Each oRes As AgendaOrMinutesItem In lstAppendix.Where(Function(o) o.ItemType <> M2Common.MinutesItemType.Attachment OrElse Not lstAppendix.Exists(Function(p) p.IDValue = o.GetParentID.GetValueOrDefault))
				Dim oResItem As Outline = AddPDFBookmark(oPacket, oAppendix.ChildOutlines, GetOutlineNumFullWithSeparator(oRes.DataRow, " · ", True) & oRes.Title(Main.Master.AgencySettings.ResolutionHideIDFromPublic), oRes.GetPropertyValue(Of Integer)(sColName, 1))
				oResItem.Expanded = False

				'Add the attachments
				For Each oAtt As AgendaOrMinutesItem In lstAppendix.Where(Function(o) o.GetParentID.GetValueOrDefault = oRes.IDValue)
					AddPDFBookmark(oPacket, oResItem.ChildOutlines, GetOutlineNumFullWithSeparator(oAtt.DataRow, " · ", True) & oAtt.Title(Main.Master.AgencySettings.ResolutionHideIDFromPublic), oAtt.GetPropertyValue(Of Integer)(sColName, 1))
				Next
			Next
		End If
	End Sub

	'Generate the Bookmark
	Private Function BuildPDFBookmarks(ByVal oDoc As MergeDocument, ByVal oBookmarkList As OutlineList, ByVal oItem As AgendaOrMinutesItem) As List(Of AgendaOrMinutesItem)
		If oItem Is Nothing Then Return New List(Of AgendaOrMinutesItem)

		'If this is a private civic comment or attachment, don't add it to the bookmarks
		If (moGenerator.Version <> TemplateSetDocType.BoardMinutes And moGenerator.Version <> TemplateSetDocType.BoardAgenda) AndAlso oItem.Confidential Then
			Return New List(Of AgendaOrMinutesItem)
		End If

		' Clamped into the document's page range. For example, 0 becomes 1, and 250 becomes 200 in
		' a 200-page packet.
		Dim iPageNum As Integer = moGenerator.DataCacheUtil.GetClosestPageNum(oItem.DataRow, moGenerator.Version)
		If iPageNum <= 0 Then iPageNum = 1
		If iPageNum > oDoc.Pages.Count Then iPageNum = oDoc.Pages.Count

		Dim sTitle As String = GetOutlineNumWithSeparator(oItem.DataRow) & oItem.Title(Main.Master.AgencySettings.ResolutionHideIDFromPublic)

           Dim sLink As String = Nothing
		' Legislative and reference-only attachments get a link to the web file-open page, built
		' from the site address and the attachment ID.
		If oItem.ItemType = M2Common.MinutesItemType.Attachment Then
			Dim oAtt As DB_1_0.AttachmentRow = oItem.GetAttachment
			If oAtt.AttachmentTypeID = M2Common.AttachmentType.Legislative OrElse oAtt.IncludeAgendaID = MinuteTraqMisc.Enums.AttachmentIncludeOption.ReferenceOnly Then
                   sLink = Main.Master.WebURL & "Citizens/FileOpen.aspx?Type=" & M2Common.DataFileType.Attachment & "&ID=" & oAtt.AttachmentID
			End If
		End If

		Dim bmkItem As Outline = AddPDFBookmark(oDoc, oBookmarkList, sTitle, iPageNum, sLink)

		'Add a bookmark to the item's appended content
		iPageNum = GetItemPageNum(oItem, True)
		If oItem.ItemType = M2Common.MinutesItemType.Communication AndAlso iPageNum > 0 Then
			sTitle = "Attachment: " & oItem.Title(False)
			AddPDFBookmark(oDoc, bmkItem.ChildOutlines, sTitle, iPageNum)

		ElseIf oItem.ItemType <> M2Common.MinutesItemType.Attachment AndAlso iPageNum > 0 Then
			sTitle = Main.Master.Terminology.LegislativeFilePrintOut & ": " & oItem.Title(Main.Master.AgencySettings.ResolutionHideIDFromPublic)
			AddPDFBookmark(oDoc, bmkItem.ChildOutlines, sTitle, iPageNum)
		End If

		Dim lstAppendix As New List(Of AgendaOrMinutesItem)
		Dim sColName As String = DBUtil.GetPageNumColName(moGenerator.Version, True)
		' A null page column yields the -1 default, so only items SetItemPageNum left with a page
		' number are collected.
		If oItem.GetPropertyValue(Of Integer)(sColName, -1) <> -1 Then lstAppendix.Add(oItem)

		'Append the item's children
		For Each oChildItem As AgendaOrMinutesItem In oItem.GetChildren(False)
			lstAppendix.AddRange(BuildPDFBookmarks(oDoc, bmkItem.ChildOutlines, oChildItem))
		Next

		Return lstAppendix
	End Function

	''' <summary>
	''' Forwards to BelleTorUtil.AddBookmark. A Nothing parent list is passed when adding the two
	''' root bookmarks.
	''' </summary>
	Private Function AddPDFBookmark(ByVal oDoc As MergeDocument, ByVal ParentBookmark As OutlineList, ByVal Title As String, ByVal PageNum As Integer, Optional ByVal Link As String = Nothing) As Outline
		Return BelleTorUtil.AddBookmark(oDoc, ParentBookmark, Title, PageNum, Link)
	End Function
End Class
