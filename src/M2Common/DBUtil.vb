' Helpers over a typed dataset of meeting, agenda, minutes and legislative-file data. Shared
' functions translate between document, item, template and data-file enums and split transcript
' text on "~". Instance functions read lookup tables in the dataset held in DS and turn IDs into
' display text, falling back to caller-chosen NotFoundText when no row matches. Paired overloads
' delegate one way: ID to row for budget sources and departments, row to ID or type for review
' statuses, vote results and legislative-file names. Option Compare Text makes every string
' comparison in the file case-insensitive, including the default-format check in the browse
' filter.
Option Compare Text

Imports System.Drawing
Imports System.IO
Imports System.Text
Imports System.Web.UI.WebControls
Imports log4net
Imports M2Common.DB_1_0
Imports M2Common.UtilityNotifications

Partial Public Class DBUtil
#Region "Variables"
	''' <summary>
	''' The dataset every instance lookup reads; it is set only by the constructor.
	''' </summary>
	Private DS As DB
	Private moResolutionApprovalIndex As DataView
	Private moResolutionApprovalOriginalRowsIndex As DataView
	Private moAgendaItemByParentIndex As DataView
	Private moMinutesItemByParentIndex As DataView
#End Region
	''' <summary>
	''' GetAgencySetting is the one method here that checks this dataset for Nothing before using
	''' it.
	''' </summary>
	Public Sub New(ByVal oDS As DB)
		DS = oDS
	End Sub


	''' <summary>
	''' A Nothing path gives Nothing rather than an empty array. Otherwise the bytes are the fixed
	''' marker followed by the path, ASCII-encoded, not the file's content.
	''' </summary>
	Public Shared Function BigFileDataFromPath(ByVal Path As String) As Byte()
		If Path Is Nothing Then Return Nothing
		Return System.Text.Encoding.ASCII.GetBytes("~~BIGFILE~~" & Path)
	End Function

	''' <summary>
	''' Gets the page number element name for the specified document type.
	''' </summary>
	Public Shared Function GetPageNumColName(ByVal iVersion As TemplateSetDocType, Optional ByVal Appendix As Boolean = False) As String
		' Builds the name from a prefix, a version suffix and an optional appendix suffix. For
		' example, AgendaPublic with Appendix gives "PageNumPublicAppendix", and MinutesFull
		' without it gives plain "PageNum". Any doc type outside the eight listed throws.
		Dim sName As String = "PageNum"

		Select Case iVersion
			Case TemplateSetDocType.AgendaBoard, TemplateSetDocType.MinutesBoard
				sName = sName & "Board"
			Case TemplateSetDocType.AgendaPublic, TemplateSetDocType.MinutesPublic
				sName = sName & "Public"
			Case TemplateSetDocType.AgendaStaff, TemplateSetDocType.MinutesStaff
				sName = sName & "Staff"
			Case TemplateSetDocType.AgendaFull, TemplateSetDocType.MinutesFull
				' Nothing.
			Case Else
				Throw New Exception("Invalid document version to get Page # column name.")
		End Select

		If Appendix Then sName = sName & "Appendix"
		Return sName
	End Function

	''' <summary>
	''' Converts minutes item type to insert template type.
	''' </summary>
	Public Shared Function MinutesItemTypeToInsertTemplateType(ByVal iMinutesItemType As MinutesItemType) As TemplateType
		' SpeakerSignup and Statement share InsertStatement, and Resolution maps to
		' InsertLegislativeFile. Any item type not listed throws instead of returning a default.
		Select Case iMinutesItemType
			Case MinutesItemType.Communication
				Return TemplateType.InsertCommunication
			Case MinutesItemType.ConsentAgenda
				Return TemplateType.InsertConsentAgenda
			Case MinutesItemType.MinutesAcceptance
				Return TemplateType.InsertMinutesAcceptance
			Case MinutesItemType.Motion
				Return TemplateType.InsertMotion
			Case MinutesItemType.PublicHearing
				Return TemplateType.InsertPublicHearing
			Case MinutesItemType.Resolution
				Return TemplateType.InsertLegislativeFile
			Case MinutesItemType.RollCall
				Return TemplateType.InsertRollCall
			Case MinutesItemType.Section
				Return TemplateType.InsertSection
			Case MinutesItemType.SpeakerSignup
				Return TemplateType.InsertStatement
			Case MinutesItemType.Statement
				Return TemplateType.InsertStatement
			Case Else
				Throw New Exception("Invalid item type")
		End Select
	End Function

    ''' <summary>
    ''' Converts a template set document type to a data file type.
    ''' </summary>
    Public Shared Function TemplateSetDocTypeToDataFileType(ByVal iDocType As TemplateSetDocType) As DataFileType
        ' One-to-one mapping of the eight agenda and minutes variants; anything else throws, with
        ' the enum name in the message.
        Select Case iDocType
            Case TemplateSetDocType.AgendaFull
                Return DataFileType.Agenda
            Case TemplateSetDocType.AgendaPublic
                Return DataFileType.PublicAgenda
            Case TemplateSetDocType.AgendaBoard
                Return DataFileType.AgendaBoard
            Case TemplateSetDocType.AgendaStaff
                Return DataFileType.AgendaStaff
            Case TemplateSetDocType.MinutesFull
                Return DataFileType.Minutes
            Case TemplateSetDocType.MinutesPublic
                Return DataFileType.PublicMinutes
            Case TemplateSetDocType.MinutesBoard
                Return DataFileType.MinutesBoard
            Case TemplateSetDocType.MinutesStaff
                Return DataFileType.MinutesStaff
            Case Else
                Throw New Exception("Invalid doc type: " & iDocType.ToString)
        End Select
    End Function


    ''' <summary>
    ''' Expects "time ~ pause" text and parses the part before the first "~". A time-only value gets
    ''' the current date from Date.Parse. Nothing, unparsable text or any other failure returns
    ''' Nothing, which for Date is its default value.
    ''' </summary>
    Public Shared Function ParseTranscriptTime(ByVal sText As String) As Date
		Try
			Return Date.Parse(sText.Split("~"c)(0).Trim)
		Catch ex As Exception
			Return Nothing
		End Try
	End Function


	''' <summary>
	''' Reads the part after the first "~". For "10:15:00 AM ~ 3.5" the result is 3.5. Text without
	''' "~" fails on the index and returns Nothing, which becomes 0 for Decimal.
	''' </summary>
	Public Shared Function ParseTranscriptPause(ByVal sText As String) As Decimal
		Try
			Return Decimal.Parse(sText.Split("~"c)(1).Trim)
		Catch ex As Exception
			Return Nothing
		End Try
	End Function

	''' <summary>
	''' Returns the specified setting or the default value if the setting cannot be found.
	''' </summary>
	Public Function GetAgencySetting(ByVal SettingName As String, Optional ByVal DefaultValue As Object = Nothing) As Object
		' Without a dataset, or when its UserSetting table is Nothing, the default comes back
		' without AgencySetting being searched.
		If DS Is Nothing Then Return DefaultValue
		If DS.UserSetting Is Nothing Then Return DefaultValue

		Dim oSetting As DB_1_0.AgencySettingRow = DS.AgencySetting.FindBySettingName(SettingName)
		If oSetting Is Nothing Then
			Return DefaultValue
		Else
			' An existing row returns its value as stored, even if the caller supplied a default.
			Return oSetting.SettingValue
		End If
	End Function

	''' <summary>
	''' Shows the text in the first column of the first row of the named table as a warning box. The
	''' box does not appear when no table has that name, the table has no rows, or Util.Empty judges
	''' the text empty.
	''' </summary>
	Public Sub ShowNonCriticalError(ByVal sTable As String)
		Dim oTable As DataTable
		oTable = DS.Tables(sTable)

		If oTable Is Nothing Then Exit Sub
		If oTable.Rows.Count = 0 Then Exit Sub

		Dim sError As String
		sError = oTable.Rows(0).Item(0).ToString
		If Util.Empty(sError) Then Exit Sub

		MsgBox(sError, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "MinuteTraq")
	End Sub

	''' <summary>
	''' Matches a minutes item to its agenda item in the agenda for the same meeting, filtering on
	''' agenda and item type plus the first link set on the item. The links are checked in this
	''' order: resolution, attachment, communication, public hearing, and otherwise the title. A
	''' single hit is returned directly. Otherwise a parent condition is added, found by mapping the
	''' minutes parent to an agenda item through this same function. The recursion climbs one parent
	''' level per call.
	''' </summary>
	Public Function GetAgendaItemFromMinutesItem(ByVal oMinutesItem As DB_1_0.MinutesItemRow) As DB_1_0.AgendaItemRow
		If oMinutesItem.MinutesRow Is Nothing Then Return Nothing
		If Util.IsNullOrEmpty(oMinutesItem.MinutesRow.MeetingID) Then Return Nothing

		' The meeting ID goes into the expression unquoted, so the match is numeric.
		Dim oAgenda As DB_1_0.AgendaRow = Util.FindRow(DS.Agenda, "MeetingID=" & oMinutesItem.MinutesRow.MeetingID)
		If oAgenda Is Nothing Then Return Nothing

		Dim sFilter As String = "AgendaID = " & oAgenda.AgendaID & " AND MinutesItemTypeID=" & oMinutesItem.MinutesItemTypeID
		If Not oMinutesItem.IsResolutionIDNull Then
			sFilter = sFilter & " AND ResolutionID = " & oMinutesItem.ResolutionID
		ElseIf Not oMinutesItem.IsAttachmentIDNull Then
			sFilter = sFilter & " AND AttachmentID = " & oMinutesItem.AttachmentID
		ElseIf Not oMinutesItem.IsCommunicationIDNull Then
			sFilter = sFilter & " AND CommunicationID = " & oMinutesItem.CommunicationID
		ElseIf Not oMinutesItem.IsPublicHearingIDNull Then
			sFilter = sFilter & " AND PublicHearingID = " & oMinutesItem.PublicHearingID
		ElseIf oMinutesItem.IsTitleNull Then
			sFilter = sFilter & " AND Title is NULL"
		Else
			sFilter = sFilter & " AND Title = " & Util.Quote(oMinutesItem.Title)
		End If

		' Also check parent if necessary.
		Dim sParentFilter As String
		Dim oItems As DB_1_0.AgendaItemRow()
		' A typed table builds its Select result as an AgendaItemRow array, which is what lets
		' this DirectCast succeed.
		oItems = DirectCast(DS.AgendaItem.Select(sFilter), DB_1_0.AgendaItemRow())

		If oItems.Length = 1 Then
			Return oItems(0)
		Else
			' A top-level minutes item pins the agenda item to top level too. If the parent can't
			' be mapped, sParentFilter stays Nothing and adds nothing when concatenated.
			If oMinutesItem.IsParentItemIDNull Then
				sParentFilter = " AND ParentItemID IS NULL"
			Else
				Dim oParent As DB_1_0.AgendaItemRow
				' This recursive call resolves the parent's agenda counterpart, with its own link,
				' parent and ItemNum fallbacks.
				oParent = GetAgendaItemFromMinutesItem(oMinutesItem.MinutesItemRowParent)
				If oParent IsNot Nothing Then sParentFilter = " AND ParentItemID=" & oParent.AgendaItemID
			End If

			If oItems.Length > 1 Then
				' Multiple matching items, try to qualify more before returning nothing.
				sFilter = sFilter & sParentFilter
				' For example, two agenda items titled the same way, under different parents,
				' narrow to "... AND Title = <quoted title> AND ParentItemID=42" when the minutes
				' parent maps to agenda item 42.
				Return Util.FindRow(DS.AgendaItem, sFilter)
			Else
				' No matching items.
				If sParentFilter IsNot Nothing Then
					' This replaces the link condition with ItemNum and the parent position; the
					' agenda and item-type conditions are kept.
					sFilter = "AgendaID = " & oAgenda.AgendaID & " AND MinutesItemTypeID=" & oMinutesItem.MinutesItemTypeID & " AND ItemNum=" & oMinutesItem.ItemNum & sParentFilter
				End If
				' If the parent could not be resolved, this retries the original, unmatched filter
				' and so returns no row.
				Return Util.FindRow(DS.AgendaItem, sFilter)
			End If
		End If
	End Function


	''' <summary>
	''' Returns NotFoundText only when no attachment has this ID.
	''' </summary>
	Public Function GetAttachmentTitle(ByVal AttachmentID As Int64, Optional ByVal NotFoundText As String = "Unknown") As String
		Dim oAttachment As DB_1_0.AttachmentRow
		oAttachment = DS.Attachment.FindByAttachmentID(AttachmentID)
		If oAttachment Is Nothing Then
			Return NotFoundText
		Else
            Return oAttachment.Title
		End If
    End Function

    Public Function GetAttachmentTypeName(ByVal AttachmentTypeID As AttachmentTypeX, Optional ByVal NotFoundText As String = "Attachment") As String
        Dim oType As DB_1_0.AttachmentTypeRow
        oType = DS.AttachmentType.FindByAttachmentTypeID(AttachmentTypeID)
        If oType Is Nothing Then
            Return NotFoundText
        Else
            Return oType.AttachmentTypeName
        End If
    End Function

    ''' <summary>
    ''' An empty string covers both a missing attachment and one with no recorded size;
    ''' Util.FileSizeString formats the rest.
    ''' </summary>
    Public Function GetFileSizeString(ByVal AttachmentID As Int64) As String
		Dim oAttachment As DB_1_0.AttachmentRow
        oAttachment = DS.Attachment.FindByAttachmentID(AttachmentID)
		If oAttachment Is Nothing OrElse oAttachment.IsFileSizeNull Then
			Return ""
		Else
            Return Util.FileSizeString(oAttachment.FileSize)
		End If
    End Function

    ''' <summary>
    ''' The stored format comes back as is; a missing attachment or null format gives an empty
    ''' string.
    ''' </summary>
    Public Function GetFileType(ByVal AttachmentID As Int64) As String
        Dim oAttachment As DB_1_0.AttachmentRow
        oAttachment = DS.Attachment.FindByAttachmentID(AttachmentID)
        If oAttachment Is Nothing OrElse oAttachment.IsFileFormatNull Then
            Return ""
        Else
            Return oAttachment.FileFormat
        End If
    End Function

    Public Function GetAttachmentReviewStatusName(ByVal oReview As DB_1_0.AttachmentReviewRow) As String
		' Delegates with the row's status ID, so a Nothing review throws here.
		Return GetAttachmentReviewStatusName(oReview.AttachmentReviewStatusID)
	End Function

	Public Function GetAttachmentReviewStatusName(ByVal Status As AttachmentReviewStatus) As String
		Dim oStatus As DB_1_0.AttachmentReviewStatusRow
		oStatus = DS.AttachmentReviewStatus.FindByAttachmentReviewStatusID(Status)
		If oStatus Is Nothing Then Return "Unknown"
		Return oStatus.AttachmentReviewStatusName
	End Function

    ''' <summary>
    ''' Takes an AttachmentReviewRow as input and returns a string representing the review's name.
    ''' </summary>
    Public Function GetAttachmentReviewName(ByVal oReview As DB_1_0.AttachmentReviewRow, Optional NotAvailableText As String = "Not Available") As String
        ' A user takes precedence over a department. A user or department ID that resolves to
        ' nothing yields "Unknown", not NotAvailableText.
        If Not oReview.IsUserIDNull Then
            Return GetUserFullName(oReview.UserID, "Unknown")

        ElseIf Not oReview.IsDepartmentIDNull Then
            Return GetDepartmentName(oReview.DepartmentID, "Unknown")
        Else
            Return NotAvailableText
        End If
    End Function

    Public Function GetAttachmentVisibilityName(ByVal AttachmentVisibilityID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oRow As DB_1_0.AttachmentVisibilityRow
        oRow = DS.AttachmentVisibility.FindByAttachmentVisibilityID(AttachmentVisibilityID)
        If oRow Is Nothing Then
            Return NotFoundText
        Else
            Return oRow.AttachmentVisibilityName
        End If
    End Function

    Public Function GetAttendeeFormalName(ByVal oAttendee As DB_1_0.AttendanceRow) As String
		' Puts the title first: title "Mayor" gives "Mayor <full name>"; with no title, only the
		' full name.
		If oAttendee.IsTitleNull Then
			Return oAttendee.FullName
		Else
			Return oAttendee.Title & " " & oAttendee.FullName
		End If
    End Function

    ''' <summary>
    ''' Puts the title after a comma: "&lt;full name&gt;, Mayor".
    ''' </summary>
    Public Function GetAttendeeFullNameTitle(ByVal oAttendee As DB_1_0.AttendanceRow) As String
        If oAttendee.IsTitleNull Then
            Return oAttendee.FullName
        Else
            Return oAttendee.FullName & ", " & oAttendee.Title
        End If
    End Function


    ''' <summary>
    ''' Gets the string representation of the specified budget source ID.
    ''' </summary>
    Public Function GetBudgetSource(ByVal iBudgetSourceID As Integer, Optional NotFoundText As String = "Unknown", Optional Separator As String = " · ") As String
        ' Looks the row up by ID and formats it through the row overload, so an unknown ID yields
        ' NotFoundText.
        Dim oBudgetSource As BudgetSourceRow
        oBudgetSource = DS.BudgetSource.FindByBudgetSourceID(iBudgetSourceID)
        Return GetBudgetSource(oBudgetSource, NotFoundText, Separator)
    End Function

    ''' <summary>
    ''' With account "100-200" and name "General", the default separator gives "100-200 · General".
    ''' Any separator containing "(" switches to "100-200 (General)" and the separator itself is
    ''' dropped. With no account number, the name alone is returned.
    ''' </summary>
    Public Function GetBudgetSource(ByVal oBudgetSource As BudgetSourceRow, Optional NotFoundText As String = "Unknown", Optional Separator As String = " · ") As String
        If oBudgetSource Is Nothing Then
            Return NotFoundText
        ElseIf oBudgetSource.IsAccountNumNull Then
            Return oBudgetSource.BudgetSourceName
        ElseIf Separator.IndexOf("(") >= 0 Then
            Return oBudgetSource.AccountNum & " (" & oBudgetSource.BudgetSourceName & ")"
        Else
            Return oBudgetSource.AccountNum & Separator & oBudgetSource.BudgetSourceName
        End If
    End Function

    Public Function GetCommunicationTypeName(ByVal CommunicationTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
		Dim oRow As DB_1_0.CommunicationTypeRow
		oRow = DS.CommunicationType.FindByCommunicationTypeID(CommunicationTypeID)
		If oRow Is Nothing Then
			Return NotFoundText
		Else
			Return oRow.CommunicationTypeName
		End If
	End Function

    Public Function GetCommunicationStatusName(ByVal CommunicationStatusID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oRow As DB_1_0.CommunicationStatusRow
        oRow = DS.CommunicationStatus.FindByCommunicationStatusID(CommunicationStatusID)
        If oRow Is Nothing Then
            Return NotFoundText
        Else
            Return oRow.CommunicationStatusName
        End If
    End Function

    ''' <summary>
    ''' For a resolution item, the resolution's file type selects the vote result. The resolution is
    ''' taken through the relation or, when that is Nothing, by ID.
    ''' </summary>
    Public Function GetDefaultVoteResult(ByVal oItem As MinutesItemRow, ByVal Successful As Boolean) As VoteResultRow
		If oItem Is Nothing Then Return Nothing
        If oItem.MinutesItemTypeID = MinutesItemType.Resolution AndAlso Not oItem.IsResolutionIDNull Then
			Dim oRes As ResolutionRow = oItem.ResolutionRow
			If oRes Is Nothing Then oRes = DS.Resolution.FindByResolutionID(oItem.ResolutionID)

            If oRes Is Nothing Then
                Return Nothing
            Else
                Dim oResult As VoteResultRow = GetDefaultVoteResult(MinutesItemType.Resolution, oRes.LegiFileTypeID, Successful)
                If oResult Is Nothing Then
                    Return Nothing
                ElseIf oResult.ControllingGroupOnly AndAlso oItem.MinutesRow IsNot Nothing AndAlso oItem.MinutesRow.MeetingRowByMeetingMinutes IsNot Nothing AndAlso oRes.MeetingGroupID <> oItem.MinutesRow.MeetingRowByMeetingMinutes.DepartmentID Then
                    Return Util.FindRow(DS.VoteResult, "Inactive=0 AND ControllingGroupOnly=0 AND MinutesItemTypeID=" & MinutesItemType.Resolution & " AND LegiFileTypeID=" & oRes.LegiFileTypeID & " AND Successful = " & IIf(Successful, 1, 0), "Sort")
                Else
                    Return oResult
                End If
            End If
        Else
            ' Nothing becomes 0 for the Integer parameter. A resolution-type item with no
            ' ResolutionID also ends up here and is then filtered on LegiFileTypeID=0.
            Return GetDefaultVoteResult(oItem.MinutesItemTypeID, Nothing, Successful)
        End If
    End Function

    Public Function GetDefaultVoteResult(ByVal iType As MinutesItemType, ByVal iLegiFileType As Integer, Successful As Boolean) As VoteResultRow
        If iType = MinutesItemType.Resolution Then
            ' IIf turns the flag into 1 or 0 for the filter expression. Only active rows flagged
            ' as default qualify, and resolutions must also match the file type.
            Return Util.FindRow(DS.VoteResult, "Inactive=0 AND MinutesItemTypeID=" & iType & " AND LegiFileTypeID=" & iLegiFileType & " AND Successful = " & IIf(Successful, 1, 0) & " AND DefaultResult=1", "Sort")
        Else
            Return Util.FindRow(DS.VoteResult, "Inactive=0 AND MinutesItemTypeID=" & iType & " AND DefaultResult=1 AND Successful = " & IIf(Successful, 1, 0), "Sort")
        End If
    End Function

    Public Function GetVoteResultCancelled(ByVal oItem As MinutesItemRow) As VoteResultRow
        If oItem Is Nothing Then Return Nothing
        If oItem.MinutesItemTypeID = MinutesItemType.Resolution AndAlso Not oItem.IsResolutionIDNull Then
            Dim oRes As ResolutionRow = oItem.ResolutionRow
            ' Same resolution lookup as GetDefaultVoteResult: relation first, then by ID.
            If oRes Is Nothing Then oRes = DS.Resolution.FindByResolutionID(oItem.ResolutionID)

            If oRes Is Nothing Then
                Return Nothing
            Else
                Return GetVoteResultCancelled(MinutesItemType.Resolution, oRes.LegiFileTypeID)
            End If
        Else
            Return GetVoteResultCancelled(oItem.MinutesItemTypeID, Nothing)
        End If
    End Function

    ''' <summary>
    ''' Unlike the default lookup, this ignores Inactive and DefaultResult and needs only
    ''' Cancelled=1.
    ''' </summary>
    Public Function GetVoteResultCancelled(ByVal iType As MinutesItemType, ByVal iLegiFileType As Integer) As VoteResultRow
        If iType = MinutesItemType.Resolution Then
            Return Util.FindRow(DS.VoteResult, "MinutesItemTypeID=" & iType & " AND LegiFileTypeID=" & iLegiFileType & " AND Cancelled=1", "Sort")
        Else
            Return Util.FindRow(DS.VoteResult, "MinutesItemTypeID=" & iType & " AND Cancelled=1", "Sort")
        End If
    End Function

    ''' <summary>
    ''' Returns a string representing the DepartmentID for the specified
    ''' DepartmentRow's parent and each of its parents, in sequence.  The first
    ''' element is 0 intentionally -- to preserve behavior when filtering a
    ''' table on the chunked output of this function.
    ''' </summary>
    Public Function GetDepartmentHierarchy(ByVal Department As DepartmentRow) As String
		' Lists the department's own ID, then each ancestor's, outward. For example, department 7
		' under 3, where 3 has no parent, gives "7,3". A Nothing department gives "0" through
		' implicit conversion. The recursion stops only at a department whose ParentDepartmentID
		' is null.
		If Department Is Nothing Then
			Return 0
		ElseIf Department.IsParentDepartmentIDNull Then
			Return Department.DepartmentID
		Else
			Return Department.DepartmentID & "," & GetDepartmentHierarchy(Department.DepartmentRowParent)
		End If
	End Function

	Public Function GetDepartmentHierarchy(ByVal DepartmentID As Integer) As String
		' ID 0 means no department and gives "0"; an ID with no row also ends as "0" through the
		' row overload.
		If DepartmentID = 0 Then
			Return 0
		Else
			Return GetDepartmentHierarchy(DS.Department.FindByDepartmentID(DepartmentID))
		End If
	End Function


    Public Function GetDepartmentName(ByVal DepartmentID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oDepartment As DepartmentRow
        oDepartment = DS.Department.FindByDepartmentID(DepartmentID)
        If oDepartment Is Nothing Then
            Return NotFoundText
        Else
            Return oDepartment.DepartmentName
        End If
    End Function

    Public Function GetDepartmentInitials(ByVal DepartmentID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim row As DepartmentRow
        row = DS.Department.FindByDepartmentID(DepartmentID)
        ' Null initials are treated like a missing department, and both give NotFoundText (empty
        ' by default).
        If row Is Nothing OrElse row.IsInitialsNull Then
            Return NotFoundText
        Else
            Return row.Initials
        End If
    End Function


    Public Function GetDepartmentFormalName(ByVal DepartmentID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oDepartment As DepartmentRow
        oDepartment = DS.Department.FindByDepartmentID(DepartmentID)
        If oDepartment Is Nothing Then
            Return NotFoundText
        Else
            Return oDepartment.DepartmentFormalName
        End If
    End Function


    Public Function GetDepartmentGroupTypeName(ByVal DepartmentID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim row As DepartmentRow
        row = DS.Department.FindByDepartmentID(DepartmentID)
        ' Needs both the department and its related org group type row; either missing gives
        ' NotFoundText.
        If row Is Nothing OrElse row.OrgGroupTypeRow Is Nothing Then
            Return NotFoundText
        Else
            Return row.OrgGroupTypeRow.OrgGroupTypeName
        End If
    End Function


    ''' <summary>
    ''' Returns the database typed dataset for the given DataRow.
    ''' </summary>
    Public Shared Function GetDB(ByVal oRow As DataRow) As DB
		' The DataSet is narrowed to DB implicitly, so a row from a different dataset type fails
		' the cast.
		Return oRow.Table.DataSet
	End Function


    ''' <summary>
    ''' Given a composite, big, or external file path or URI, returns the file format (e.g. "pdf").  Returns empty string, not NULL, if there is no format.
    ''' </summary>
    Public Function GetFileFormat(ByVal Path As String) As String
		If Path Is Nothing Then
			Return String.Empty
		Else
			' GetExtension returns the extension with its dot, or an empty string, and the dot is
			' trimmed: "report.PDF" gives "PDF", with case kept.
			Return IO.Path.GetExtension(Path).TrimStart(".")
		End If
	End Function


    ''' <summary>
    ''' Returns a list of file formats formatted for a common dialog with "filter" parameters.
    ''' </summary>
    ''' <param name="DefaultFormat">A specific file format to list first in the filters.</param>
    ''' <param name="AddAllFormats">Should a filter through all known file formats be added?</param>
    ''' <param name="AddAllFiles">Should a filter through all files be added?</param>
    Public Function GetFileFormatBrowseFilters(Optional ByVal DefaultFormat As String = Nothing, Optional ByVal AddAllFormats As Boolean = False, Optional ByVal AddAllFiles As Boolean = False, Optional ByVal ExtraFormats As List(Of DB_1_0.FileFormatRow) = Nothing) As String
		' Builds "name (*.ext)|*.ext" pairs joined by "|", as file dialogs expect. With formats
		' Alpha (a) and Beta (b), default "b" and AddAllFormats, the result is "Beta
		' (*.b)|*.b|Alpha (*.a)|*.a|All Formats|*.a;*.b".
		Dim sList As String = String.Empty
		Dim sAllList As String = String.Empty
		Dim oDefault As FileFormatRow
		Dim oFormats As DB_1_0.FileFormatDataTable
		' Working on a copy keeps ExtraFormats out of the dataset's own FileFormat table.
		oFormats = DS.FileFormat.Copy

		If DefaultFormat Is Nothing Then
		Else
			' The default is checked before extras are added, so it must exist in the dataset's
			' FileFormat table itself.
			oDefault = oFormats.FindByFileFormat(DefaultFormat)
			If oDefault Is Nothing Then
				Throw New Exception("Invalid Default Format passed to GetFileFormatBrowseFilters.")
			End If

			sList = oDefault.FileFormatName & " (*." & oDefault.FileFormat & ")|*." & oDefault.FileFormat
		End If

		If ExtraFormats IsNot Nothing AndAlso ExtraFormats.Count > 0 Then
			For Each oExtraFormat In ExtraFormats
				Dim oNewFormat As DB_1_0.FileFormatRow = oFormats.NewFileFormatRow
				oNewFormat.FileFormatName = oExtraFormat.FileFormatName
				oNewFormat.FileFormat = oExtraFormat.FileFormat
				' FindByFileFormat shows FileFormat is the key, so an extra format repeating an
				' existing code breaks that constraint here.
				oFormats.AddFileFormatRow(oNewFormat)
			Next
		End If

		' Without AddAllFormats, the result is just the default entry, or an empty string, and
		' AddAllFiles is ignored.
		If Not AddAllFormats Then Return sList

		Dim oRows() As DataRow
		' Sorting by name sets the order of both the per-format entries and the combined pattern
		' list.
		oRows = oFormats.Select("", "FileFormatName")

		For Each oFormat As DB_1_0.FileFormatRow In oRows
			If sAllList.Length > 0 Then sAllList = sAllList & ";"
			sAllList = sAllList & "*." & oFormat.FileFormat

			' The combined list includes every format. The per-format list skips the default,
			' already placed first, and the case-insensitive comparison still spots it when case
			' differs.
			If DefaultFormat Is Nothing OrElse DefaultFormat <> oFormat.FileFormat Then
				If sList.Length > 0 Then sList = sList & "|"
				sList = sList & oFormat.FileFormatName & " (*." & oFormat.FileFormat & ")|*." & oFormat.FileFormat
			End If
		Next

		sList = sList & "|All Formats|" & sAllList
		If AddAllFiles Then sList = sList & "|All Files|*.*"
		Return sList
	End Function

	''' <summary>
	''' Returns NotFoundText when no category row has this ID.
	''' </summary>
	Public Function GetFunctionalCategoryName(ByVal FunctionalCategoryID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oRow As DB_1_0.FunctionalCategoryRow
        oRow = DS.FunctionalCategory.FindByFunctionalCategoryID(FunctionalCategoryID)
        If oRow Is Nothing Then
            Return NotFoundText
        Else
            Return oRow.FunctionalCategoryName
        End If
    End Function

    Public Function GetLegalNoticeStatusName(ByVal LegalNoticeStatusID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
		Dim oRow As DB_1_0.LegalNoticeStatusRow
		oRow = DS.LegalNoticeStatus.FindByLegalNoticeStatusID(LegalNoticeStatusID)
		If oRow Is Nothing Then
			Return NotFoundText
		Else
			Return oRow.LegalNoticeStatusName
		End If
	End Function

    Public Function GetLegalNoticeTypeName(ByVal LegalNoticeTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
		Dim oRow As DB_1_0.LegalNoticeTypeRow
		oRow = DS.LegalNoticeType.FindByLegalNoticeTypeID(LegalNoticeTypeID)
		If oRow Is Nothing Then
			Return NotFoundText
		Else
			Return oRow.LegalNoticeTypeName
		End If
    End Function

    ''' <summary>
    ''' Delegates with the resolution's file type, so a Nothing resolution throws here.
    ''' </summary>
    Public Function GetLegiFileTypeName(ByVal oResolution As DB_1_0.ResolutionRow, Optional ByVal NotFoundText As String = "Legislative File") As String
        Return GetLegiFileTypeName(oResolution.LegiFileTypeID, NotFoundText)
    End Function

    Public Function GetLegiFileTypeName(ByVal LegiFileTypeID As Integer, Optional ByVal NotFoundText As String = "Legislative File") As String
		Dim oRow As DB_1_0.LegiFileTypeRow
		oRow = DS.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID)
		If oRow Is Nothing Then
			Return NotFoundText
		Else
			Return oRow.LegiFileTypeName
		End If
    End Function

    Public Function GetLegiFileTypePluralName(ByVal LegiFileTypeID As Integer, Optional ByVal NotFoundText As String = "Legislative Files") As String
        Dim oRow As DB_1_0.LegiFileTypeRow
        oRow = DS.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID)
        If oRow Is Nothing Then
            Return NotFoundText
        Else
            Return oRow.PluralName
        End If
    End Function

    ''' <summary>
    ''' With NumPrefix "ORD" and the default separator, this gives "ORD-". A missing row or null
    ''' prefix gives NotFoundText without the separator.
    ''' </summary>
    Public Function GetLegiFileTypePrefix(ByVal LegiFileTypeID As Integer, Optional ByVal NotFoundText As String = "", Optional ByVal Separator As String = "-") As String
        Dim oRow As LegiFileTypeRow
        oRow = DS.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID)
        If oRow Is Nothing Then
            Return NotFoundText
        ElseIf oRow.IsNumPrefixNull Then
            Return NotFoundText
        Else
            Return oRow.NumPrefix & Separator
        End If

    End Function

    Public Function GetLegiFileTypeFormalNumResetPolicy(ByVal LegiFileTypeID As Integer) As FormalNumberResetPolicyX
        ' There is no not-found handling, so an unknown ID fails on the member access of a Nothing
        ' row.
        Return DS.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID).FullNumResetPolicyID
    End Function

    Public Function GetLegiFileTypeUserFields(ByVal Field As LegiFileTypeUserFields, ByVal LegiFileTypeID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim oRow As LegiFileTypeRow
        oRow = DS.LegiFileType.FindByLegiFileTypeID(LegiFileTypeID)

        If oRow Is Nothing Then Return NotFoundText

        ' A null label, or a field value outside these cases, falls through to NotFoundText.
        Select Case Field
            Case LegiFileTypeUserFields.Text1
                If Not oRow.IsUserText1LabelNull Then Return oRow.UserText1Label
            Case LegiFileTypeUserFields.Text2
                If Not oRow.IsUserText2LabelNull Then Return oRow.UserText2Label
            Case LegiFileTypeUserFields.Lookup1
                If Not oRow.IsUserLookup1LabelNull Then Return oRow.UserLookup1Label
            Case LegiFileTypeUserFields.Lookup2
                If Not oRow.IsUserLookup2LabelNull Then Return oRow.UserLookup2Label
            Case LegiFileTypeUserFields.Lookup3
                If Not oRow.IsUserLookup3LabelNull Then Return oRow.UserLookup3Label
            Case LegiFileTypeUserFields.Lookup4
                If Not oRow.IsUserLookup4LabelNull Then Return oRow.UserLookup4Label
            Case LegiFileTypeUserFields.Date1
                If Not oRow.IsUserDate1LabelNull Then Return oRow.UserDate1Label
            Case LegiFileTypeUserFields.Date2
                If Not oRow.IsUserDate2LabelNull Then Return oRow.UserDate2Label
            Case LegiFileTypeUserFields.User1
                If Not oRow.IsUserUser1LabelNull Then Return oRow.UserUser1Label
            Case LegiFileTypeUserFields.User2
                If Not oRow.IsUserUser2LabelNull Then Return oRow.UserUser2Label
            Case LegiFileTypeUserFields.Dept1
                If Not oRow.IsUserDept1LabelNull Then Return oRow.UserDept1Label
            Case LegiFileTypeUserFields.Dept2
                If Not oRow.IsUserDept2LabelNull Then Return oRow.UserDept2Label
        End Select

        Return NotFoundText
    End Function

    Public Function GetLegiLookupByID(ByVal LookupID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim oRow As LegiLookupRow
        oRow = DS.LegiLookup.FindByLegiLookupID(LookupID)
        If oRow Is Nothing Then
            Return NotFoundText
        Else
            ' Typed rows throw when a null column is read, so a row with a null name also yields
            ' NotFoundText.
            Try
                Return oRow.LegiLookupName
            Catch ex As Exception
                Return NotFoundText
            End Try
        End If
    End Function


    Public Function GetLegiFileType(ByVal oAgendaItem As DB_1_0.AgendaItemRow) As LegiFileTypeRow
        If oAgendaItem Is Nothing Then Return Nothing
        ' Only resolution items carry a file type. A resolution item with a null ResolutionID
        ' makes the typed accessor throw.
        If oAgendaItem.MinutesItemTypeID <> MinutesItemType.Resolution Then Return Nothing

        Dim oRowRes As DB_1_0.ResolutionRow
        oRowRes = DS.Resolution.FindByResolutionID(oAgendaItem.ResolutionID)

        ' Hands on whatever FindByResolutionID returned, which may be Nothing for an unknown ID.
        Return GetLegiFileType(oRowRes)
    End Function


    Public Function GetLegiFileType(ByVal oMinutesItem As DB_1_0.MinutesItemRow) As LegiFileTypeRow
        If oMinutesItem Is Nothing Then Return Nothing
        ' Same rule as the agenda-item overload, applied to a minutes item's resolution.
        If oMinutesItem.MinutesItemTypeID <> MinutesItemType.Resolution Then Return Nothing

        Dim oRowRes As DB_1_0.ResolutionRow
        oRowRes = DS.Resolution.FindByResolutionID(oMinutesItem.ResolutionID)

        Return GetLegiFileType(oRowRes)
    End Function


End Class
