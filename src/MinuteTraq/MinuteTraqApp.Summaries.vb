' Fills status and meeting drop-down lists from the cached M2Common data set, forwards panel
' refresh requests to the main form, and builds the title and multi-line detail text shown for
' each kind of meeting and legislative item. Most Summarize methods share one contract: the caller
' passes Title and Extra by reference, and the method fills both from a row, leaving them
' untouched when the row is Nothing. SummarizeMinutesItem and SummarizeAgendaItem are the entry
' points for outline rows. They send placeholders to a title-only path, unwrap outline items to
' data rows, and dispatch on MinutesItemTypeID to the type-specific summarizer, finding related
' rows in the item's own data set. Names and dates are mostly resolved through
' Main.Data.Cache.Util with a fallback string such as "Unknown", and most detail text passes
' through CleanExtraInfo before it is handed back.
Imports M2Common
Imports log4net
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml.Schema
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Text.RegularExpressions
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinTree
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinExplorerBar
Imports Infragistics.Win.UltraWinTabControl
Imports MinuteTraq.GarnoDor.Controls

Partial Public Class MinuteTraqApp
    Implements IDisposable

    ''' <summary>
    ''' The LegalNotice and PublicHearing fields share their names with parameters of
    ''' SummarizeLegalNotice and SummarizePublicHearing, so inside those methods the names refer to
    ''' the parameter rows, not to these form references.
    ''' </summary>
    Public LegalNotice As frmLegalNotice
    Public Letters As frmLetters
    Public PublicHearing As frmPublicHearing

#Region "Combo Load Members"
    ''' <summary>
    ''' The leading "Any Status" entry has an empty-string value, so a filter built from the
    ''' selection can treat it as no restriction.
    ''' </summary>
    Public Sub ComboPublicHearingStatus(ByVal itms As Infragistics.Win.ValueListItemsCollection)
        ComboAnyStatus(itms, CType(Main.Data.Cache, M2Common.DB_1_0).PublicHearingStatus, "PublicHearingStatusID", "PublicHearingStatusName", "Any Status")
    End Sub
    ''' <summary>
    ''' AnyName is a single space, so its length is 1 and the leading entry is still inserted, but
    ''' with no visible label.
    ''' </summary>
    Public Sub ComboLegalNoticeStatus(ByVal itms As Infragistics.Win.ValueListItemsCollection)
        Me.ComboAnyStatus(itms, CType(Main.Data.Cache, M2Common.DB_1_0).LegalNoticeStatus, "LegalNoticeStatusID", "LegalNoticeStatusName", " ")
    End Sub
    ''' <summary>
    ''' Shared loader: tbl must have the ValueField and DisplayText columns plus a Boolean "Final"
    ''' column. Items are appended in table row order after the optional leading entry. The list is
    ''' not cleared first, so calling this twice on the same collection duplicates every entry.
    ''' </summary>
    Private Sub ComboAnyStatus(ByVal itms As Infragistics.Win.ValueListItemsCollection, ByVal tbl As DataTable, ByVal ValueField As String, ByVal DisplayText As String, ByVal AnyName As String)
        'insert 'Any' option
        If AnyName.Length > 0 Then itms.Insert(0, "", AnyName).Appearance.BackColor = Color.Beige
        For Each rowX As DataRow In tbl.Rows
            ' A row whose Final is True is shaded WhiteSmoke and any other row MintCream, which
            ' visually separates closed statuses from open ones.
            itms.Add(rowX(ValueField), CStr(rowX(DisplayText))).Appearance.BackColor = IIf(CBool(rowX("Final")), Color.WhiteSmoke, Color.MintCream)
        Next
    End Sub
    ''' <summary>
    ''' Maps the three approval states to text colors. Any other value reaches End Function without
    ''' a Return, so the function returns the default Color structure, Color.Empty.
    ''' </summary>
    Public Function ResolutionApprovalStatusColor(ByVal Status As ResolutionApprovalStatus) As Color
        Select Case Status
            Case ResolutionApprovalStatus.Pending : Return Color.Blue
            Case ResolutionApprovalStatus.Rejected : Return Color.Red
            Case ResolutionApprovalStatus.Passed : Return Color.Green
        End Select
    End Function
    ''' <summary>
    ''' Rebuilds the combo list with scheduled meetings, sorted by date. The meeting whose ID is
    ''' iCurID is kept even when it is no longer scheduled or falls outside the filter. With the
    ''' default of 0, that branch matches only a row whose ID is 0.
    ''' </summary>
    Public Sub ComboMeetings(ByVal combo As ComboTextBox, Optional ByVal iCurID As Long = 0, Optional ByVal sFilter As String = Nothing)
        Dim rowMeeting As M2Common.DB_1_0.MeetingRow
        Dim itms As Infragistics.Win.ValueListItemsCollection = combo.Items
        itms.Clear()
        ' The second parenthesised group is left open so an optional filter can be ANDed inside
        ' it, which confines the filter to the scheduled branch. With iCurID 42 and filter F, the
        ' final text is "(MeetingID=42) OR (MeetingStatusID = s AND F)", where s is the Scheduled
        ' enum value.
        Dim sExpand As String = "(MeetingID=" & iCurID & ") OR (MeetingStatusID = " & CInt(M2Common.MeetingStatus.Scheduled)
        'apply user department filter
        If sFilter Is Nothing AndAlso Not M2Common.Main.Master.CurrentUser.Clerk Then
            ' The list is limited to the user's clerk departments only when the caller passed no
            ' filter and the current user is not a clerk. Clerks see every department, and a
            ' caller-supplied filter replaces this default.
            sFilter = M2Common.Util.SQLIn("DepartmentID", M2Common.Main.Master.CurrentUserClerkDepartmentsCSV, False, False)
        End If
        If Not M2Common.Util.Empty(sFilter) Then sExpand &= " AND " & sFilter
        ' Closes the scheduled-meeting group opened in the initial expression, whether or not a
        ' filter was appended.
        sExpand &= ")"
        ' DataTable.Select evaluates the expression against the cached Meeting rows and returns
        ' the matches ordered by MeetingDate.
        For Each curRow As DataRow In CType(CType(Main.Data.Cache, M2Common.DB_1_0).Meeting, DataTable).Select(sExpand, "MeetingDate")
            rowMeeting = CType(curRow, M2Common.DB_1_0.MeetingRow)
            ' The item value is the meeting ID. The display text joins date, time and weekday with
            ' the department and meeting type names, read through the row's parent relations.
            itms.Add(rowMeeting.MeetingID, rowMeeting.MeetingDate.ToString("M/d/yyyy h:mm tt (ddd)") & " - " & rowMeeting.DepartmentRow.DepartmentName & " - " & rowMeeting.MeetingTypeRow.MeetingTypeName)
        Next
    End Sub
#End Region

#Region "Refresh UI Panels"
    ''' <summary>
    ''' Each refresh wrapper forwards to the main form and does nothing while MainForm is Nothing,
    ''' so callers need not check whether the form exists yet.
    ''' </summary>
    Public Sub RefreshTaskPaneDetails()
        If MainForm IsNot Nothing Then MainForm.RefreshTaskPaneDetails()
    End Sub
    Public Sub RefreshTaskPaneTasks()
        If MainForm IsNot Nothing Then MainForm.RefreshTaskPaneTasks()
    End Sub
    Public Sub RefreshEBoardroomPanel()
        ' This wrapper always passes False to the form's eBoardroom refresh.
        If MainForm IsNot Nothing Then MainForm.RefreshEBoardroomPanel(False)
    End Sub
#End Region

#Region "Item Summary Methods"
    ''' <summary>
    ''' The title is the subject line. Extra lists type, status, received time and meeting date,
    ''' with "Unknown" as the fallback passed to each cache lookup.
    ''' </summary>
    Public Sub SummarizeCommunication(ByVal Communication As M2Common.DB_1_0.CommunicationRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If Communication IsNot Nothing Then
            ' Communication: [Subject]
            sTitle = Communication.Subject
            ' Every line here starts with vbCrLf, so the raw text begins with a line break before
            ' CleanExtraInfo receives it.
            sExtra &= vbCrLf & "Type: " & Main.Data.Cache.Util.GetCommunicationTypeName(Communication.CommunicationTypeID, "Unknown")
            sExtra &= vbCrLf & "Status: " & Main.Data.Cache.Util.GetCommunicationStatusName(Communication.CommunicationStatusID, "Unknown")
            sExtra &= vbCrLf & "Received: " & Communication.Received.ToString("ddd M/d/yyyy h:mm tt")
            sExtra &= vbCrLf & "Meeting: " & Main.Data.Cache.Util.GetMeetingDate(Communication.MeetingID, "Unknown", "ddd M/d/yyyy h:mm tt")

            ' Title and Extra are assigned only after the whole text is built, so an exception in
            ' any lookup leaves the caller's values unchanged.
            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)
        End If
    End Sub
    ''' <summary>
    ''' Builds the longest summary in this class. The title is "&lt;ResolutionID&gt;:
    ''' &lt;ShortTitle&gt;", so ID 57 with short title "Zoning" gives "57: Zoning". Extra has one
    ''' line per fact, and optional facts appear only when their column is set.
    ''' </summary>
    Public Sub SummarizeResolution(ByVal Resolution As M2Common.DB_1_0.ResolutionRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty
        Dim tempStr As String = String.Empty

        ' When the clerk-lock tooltip is present it comes first and carries its own trailing
        ' break, which is why the Type line has no leading vbCrLf.
        If Resolution IsNot Nothing Then

            ' Resolution: [Short Title]
            sTitle = Resolution.ResolutionID & ": " & Resolution.ShortTitle

            ' Clerk Locked
            If Not Resolution.IsClerkLockedNull Then sExtra &= Main.Data.Cache.Util.GetClerkLockToolTip(Resolution) & vbCrLf

            ' Type: [Resolution Type]
            sExtra &= "Type: " & Main.Data.Cache.Util.GetLegiFileTypeName(Resolution.LegiFileTypeID, "Legislative File")

            ' Group: 
            sExtra &= vbCrLf & "Group: " & Main.Data.Cache.Util.GetMeetingGroupName(Resolution, "Unknown")

            ' # : [ID]
            If Not Resolution.IsResolutionNumNull Then
                ' The label reuses the file type name, so a type named X gives "X #: " followed by
                ' the formatted number. This line appears only when ResolutionNum is set.
                sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeName(Resolution.LegiFileTypeID, "Legislative File") & " #: " & Main.Data.Cache.Util.GetResolutionNum(Resolution, False)
            End If

            ' Status: [Resolution Status]
            sExtra &= vbCrLf & "Status: " & Main.Data.Cache.Util.GetResolutionStatusName(Resolution.ResolutionStatusID, "Unknown")

            ' Meeting: [Meeting Date]
            If Not Resolution.IsMeetingIDNull Then
                sExtra &= vbCrLf & "Meeting: " & Main.Data.Cache.Util.GetMeetingDate(Resolution.MeetingID, "Unknown", "ddd M/d/yyyy h:mm tt")
            End If

            ' Sentence:
            sExtra &= vbCrLf & Main.Data.Cache.Util.GetMeetingHistorySentence(MinutesItemType.Resolution, Resolution.ResolutionID, Nothing, "M/d/yyyy h:mm tt", vbCrLf, True)

            ' Sponsors:
            tempStr = String.Empty
            ' Sponsor rows come from the resolution's own data set, ordered by their Sort column,
            ' so names print in the stored sponsor order.
            Dim ResolutionSponsors() As DataRow = CType(CType(CType(Resolution.Table.DataSet, M2Common.DB), M2Common.DB_1_0).ResolutionSponsor, DataTable).Select("ResolutionID = " & Resolution.ResolutionID, "Sort")
            For i As Integer = 0 To ResolutionSponsors.Length - 1
                With CType(ResolutionSponsors(i), M2Common.DB_1_0.ResolutionSponsorRow)
                    tempStr &= ", " & Main.Data.Cache.Util.GetUserFullName(.UserID, "Unknown")
                End With
            Next
            ' Each name was added with a leading ", ", and Substring(2) removes the first
            ' separator. For sponsors A and B, ", A, B" becomes "A, B". The line is omitted when
            ' there are no sponsors.
            If tempStr.Length > 0 Then sExtra &= vbCrLf & "Sponsors: " & tempStr.Substring(2)

            ' Workitems:
            tempStr = String.Empty
            ' Only approvals with a stage number are listed, ordered by stage and then due date,
            ' so two items in the same stage appear in due-date order.
            Dim Approvals() As DataRow = CType(CType(M2Common.Util.GetDB(Resolution), M2Common.DB_1_0).ResolutionApproval, DataTable).Select( _
              "ResolutionID=" & Resolution.ResolutionID & " AND StageNum Is Not Null", _
              "StageNum, DueDate")
            For Each rowApproval As M2Common.DB_1_0.ResolutionApprovalRow In Approvals
                ' Each work item is on its own line, indented three spaces, as "   2. <approval
                ' name> (<work item type> <status>)".
                tempStr &= ControlChars.NewLine & Space(3) & rowApproval.StageNum & ". " & _
                  Main.Data.Cache.Util.GetResolutionApprovalName(rowApproval, "Not Available", True) & _
                  " (" & Main.Data.Cache.Util.GetWorkItemTypeName(rowApproval.WorkItemTypeID, "Unknown") & _
                  " " & Main.Data.Cache.Util.GetResolutionApprovalStatusName(rowApproval, "Not Available") & ")"
            Next
            ' tempStr already starts with a newline, so the first work item lands on the line
            ' after the "Work Items:" label.
            If tempStr.Length > 0 Then sExtra &= vbCrLf & "Work Items: " & tempStr

            ' Submitted:
            If Not Resolution.IsSubmittedNull Then
                sExtra &= vbCrLf & "Submitted: " & Resolution.Submitted.ToString("ddd M/d/yyyy")
            End If

            ' Adopted:
            If Not Resolution.IsAdoptedNull Then
                sExtra &= vbCrLf & "Adopted: " & Resolution.Adopted.ToString("ddd M/d/yyyy")
            End If

            ' Department: [Department]
            sExtra &= vbCrLf & "Department: " & Main.Data.Cache.Util.GetDepartmentName(Resolution.DepartmentID, "Unknown")

            ' Initiator: [Initiator]
            sExtra &= vbCrLf & Main.App.Terminology.Initiator & ": " & Main.Data.Cache.Util.GetUserFullName(Resolution.InitiatorUserID, "Unknown")

            ' Category: [Category]
            sExtra &= vbCrLf & "Category: " & Main.Data.Cache.Util.GetResolutionCategoryName(Resolution.ResolutionCategoryID, "Unknown")

            ' Project: 
            Dim ProjectNames As String = Main.Data.Cache.Util.GetResolutionProjectNames(CInt(Resolution.ResolutionID), ", ")
            ' The project line is added only when the lookup returns at least one name, with names
            ' joined by ", ".
            If ProjectNames.Length > 0 Then sExtra &= vbCrLf & "Project: " & ProjectNames

            ' Extra data
            If Not Resolution.IsUserText1Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(0, Resolution.LegiFileTypeID, "User Text 1") & ": " & Resolution.UserText1
            ' Each custom field appears only when set. GetLegiFileTypeUserFields takes indexes 0
            ' to 7, in the order text 1–2, lookups 1–4 and dates 1–2, and returns the file type's
            ' label with the generic name as fallback.
            If Not Resolution.IsUserText2Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(1, Resolution.LegiFileTypeID, "User Text 2") & ": " & Resolution.UserText2
            ' Lookup fields store an ID, and GetLegiLookupByID turns it into display text, with an
            ' empty fallback.
            If Not Resolution.IsUserLookup1Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(2, Resolution.LegiFileTypeID, "User Lookup 1") & ": " & Main.Data.Cache.Util.GetLegiLookupByID(Resolution.UserLookup1, "")
            If Not Resolution.IsUserLookup2Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(3, Resolution.LegiFileTypeID, "User Lookup 2") & ": " & Main.Data.Cache.Util.GetLegiLookupByID(Resolution.UserLookup2, "")
            If Not Resolution.IsUserLookup3Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(4, Resolution.LegiFileTypeID, "User Lookup 3") & ": " & Main.Data.Cache.Util.GetLegiLookupByID(Resolution.UserLookup3, "")
            If Not Resolution.IsUserLookup4Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(5, Resolution.LegiFileTypeID, "User Lookup 4") & ": " & Main.Data.Cache.Util.GetLegiLookupByID(Resolution.UserLookup4, "")
            ' The user dates are joined with VB's default date-to-string conversion, not the
            ' explicit formats used for other dates here.
            If Not Resolution.IsUserDate1Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(6, Resolution.LegiFileTypeID, "User Date 1") & ": " & Resolution.UserDate1
            If Not Resolution.IsUserDate2Null Then sExtra &= vbCrLf & Main.Data.Cache.Util.GetLegiFileTypeUserFields(7, Resolution.LegiFileTypeID, "User Date 2") & ": " & Resolution.UserDate2

            ' Function(s)
            Dim sFunctionsName As String = Main.Data.Cache.Util.GetResolutionFunctionNames(CInt(Resolution.ResolutionID), ", ")
            ' The label comes from the app's terminology settings instead of fixed text, and the
            ' line appears only when function names exist.
            If sFunctionsName.Length > 0 Then sExtra &= vbCrLf & Me.Terminology.[Function] & ": " & sFunctionsName

            ' Prepared: [Date] by [User]
            sExtra &= vbCrLf & "Prepared: " & Resolution.Created.ToString("ddd M/d/yyyy h:mm tt") & " by " & Main.Data.Cache.Util.GetUserFullName(Resolution.PreparerUserID, "Unknown")

            ' Updated: [Date] by [User] (REVISIONNUM)
            sExtra &= vbCrLf & "Updated: " & Resolution.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & Main.Data.Cache.Util.GetUserFullName(Resolution.UpdatedUserID, "Unknown")
            ' The revision suffix is added only for revision numbers above zero, and it stays on
            ' the Updated line.
            If Resolution.RevisionNum > 0 Then
                sExtra &= " (Revision " & M2Common.Util.RevisionNumToString(Resolution.RevisionNum, "") & ")"
            End If

            ' Locked: [Date] by [User]
            If Not Resolution.IsLockedNull Then
                ' The Locked line appears only while a lock date is recorded, and names the
                ' locking user.
                sExtra &= vbCrLf & "Locked: " & Resolution.Locked.ToString("ddd M/d/yyyy h:mm tt") & " by " & Main.Data.Cache.Util.GetUserFullName(Resolution.LockedUserID, "Unknown")
            End If

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' The title is "&lt;PublicHearingID&gt;: &lt;ShortTitle&gt;". Extra shows the origin
    ''' resolution number when one is linked, then status, meeting date and the meeting history
    ''' sentence.
    ''' </summary>
    Public Sub SummarizePublicHearing(ByVal PublicHearing As M2Common.DB_1_0.PublicHearingRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If PublicHearing IsNot Nothing Then

            ' Public Hearing: [Short Title]
            sTitle = PublicHearing.PublicHearingID & ": " & PublicHearing.ShortTitle

            ' Origin: [Resolution Num]
            If Not PublicHearing.IsOriginResolutionIDNull Then
                ' The origin is resolved from the stored resolution ID through the cache.
                sExtra &= vbCrLf & "Origin: " & Main.Data.Cache.Util.GetResolutionNum(PublicHearing.OriginResolutionID, False)
            End If

            ' Status: [Public Hearing Status]
            sExtra &= vbCrLf & "Status: " & Main.Data.Cache.Util.GetPublicHearingStatusName(PublicHearing.PublicHearingStatusID, "Unknown")

            ' Meeting: [Meeting Date]
            If Not PublicHearing.IsMeetingIDNull Then
                sExtra &= vbCrLf & "Meeting: " & Main.Data.Cache.Util.GetMeetingDate(PublicHearing.MeetingID, "Unknown", "ddd M/d/yyyy h:mm tt")
            End If

            ' Sentence:
            sExtra &= vbCrLf & Main.Data.Cache.Util.GetMeetingHistorySentence(MinutesItemType.PublicHearing, PublicHearing.PublicHearingID, Nothing, "M/d/yyyy h:mm tt", vbCrLf, True)

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' Unlike resolutions and hearings, the title here is the short title alone, and the ID moves
    ''' into Extra.
    ''' </summary>
    Public Sub SummarizeLegalNotice(ByVal LegalNotice As M2Common.DB_1_0.LegalNoticeRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If LegalNotice IsNot Nothing Then

            ' Legal Notice: [Short Title]
            sTitle = LegalNotice.ShortTitle

            ' ID:
            sExtra &= vbCrLf & "ID: " & LegalNotice.LegalNoticeID

            ' Type: [Legal Notice Type]
            sExtra &= vbCrLf & "Type: " & Main.Data.Cache.Util.GetLegalNoticeTypeName(LegalNotice.LegalNoticeTypeID, "Unknown")

            ' Origin: [Resolution Num] (show resolution # if available)
            If LegalNotice.ResolutionRow IsNot Nothing Then
                sExtra &= vbCrLf & "Origin: " & Main.Data.Cache.Util.GetResolutionNum(LegalNotice.ResolutionRow, False)
            ElseIf Not LegalNotice.IsOriginResolutionIDNull Then
                sExtra &= vbCrLf & "Origin: " & Main.Data.Cache.Util.GetResolutionNum(LegalNotice.OriginResolutionID, False)
            End If

            ' Status: [Legal Notice Status]
            sExtra &= vbCrLf & "Status: " & Main.Data.Cache.Util.GetLegalNoticeStatusName(LegalNotice.LegalNoticeStatusID, "Unknown")

            ' Publish:
            sExtra &= vbCrLf & "Publish: " & LegalNotice.Publish.ToString("ddd M/d/yyyy")

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' The title is the meeting date in long form followed by " Agenda". Extra lists group,
    ''' generation, finalization and last update.
    ''' </summary>
    Public Sub SummarizeAgenda(ByVal oAgenda As M2Common.DB_1_0.AgendaRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oAgenda IsNot Nothing Then

            ' A row in the Added state is summarized as "New Agenda" with empty Extra, before any
            ' meeting-based lookups run.
            If oAgenda.RowState = DataRowState.Added Then
                Title = "New Agenda"
                Extra = String.Empty
                Exit Sub
            End If

            ' Agenda:
            sTitle = Main.Data.Cache.Util.GetMeetingDate(oAgenda.MeetingID, "Unknown", "MMMM d, yyyy h:mm tt") & " Agenda"

            ' Group: 
            sExtra &= "Group: " & Main.Data.Cache.Util.GetMeetingGroupName(oAgenda, "Unknown")

            ' Generated:
            If Not oAgenda.IsGeneratedNull Then
                sExtra &= vbCrLf & "Generated: " & oAgenda.Generated.ToString("ddd M/d/yyyy h:mm tt")
            End If

            ' Finalized:
            If Not oAgenda.IsFinalizedNull Then
                sExtra &= vbCrLf & "Finalized: " & oAgenda.Finalized.ToString("ddd M/d/yyyy h:mm tt")
            End If

            ' Updated: [Date] by [User]
            sExtra &= vbCrLf & "Updated: " & oAgenda.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & Main.Data.Cache.Util.GetUserFullName(oAgenda.UpdatedUserID, "Unknown")

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' Works like SummarizeAgenda, adding the minutes status, letters date and linked acceptance
    ''' meeting. Added rows return "New Minutes".
    ''' </summary>
    Public Sub SummarizeMinutes(ByVal oMinutes As M2Common.DB_1_0.MinutesRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oMinutes IsNot Nothing Then

            If oMinutes.RowState = DataRowState.Added Then
                Title = "New Minutes"
                Extra = String.Empty
                Exit Sub
            End If

            'Minutes
            sTitle = Main.Data.Cache.Util.GetMeetingDate(oMinutes.MeetingID, "Unknown", "MMMM d, yyyy h:mm tt") & " Minutes"

            ' Group: 
            sExtra &= "Group: " & Main.Data.Cache.Util.GetMeetingGroupName(oMinutes, "Unknown")

            ' Status: [Minutes Status]
            sExtra &= vbCrLf & "Status: " & CType(Main.Data.Cache, M2Common.DB_1_0).MinutesStatus.FindByMinutesStatusID(oMinutes.MinutesStatusID).MinutesStatusName

            ' Generated:
            If Not oMinutes.IsGeneratedNull Then
                ' Generated, Finalized and Letters timestamps each appear only when their column
                ' is not null.
                sExtra &= vbCrLf & "Generated: " & oMinutes.Generated.ToString("ddd M/d/yyyy h:mm tt")
            End If

            ' Finalized:
            If Not oMinutes.IsFinalizedNull Then
                sExtra &= vbCrLf & "Finalized: " & oMinutes.Finalized.ToString("ddd M/d/yyyy h:mm tt")
            End If

            ' Letters:
            If Not oMinutes.IsLettersNull Then
                sExtra &= vbCrLf & "Letters: " & oMinutes.Letters.ToString("ddd M/d/yyyy h:mm tt")
            End If

            ' Accepted/Scheduled: [Meeting Date]
            If Not oMinutes.IsAcceptMeetingIDNull Then
                ' A status ID of 110 labels the linked meeting "Accepted: ", and any other status
                ' labels it "Scheduled: ".
                sExtra &= vbCrLf & IIf(oMinutes.MinutesStatusID = 110, "Accepted: ", "Scheduled: ") & Main.Data.Cache.Util.GetMeetingDate(oMinutes.AcceptMeetingID, "Unknown", "ddd M/d/yyyy h:mm tt")
            End If

            ' Updated: [Date] by [User]
            If Not oMinutes.IsUpdatedNull AndAlso Not oMinutes.IsUpdatedUserIDNull Then
                ' The Updated line needs both the timestamp and the user ID, so a row with only
                ' one of them set shows no Updated line.
                sExtra &= vbCrLf & "Updated: " & oMinutes.Updated.ToString("ddd M/d/yyyy h:mm tt") & " by " & Main.Data.Cache.Util.GetUserFullName(oMinutes.UpdatedUserID, "Unknown")
            End If

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' Placeholder outline items get only their item title. Extra is not assigned, so the caller's
    ''' previous value remains. Other items are unwrapped to a minutes row and summarized by the row
    ''' overload.
    ''' </summary>
    Public Sub SummarizeMinutesItem(ByVal item As MinuteTraqMisc.IOutlineItem, ByRef Title As String, ByRef Extra As String)

        If item IsNot Nothing AndAlso item.ItemType = MinuteTraqMisc.Enums.MinutesItemType.PlaceHolder Then
            Title = MinuteTraqMisc.IOutlineItemExtensions.GetItemTitle(item)
            Return
        End If

        SummarizeMinutesItem(AgendaItemWrapperUtil.AsMinutesItem(item), Title, Extra)
    End Sub
    ''' <summary>
    ''' Dispatches a minutes row to the summarizer for its MinutesItemTypeID. Detached rows return
    ''' "New Item" with empty Extra, and an unrecognised type raises an exception.
    ''' </summary>
    Public Sub SummarizeMinutesItem(ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oItem IsNot Nothing Then

            If oItem.RowState = DataRowState.Detached Then
                Title = "New Item"
                Extra = String.Empty
                Exit Sub
            End If

            ' Related rows are found in the data set that owns the item, not in the global cache,
            ' so unsaved changes in that data set are reflected.
            Dim DB As M2Common.DB = CType(oItem.Table.DataSet, M2Common.DB)
            Select Case oItem.MinutesItemTypeID
                Case MinutesItemType.Communication : SummarizeCommunication(CType(DB, DB_1_0).Communication.FindByCommunicationID(oItem.CommunicationID), Title, Extra)
                Case MinutesItemType.Minutes : SummarizeMinutes(CType(DB, DB_1_0).Minutes.FindByMinutesID(oItem.AcceptMinutesID), Title, Extra)
                Case MinutesItemType.Motion : SummarizeMotion(oItem, Title, Extra)
                Case MinutesItemType.PublicHearing : SummarizePublicHearing(CType(DB, DB_1_0).PublicHearing.FindByPublicHearingID(oItem.PublicHearingID), Title, Extra)
                Case MinutesItemType.Resolution : SummarizeResolution(CType(DB, DB_1_0).Resolution.FindByResolutionID(oItem.ResolutionID), Title, Extra)
                Case MinutesItemType.Section : SummarizeSection(oItem, Title, Extra)
                Case MinutesItemType.Statement : SummarizeStatement(oItem, Title, Extra)
                Case MinutesItemType.RollCall : SummarizeRollCall(oItem, Title, Extra)
                Case MinutesItemType.Attachment : SummarizeAttachment(CType(DB, DB_1_0).Attachment.FindByAttachmentID(oItem.AttachmentID), Title, Extra)
                Case MinutesItemType.ConsentAgenda : SummarizeConsentAgenda(oItem, Title, Extra)
                ' The speaker row is found through a filter over current rows only, so a deleted
                ' signup is not matched.
                Case MinutesItemType.SpeakerSignup : SummarizeSpeakerSignup(DirectCast(M2Common.Util.FindRow(CType(DB, DB_1_0).SpeakerSignup, "SpeakerSignupID=" & CStr(oItem.SpeakerSignupID), Nothing, DataViewRowState.CurrentRows), M2Common.DB_1_0.SpeakerSignupRow), Title, Extra)
                Case Else : Throw New Exception("Unhandled Minutes Item Type in App.SummarizeMinutesItem.")
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Same contract as the outline overload of SummarizeMinutesItem, except the item is unwrapped
    ''' to an agenda row.
    ''' </summary>
    Public Sub SummarizeAgendaItem(ByVal item As MinuteTraqMisc.IOutlineItem, ByRef Title As String, ByRef Extra As String)

        If item IsNot Nothing AndAlso item.ItemType = MinuteTraqMisc.Enums.MinutesItemType.PlaceHolder Then
            Title = MinuteTraqMisc.IOutlineItemExtensions.GetItemTitle(item)
            Return
        End If

        SummarizeAgendaItem(AgendaItemWrapperUtil.AsAgendaItem(item), Title, Extra)
    End Sub

    ''' <summary>
    ''' Mirrors the minutes-row dispatcher case for case, using agenda rows. Detached rows return
    ''' "New Item", and unknown types raise an exception that names this method.
    ''' </summary>
    Public Sub SummarizeAgendaItem(ByVal oItem As M2Common.DB_1_0.AgendaItemRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oItem IsNot Nothing Then

            If oItem.RowState = DataRowState.Detached Then
                Title = "New Item"
                Extra = String.Empty
                Exit Sub
            End If

            Dim DB As M2Common.DB = CType(oItem.Table.DataSet, M2Common.DB)
            Select Case oItem.MinutesItemTypeID
                Case MinutesItemType.Communication : SummarizeCommunication(CType(DB, DB_1_0).Communication.FindByCommunicationID(oItem.CommunicationID), Title, Extra)
                Case MinutesItemType.Minutes : SummarizeMinutes(CType(DB, DB_1_0).Minutes.FindByMinutesID(oItem.AcceptMinutesID), Title, Extra)
                Case MinutesItemType.Motion : SummarizeMotion(oItem, Title, Extra)
                Case MinutesItemType.PublicHearing : SummarizePublicHearing(CType(DB, DB_1_0).PublicHearing.FindByPublicHearingID(oItem.PublicHearingID), Title, Extra)
                Case MinutesItemType.Resolution : SummarizeResolution(CType(DB, DB_1_0).Resolution.FindByResolutionID(oItem.ResolutionID), Title, Extra)
                Case MinutesItemType.Section : SummarizeSection(oItem, Title, Extra)
                Case MinutesItemType.Statement : SummarizeStatement(oItem, Title, Extra)
                Case MinutesItemType.RollCall : SummarizeRollCall(oItem, Title, Extra)
                Case MinutesItemType.Attachment : SummarizeAttachment(CType(DB, DB_1_0).Attachment.FindByAttachmentID(oItem.AttachmentID), Title, Extra)
                Case MinutesItemType.ConsentAgenda : SummarizeConsentAgenda(oItem, Title, Extra)
                Case MinutesItemType.SpeakerSignup : SummarizeSpeakerSignup(DirectCast(M2Common.Util.FindRow(CType(DB, DB_1_0).SpeakerSignup, "SpeakerSignupID=" & CStr(oItem.SpeakerSignupID), Nothing, DataViewRowState.CurrentRows), M2Common.DB_1_0.SpeakerSignupRow), Title, Extra)
                Case Else : Throw New Exception("Unhandled Minutes Item Type in App.SummarizeAgendaItem.")
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Title is the speaker's name. Extra is built with AppendLine, so each line, including the
    ''' last, ends with a newline, and it is returned without CleanExtraInfo. The comment line is
    ''' omitted when Comment is null.
    ''' </summary>
    Public Sub SummarizeSpeakerSignup(ByVal oSpeaker As M2Common.DB_1_0.SpeakerSignupRow, ByRef Title As String, ByRef Extra As String)
        Dim sb As New StringBuilder
        sb.AppendLine("Phone: " & oSpeaker.Phone)
        sb.AppendLine("Address: " & oSpeaker.Address)
        If Not oSpeaker.IsCommentNull Then sb.AppendLine("Comment: " & oSpeaker.Comment)
        Title = oSpeaker.Name
        Extra = sb.ToString()
    End Sub

    ''' <summary>
    ''' The title is "Motion to &lt;Title&gt;", or plain "Motion" when no title is stored. A Vote
    ''' line is added only after a vote result is recorded.
    ''' </summary>
    Public Sub SummarizeMotion(ByVal oMotion As M2Common.DB_1_0.MinutesItemRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oMotion IsNot Nothing Then

            If oMotion.RowState = DataRowState.Detached Then
                Title = "New Motion"
                Extra = String.Empty
                Exit Sub
            End If

            ' Motion to [Title] (appropriately formatted)
            If oMotion.IsTitleNull Then
                sTitle = "Motion"
            Else
                sTitle = "Motion to " & oMotion.Title
            End If

            ' Vote:
            If Not oMotion.IsVoteResultIDNull Then
                ' The vote sentence honours the agency's unanimous-vote setting for minutes.
                sExtra &= vbCrLf & "Vote: " & Main.Data.Cache.Util.GetVoteResultSentence(oMotion, M2Common.Main.Master.AgencySettings.MinutesUnanimousVote, True, True, True)
            End If

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' The agenda overload has no vote line, so Extra is always CleanExtraInfo applied to an empty
    ''' string.
    ''' </summary>
    Public Sub SummarizeMotion(ByVal oMotion As M2Common.DB_1_0.AgendaItemRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oMotion IsNot Nothing Then

            If oMotion.RowState = DataRowState.Detached Then
                Title = "New Motion"
                Extra = String.Empty
                Exit Sub
            End If

            ' Motion to [Title] (appropriately formatted)
            If oMotion.IsTitleNull Then
                sTitle = "Motion"
            Else
                sTitle = "Motion to " & oMotion.Title
            End If

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' The title is the section title, or "Section" when none is stored. Extra counts the child
    ''' rows reached through the section's relation, so four children give "4 Items in Section.".
    ''' </summary>
    Public Sub SummarizeSection(ByVal oSection As M2Common.DB_1_0.MinutesItemRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oSection IsNot Nothing Then

            If oSection.RowState = DataRowState.Detached Then
                Title = "New Statement"
                Extra = String.Empty
                Exit Sub
            End If

            ' [Title] (appropriately formatted)
            If oSection.IsTitleNull Then
                sTitle = "Section"
            Else
                sTitle = oSection.Title
            End If

            ' # Items in Section:
            sExtra &= vbCrLf & "" & oSection.GetMinutesItemRows.Length & " Items in Section."

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
    ''' <summary>
    ''' Agenda version of the section summary, counting child agenda items through the matching
    ''' relation.
    ''' </summary>
    Public Sub SummarizeSection(ByVal oSection As M2Common.DB_1_0.AgendaItemRow, ByRef Title As String, ByRef Extra As String)

        'init
        Dim sTitle As String = String.Empty
        Dim sExtra As String = String.Empty

        If oSection IsNot Nothing Then

            If oSection.RowState = DataRowState.Detached Then
                Title = "New Statement"
                Extra = String.Empty
                Exit Sub
            End If

            ' [Title] (appropriately formatted)
            If oSection.IsTitleNull Then
                sTitle = "Section"
            Else
                sTitle = oSection.Title
            End If

            ' # Items in Section:
            sExtra &= vbCrLf & "" & oSection.GetAgendaItemRows.Length & " Items in Section."

            Title = sTitle
            Extra = Me.CleanExtraInfo(sExtra)

        End If
    End Sub
#End Region

End Class
