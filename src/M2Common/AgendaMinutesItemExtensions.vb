' Extension methods on agenda and minutes item rows that find what an item links to, read the page
' number stored for a document version, and walk the minutes item tree. Agenda items point at a
' resolution, attachment or communication through nullable ID columns. GetItemWhere and
' GetItemWithFile each test these columns in their own fixed order. The outline and appendix page
' readers pick a column by AgendaMinutesType and return 0 when it is unset, and GetItemByPage
' relies on that 0 to skip items without a page. Minutes items reach their dataset through DS and
' Util, which serve the tree walks and the vote and sticky-note checks.
Imports M2Common.Util
Imports M2Common.Model.Data
Imports M2Common.Model.Abstraction
Imports M2Common.Model.Logic

Public Module AgendaMinutesItemExtensions

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetItemWhere(oItem As AgendaItemRow) As String
		' Builds a row filter for the linked record. When several IDs are set, the resolution
		' wins, then the attachment, then the communication. For example, ResolutionID 42 gives
		' "ResolutionID = 42".
		If Not oItem.IsResolutionIDNull Then
			Return "ResolutionID = " & oItem.ResolutionID
		ElseIf Not oItem.IsAttachmentIDNull Then
			Return "AttachmentID = " & oItem.AttachmentID
		ElseIf Not oItem.IsCommunicationIDNull Then
			Return "CommunicationID = " & oItem.CommunicationID
		Else
			' An item with none of the three links has no filter, so the caller gets an exception
			' rather than an empty expression.
			Throw New NotImplementedException
		End If
	End Function
	''' <summary>
	''' Returns every minutes item below the given row, flattened depth-first: each child is
	''' followed at once by its own descendants before the next sibling comes. The starting row is
	''' not included, and a row with no children yields an empty array.
	''' </summary>
	Function GetAllDescendants(row As MinutesItemRow) As MinutesItemRow()
		Dim result As New List(Of MinutesItemRow)
		FillDescendants(row, result)
		Return result.ToArray()
	End Function

	Private Sub FillDescendants(row As MinutesItemRow, result As List(Of MinutesItemRow))
		' Children are rows of the MinutesItem table whose ParentItemID equals this row's ID. The
		' recursion stops at rows that have no children.
		Dim children = row.DS.MinutesItem.SelectT("ParentItemID=" & row.MinutesItemID, "", DataViewRowState.None)
		For Each child In children
			result.Add(child)
			FillDescendants(child, result)
		Next

	End Sub

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetOutlinePageNum(ByVal oItem As AgendaItemRow, ByVal iDocumentType As AgendaMinutesType) As Integer
		' Each document version keeps its own page column. A null column, or a version other than
		' Full, Public or Board (such as Staff), falls through to 0.
		Select Case iDocumentType
			Case AgendaMinutesType.Full
				If Not oItem.IsPageNumNull Then Return oItem.PageNum
			Case AgendaMinutesType.Public
				If Not oItem.IsPageNumPublicNull Then Return oItem.PageNumPublic
			Case AgendaMinutesType.Board
				If Not oItem.IsPageNumBoardNull Then Return oItem.PageNumBoard
		End Select
		Return 0 'Falls thru for any other cases
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetOutlinePageNum(ByVal oItem As MinutesItemRow, ByVal iDocumentType As AgendaMinutesType) As Integer
		Select Case iDocumentType
			Case AgendaMinutesType.Full
				If Not oItem.IsPageNumNull Then Return oItem.PageNum
			Case AgendaMinutesType.Public
				If Not oItem.IsPageNumPublicNull Then Return oItem.PageNumPublic
			Case AgendaMinutesType.Board
				If Not oItem.IsPageNumBoardNull Then Return oItem.PageNumBoard
		End Select
		Return 0 'Falls thru for any other cases
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function GetAppendixPageNum(ByVal oItem As AgendaItemRow, ByVal iDocumentType As AgendaMinutesType) As Integer
		Select Case iDocumentType
			Case AgendaMinutesType.Full
				If Not oItem.IsPageNumAppendixNull Then Return oItem.PageNumAppendix
			Case AgendaMinutesType.Public
				If Not oItem.IsPageNumPublicAppendixNull Then Return oItem.PageNumPublicAppendix
			Case AgendaMinutesType.Board
				If Not oItem.IsPageNumBoardAppendixNull Then Return oItem.PageNumBoardAppendix
		End Select
		Return 0 'Falls thru for any other cases
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetAppendixPageNum(ByVal oItem As MinutesItemRow, ByVal iDocumentType As AgendaMinutesType) As Integer
		Select Case iDocumentType
			Case AgendaMinutesType.Full
				If Not oItem.IsPageNumAppendixNull Then Return oItem.PageNumAppendix
			Case AgendaMinutesType.Public
				If Not oItem.IsPageNumPublicAppendixNull Then Return oItem.PageNumPublicAppendix
			Case AgendaMinutesType.Board
				If Not oItem.IsPageNumBoardAppendixNull Then Return oItem.PageNumBoardAppendix
		End Select
		Return 0 'Falls thru for any other cases
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetItemWithFile(oItem As AgendaItemRow) As IWithFile
		If Not oItem.IsResolutionIDNull Then
			Return oItem.DS.Resolution.FindByResolutionID(oItem.ResolutionID)
		ElseIf Not oItem.IsCommunicationIDNull Then
			Return oItem.DS.Communication.FindByCommunicationID(oItem.CommunicationID)
		ElseIf Not oItem.IsAttachmentIDNull Then
			Return oItem.DS.Attachment.FindByAttachmentID(oItem.AttachmentID)
		Else
			Return Nothing
		End If
	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function CanHaveStickyNotes(oMinutesItem As MinutesItemRow) As Boolean
		Return oMinutesItem.Util.MinutesItemCanHaveStickyNotes(oMinutesItem)
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetAgendaItemOutlineNumFull(oAgendaItem As AgendaItemRow) As String
		Return OutlineUtil.GetOutlineNumFull(oAgendaItem, ".", False)
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetMinutesItemOutlineNumFull(oMinutesItem As MinutesItemRow) As String
		Return OutlineUtil.GetOutlineNumFull(oMinutesItem, ".", False)
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetConsentAgenda(oMinutesItem As MinutesItemRow) As MinutesItemRow
		' Walks up the parent chain. A parent of type 100 is returned, a parent of type 70 is
		' climbed through, and any other parent, or the top of the tree, ends with Nothing. The
		' item itself is never tested, so a type 100 item does not count as its own consent
		' agenda.
		Try

			If oMinutesItem Is Nothing Then Return Nothing
			Dim oParent As MinutesItemRow = oMinutesItem.MinutesItemRowParent
			If oParent Is Nothing Then
				Return Nothing
			ElseIf oParent.MinutesItemTypeID = 100 Then 'Found it!
				Return oParent
			ElseIf oParent.MinutesItemTypeID = 70 Then
				Return GetConsentAgenda(oParent)
			Else
				Return Nothing 'Item is not part of any consent
			End If
		Catch ex As Exception
			Throw ex
		End Try

	End Function

	<System.Runtime.CompilerServices.Extension()>
	Public Function IsPartOfConsent(oMinutesItem As MinutesItemRow) As Boolean
		' True only when an ancestor, reached through type 70 parents, is a type 100 item.
		Return GetConsentAgenda(oMinutesItem) IsNot Nothing
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function HasVotes(oMinutesItem As MinutesItemRow) As Boolean
		' Any MinutesItemVote row carrying this item's ID counts, whatever its contents.
		Return oMinutesItem.DS.MinutesItemVote.Select("MinutesItemID=" & oMinutesItem.MinutesItemID).Length > 0
	End Function
	<System.Runtime.CompilerServices.Extension()>
	Public Function VoteRequired(oMinutesItem As MinutesItemRow) As Boolean
		' Type 10 items take the rule from their legislative file type: a vote is required when at
		' least one active VoteResult row exists for that type. Other items use RequireVote on
		' their item type row. A missing type row or file type gives False.
		If oMinutesItem.MinutesItemTypeID = 10 Then
			'I need to find the resolution type to get it's require vote property
			Dim ft = oMinutesItem.Util.GetLegiFileType(oMinutesItem)
			If ft Is Nothing Then Return False
			Return oMinutesItem.DS.VoteResult.Select("LegiFileTypeID=" & ft.LegiFileTypeID & " AND Inactive = false").Length > 0
		ElseIf oMinutesItem.MinutesItemTypeRow IsNot Nothing Then
			Return oMinutesItem.MinutesItemTypeRow.RequireVote
		Else
			Return False
		End If
	End Function

	''' <summary>
	'''   Finds the item that has a certain appendix page number, searching all items of the document
	''' </summary>
	<System.Runtime.CompilerServices.Extension()>
	Public Function GetItemByPage(oDocument As IAgendaOrMinutes, ByVal iPacketPage As Integer, iVersion As AgendaMinutesType) As AgendaOrMinutesItem
		' Items are sorted by appendix page and scanned upward, and items with page 0 are skipped.
		' The last item whose page is not above iPacketPage is kept. Example: with pages 3, 7 and
		' 12, packet page 9 returns the item on page 7, and packet page 2 returns Nothing.
		Dim ret As AgendaOrMinutesItem = Nothing
		For Each item As AgendaOrMinutesItem In oDocument.GetItemsRecursive() _
		 .OrderBy(Function(o) o.GetAppendixPageNum(iVersion))
			Dim page = item.GetAppendixPageNum(iVersion)
			If page <> 0 Then
				' The pages are sorted, so once one passes the target, no later item can qualify.
				If page > iPacketPage Then Exit For
				ret = item

			End If
		Next
		Return ret
	End Function

End Module
