' Answers lookups over the in-memory dataset DS: an item's numbered position among its siblings,
' the earlier items at its parent's level ("older uncles"), and the last numbered child of such an
' uncle ("cousin"). These lookups go through DataViews sorted on ParentItemID or ResolutionID, so
' that FindRows returns all rows sharing one key. Each view is built on first access and then
' reused. The Board properties find a department by ID and fall back to the agency settings in
' Main.Master when no department is found. Further helpers detect duplicate minutes items and
' build a members label and user initials. Another decides whether an attachment may be
' downloaded. Option Compare Text makes string "=" comparisons in this file case-insensitive.
Option Compare Text

Imports log4net
Imports System.Data

Partial Public Class DBUtil

#Region " DataViews for Lookups "

#Region " DB Lookups "

	''' <summary>
	''' given a minute item get it's sibling position just like when sorted in order
	''' </summary>
	Public Function MinutesItemComputePosition(ByVal oItem As DB.MinutesItemRow) As Integer
		Dim MinutesItem As DB.MinutesItemRow
		Dim Siblings() As DataRowView

		' Top-level items are looked up under the DBNull key, which matches rows whose
		' ParentItemID is null.
		Dim ParentID As Object
		If oItem.IsParentItemIDNull Then ParentID = Convert.DBNull Else ParentID = oItem.ParentItemID

		Dim newPosition As Integer = 0
		' The index is keyed on parent only, so the result spans every minutes document and must
		' be filtered by MinutesID below.
		Siblings = Me.MinutesItemsIndexByParentID.FindRows(ParentID)
		' Only numbered siblings with a smaller ItemNum are counted, and the item never counts
		' itself. With siblings 1, 2 (DoNotNumber) and 3, an item with ItemNum 4 counts two and
		' gets position 3.
		For Each s As DataRowView In Siblings
			MinutesItem = s.Row
			If MinutesItem.MinutesID = oItem.MinutesID AndAlso Not MinutesItem.DoNotNumber _
			AndAlso MinutesItem.ItemNum < oItem.ItemNum Then
				newPosition += 1
			End If
		Next
		Return newPosition + 1
	End Function

	Public Function AgendaItemGetOlderUncles(ByVal oItem As DB.AgendaItemRow) As DB.AgendaItemRow()
		Dim AgendaItem As DB.AgendaItemRow
		Dim Siblings() As DataRowView
		Dim Uncles As New List(Of DB.AgendaItemRow)

		' A top-level item has no uncles, so the result is an empty array rather than Nothing.
		If oItem.IsParentItemIDNull Then Return Uncles.ToArray

		Dim GrandParentID As Object
		' The uncles are the parent's own siblings, so they are found under the grandparent's ID.
		' This requires the parent row to be reachable through the relation.
		If oItem.AgendaItemRowParent.IsParentItemIDNull Then GrandParentID = Convert.DBNull Else GrandParentID = oItem.AgendaItemRowParent.ParentItemID

		Siblings = Me.AgendaItemsIndexByParentID.FindRows(GrandParentID)
		For Each s As DataRowView In Siblings
			AgendaItem = s.Row
			' Only siblings in the same agenda that come before the parent are kept.
			If AgendaItem.AgendaID = oItem.AgendaID AndAlso AgendaItem.ItemNum < oItem.AgendaItemRowParent.ItemNum Then
				Uncles.Add(AgendaItem)
			End If
		Next
		' The sort puts the nearest uncle first. Uncles numbered 1, 3 and 2 under a parent
		' numbered 4 come back as 3, 2, 1.
		Uncles.Sort(AddressOf AgendaItemCompareItemNumDesc)
		Return Uncles.ToArray
	End Function
	''' <summary>
	''' Subtraction gives a negative result when the first item has the larger ItemNum, which orders
	''' rows descending.
	''' </summary>
	Public Shared Function AgendaItemCompareItemNumDesc(ByVal oAgendaItem1 As DB.AgendaItemRow, ByVal oAgendaItem2 As DB.AgendaItemRow) As Integer
		Return oAgendaItem2.ItemNum - oAgendaItem1.ItemNum
	End Function

	''' <summary>
	''' Works like AgendaItemGetOlderUncles, but over minutes items and filtered by MinutesID.
	''' </summary>
	Public Function MinutesItemGetOlderUncles(ByVal oItem As DB.MinutesItemRow) As DB.MinutesItemRow()
		Dim MinutesItem As DB.MinutesItemRow
		Dim Siblings() As DataRowView
		Dim Uncles As New List(Of DB.MinutesItemRow)

		If oItem.IsParentItemIDNull Then Return Uncles.ToArray

		Dim GrandParentID As Object
		If oItem.MinutesItemRowParent.IsParentItemIDNull Then GrandParentID = Convert.DBNull Else GrandParentID = oItem.MinutesItemRowParent.ParentItemID

		Siblings = Me.MinutesItemsIndexByParentID.FindRows(GrandParentID)
		For Each s As DataRowView In Siblings
			MinutesItem = s.Row
			If MinutesItem.MinutesID = oItem.MinutesID AndAlso MinutesItem.ItemNum < oItem.MinutesItemRowParent.ItemNum Then
				Uncles.Add(MinutesItem)
			End If
		Next
		Uncles.Sort(AddressOf MinutesItemCompareItemNumDesc)
		Return Uncles.ToArray
	End Function
	Public Shared Function MinutesItemCompareItemNumDesc(ByVal oMinutesItem1 As DB.MinutesItemRow, ByVal oMinutesItem2 As DB.MinutesItemRow) As Integer
		Return oMinutesItem2.ItemNum - oMinutesItem1.ItemNum
	End Function

	''' <summary>
	''' Returns the uncle's highest-numbered child in the same agenda, skipping DoNotNumber items
	''' and section headers. It returns Nothing when no child qualifies.
	''' </summary>
	Public Function AgendaItemGetCousin(ByVal oUncle As DB.AgendaItemRow) As DB.AgendaItemRow
		Dim AgendaItem As DB.AgendaItemRow, Cousin As DB.AgendaItemRow = Nothing
		Dim Siblings() As DataRowView
		Siblings = Me.AgendaItemsIndexByParentID.FindRows(oUncle.AgendaItemID)
		For Each s As DataRowView In Siblings
			AgendaItem = s.Row
			If _
			AgendaItem.ParentItemID = oUncle.AgendaItemID _
			AndAlso AgendaItem.AgendaID = oUncle.AgendaID _
			AndAlso Not AgendaItem.DoNotNumber _
			AndAlso AgendaItem.MinutesItemTypeID <> MinutesItemType.SectionHeader Then
				' Strict ">" keeps the first row found when two children share an ItemNum.
				If Cousin Is Nothing OrElse AgendaItem.ItemNum > Cousin.ItemNum Then
					Cousin = AgendaItem
				End If
			End If
		Next
		Return Cousin
	End Function
	''' <summary>
	''' Same selection as AgendaItemGetCousin, applied to minutes items within the uncle's minutes.
	''' </summary>
	Public Function MinutesItemGetCousin(ByVal oUncle As DB.MinutesItemRow) As DB.MinutesItemRow
		Dim MinutesItem As DB.MinutesItemRow, Cousin As DB.MinutesItemRow = Nothing
		Dim Siblings() As DataRowView
		Siblings = Me.MinutesItemsIndexByParentID.FindRows(oUncle.MinutesItemID)
		For Each s As DataRowView In Siblings
			MinutesItem = s.Row
			If _
			MinutesItem.ParentItemID = oUncle.MinutesItemID _
			AndAlso MinutesItem.MinutesID = oUncle.MinutesID _
			AndAlso Not MinutesItem.DoNotNumber _
			AndAlso MinutesItem.MinutesItemTypeID <> MinutesItemType.SectionHeader Then
				If Cousin Is Nothing OrElse MinutesItem.ItemNum > Cousin.ItemNum Then
					Cousin = MinutesItem
				End If
			End If
		Next
		Return Cousin
	End Function

	''' <summary>
	''' Orders approvals by ascending StageNum.
	''' </summary>
	Private Function CompareApproval(ByVal oResApp1 As DB.ResolutionApprovalRow, ByVal oResApp2 As DB.ResolutionApprovalRow)
		Return CInt(oResApp1.StageNum) - oResApp2.StageNum
	End Function

#End Region

#Region " DataView Objects "

	''' <summary>
	''' The view is created on first use and cached. Because a DataView tracks its table, later row
	''' changes show up without rebuilding it.
	''' </summary>
	Private ReadOnly Property ResolutionApprovalIndex() As DataView
		Get
			If moResolutionApprovalIndex Is Nothing Then
				moResolutionApprovalIndex = New DataView(DS.ResolutionApproval, "", "ResolutionID", DataViewRowState.CurrentRows)
			End If

			Return moResolutionApprovalIndex
		End Get
	End Property

	''' <summary>
	''' OriginalRows exposes approvals as they were before unsaved edits, including deleted rows, so
	''' callers can compare them with the current state.
	''' </summary>
	Private ReadOnly Property ResolutionApprovalOriginalRowsIndex() As DataView
		Get
			If moResolutionApprovalOriginalRowsIndex Is Nothing Then
				moResolutionApprovalOriginalRowsIndex = New DataView(DS.ResolutionApproval, "", "ResolutionID", DataViewRowState.OriginalRows)
			End If

			Return moResolutionApprovalOriginalRowsIndex
		End Get
	End Property

	''' <summary>
	''' Current agenda rows sorted by ParentItemID, used to fetch children and siblings by parent
	''' key.
	''' </summary>
	Private ReadOnly Property AgendaItemsIndexByParentID() As DataView
		Get
			If moAgendaItemByParentIndex Is Nothing Then
				moAgendaItemByParentIndex = New DataView(DS.AgendaItem, "", "ParentItemID", DataViewRowState.CurrentRows)
			End If

			Return moAgendaItemByParentIndex
		End Get
	End Property

	''' <summary>
	''' Minutes counterpart of AgendaItemsIndexByParentID, used by the position, uncle and cousin
	''' lookups.
	''' </summary>
	Private ReadOnly Property MinutesItemsIndexByParentID() As DataView
		Get
			If moMinutesItemByParentIndex Is Nothing Then
				moMinutesItemByParentIndex = New DataView(DS.MinutesItem, "", "ParentItemID", DataViewRowState.CurrentRows)
			End If

			Return moMinutesItemByParentIndex
		End Get
	End Property

#End Region

	''' <summary>
	''' When no department has the given ID (including the default 0, unless such a department
	''' exists), the agency name is used.
	''' </summary>
	Public ReadOnly Property BoardName(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyName
			Else
				Return dr.DepartmentFormalName
			End If
		End Get
	End Property

	Public ReadOnly Property BoardInit(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get

			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			' A department without initials also falls back to the full agency name, not to agency
			' initials.
			If dr Is Nothing OrElse dr.IsInitialsNull Then
				Return Main.Master.AgencySettings.AgencyName
			Else
				Return dr.Initials
			End If
		End Get
	End Property

	Public ReadOnly Property BoardAddress1(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			' A missing department yields the agency address. An existing department with a null
			' field yields an empty string, so agency and department address parts are never
			' mixed.
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyAddress1
			ElseIf dr.IsAddress1Null Then
				Return String.Empty
			Else
				Return dr.Address1
			End If
		End Get
	End Property
	Public ReadOnly Property BoardAddress2(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyAddress2
			ElseIf dr.IsAddress2Null Then
				Return String.Empty
			Else
				Return dr.Address2
			End If
		End Get
	End Property
	Public ReadOnly Property BoardAddressCity(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyAddressCity
			ElseIf dr.IsAddressCityNull Then
				Return String.Empty
			Else
				Return dr.AddressCity
			End If
		End Get
	End Property
	Public ReadOnly Property BoardAddressState(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyAddressState
			ElseIf dr.IsAddressStateNull Then
				Return String.Empty
			Else
				Return dr.AddressState
			End If
		End Get
	End Property
	Public ReadOnly Property BoardAddressPostal(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyAddressPostal
			ElseIf dr.IsAddressPostalNull Then
				Return String.Empty
			Else
				Return dr.AddressPostal
			End If
		End Get
	End Property
	Public ReadOnly Property BoardPhone(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			' Unlike the address properties, the phone falls back to the agency value even when
			' the department exists but has no phone.
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyPhone
			ElseIf dr.IsPhoneNull Then
				Return Main.Master.AgencySettings.AgencyPhone
			Else
				Return dr.Phone
			End If
		End Get
	End Property
	Public ReadOnly Property BoardMessage(Optional ByVal MeetingGroupID As Integer = 0) As String
		Get
			Dim dr As DB.DepartmentRow = Me.DS.Department.FindByDepartmentID(MeetingGroupID)
			' Like the phone, the message falls back to the agency message both for a missing
			' department and for a null message.
			If dr Is Nothing Then
				Return Main.Master.AgencySettings.AgencyMessage
			ElseIf dr.IsMessageNull Then
				Return Main.Master.AgencySettings.AgencyMessage
			Else
				Return dr.Message
			End If
		End Get
	End Property


	''' <summary>
	''' An item is a duplicate when an earlier item (smaller Sort) in the same minutes references
	''' the same resolution. Of items at Sort 1 and 5 sharing a ResolutionID, only the one at Sort 5
	''' is a duplicate.
	''' </summary>
	Public Function IsMinutesItemDuplicate(ByVal oItem As DB.MinutesItemRow) As Boolean
		Dim strfilter As String
		If Not oItem.IsResolutionIDNull Then
			strfilter = "ResolutionID = " & oItem.ResolutionID
		Else
			' "(1=0)" is never true, so an item without a resolution is never reported as a
			' duplicate.
			strfilter = "(1=0)"
		End If

		Return DS.MinutesItem.Select("MinutesID=" & oItem.MinutesID & " AND Sort < " & oItem.Sort & " AND " & strfilter).Length > 0
	End Function

	Public Function GetDepartmentMembersName(ByVal oDept As DB.DepartmentRow)

		' "Board" is the default when there is no department, no group type ID, or no matching
		' type row. The result is then "Board Members".
		Dim OrgName As String = "Board"

		If Not oDept Is Nothing AndAlso Not oDept.IsOrgGroupTypeIDNull Then
			Dim odr As DB.OrgGroupTypeRow = DS.OrgGroupType.FindByOrgGroupTypeID(oDept.OrgGroupTypeID)
			If Not odr Is Nothing Then OrgName = odr.OrgGroupTypeName

		End If

		Return OrgName & " Members"

	End Function

	''' <summary>
	''' Expects a non-empty first and last name, because Substring(0, 1) fails on an empty string.
	''' The middle initial is added only when a middle name is present and not empty.
	''' </summary>
	Public Function GetUserInitials(ByVal oUser As DB.UserAccountRow, Optional ByVal NotFoundText As String = "Unknown") As String
		If oUser Is Nothing Then
			Return NotFoundText
		ElseIf oUser.IsMiddleNameNull OrElse Util.Empty(oUser.MiddleName) Then
			Return oUser.FirstName.Substring(0, 1).ToUpper & oUser.LastName.Substring(0, 1).ToUpper
		Else
			Return oUser.FirstName.Substring(0, 1).ToUpper & oUser.MiddleName.Substring(0, 1).ToUpper & oUser.LastName.Substring(0, 1).ToUpper
		End If
	End Function

	''' <summary>
	''' Attachment Download rules
	''' </summary>
	Public Function IsAttachmentDownloadable(ByVal oAttachment As DB.AttachmentRow, ByVal fIsUserInternal As Boolean, ByVal sExcludedFormatCSV As String) As Boolean

		' Internal users may download any attachment, whatever its type or format.
		If fIsUserInternal Then 'enabled downloading unpublished files to internal users
			Return True
		ElseIf oAttachment.IsFileFormatNull Then
			Return False
		ElseIf Not oAttachment.AttachmentTypeID = AttachmentType.File Then
			Return False
		Else
			Dim FileFormatLowered As String = oAttachment.FileFormat.ToLower()
			' Excluded formats are compared trimmed and lowercased, so an entry " PDF" blocks the
			' format "pdf".
			Dim sExcludedFormat() As String = sExcludedFormatCSV.Split(","c)
			For Each s As String In sExcludedFormat
				If s.ToLower.Trim() = FileFormatLowered Then
					Return False
				End If
			Next
		End If

		' Reached only for file attachments with a format that is not in the excluded list.
		Return True
	End Function

#End Region

End Class
