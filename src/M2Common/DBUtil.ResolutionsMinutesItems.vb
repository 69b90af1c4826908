' Helpers on DBUtil that answer rule questions against the in-memory dataset DS: whether a
' legislative file may be numbered or have its number cleared, whether it belongs to or is ready
' to be auto-filled into a meeting, whether agenda and minutes items are consent or confidential,
' and what clerk, department and voter rights a user holds. Most functions only read DS tables
' through Select, Compute and Find lookups, building filter strings by joining numeric IDs;
' ResolutionClearNumber and the snapshot routines are the ones that change rows. Vote-driven
' numbering runs from CanNumberResolution into HasVotesToNumberResolution and then into the quorum
' and vote-success helpers. Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.DateTime
Imports System.Math
Imports Newtonsoft.Json
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Security.Cryptography
Imports System.Text.RegularExpressions


Partial Public Class DBUtil

#Region "Resolutions & Minutes Items"


  ''' <summary>
  ''' Returns True only when the agency setting PassingVoteRequiredToAssignDocNum is on and
  ''' MinutesItemSuccessfulVote reports success; when the setting is off the result is always False.
  ''' With waitForAllVotes set, it also requires every expected vote to be cast. For example, with 3
  ''' votes recorded and an expected count of 5, the result is False whatever the outcome so far.
  ''' </summary>
  Public Function HasVotesToNumberResolution(ByVal minutesItem As DB_1_0.MinutesItemRow, ByVal waitForAllVotes As Boolean)
    ' A missing item, or one with no parent minutes row, counts as having no passing vote. This
    ' covers CanNumberResolution's optional minutesItem argument when it is left as Nothing.
    If minutesItem Is Nothing OrElse minutesItem.MinutesRow Is Nothing Then Return False
    Dim meetingId As Integer = minutesItem.MinutesRow.MeetingID
    Dim isMinutesUnanimousVote As Boolean = Main.Master.AgencySettings.MinutesUnanimousVote
    ' Counts only the vote rows for this item whose VoteID is set, so placeholder rows without a
    ' vote are ignored. For example, 5 rows with 2 null VoteIDs give 3.
    Dim nCurrVoteCount As Integer = DS.MinutesItemVote.Compute("COUNT(MinutesItemVoteID)", "MinutesItemID=" & minutesItem.MinutesItemID & " AND VoteID IS NOT NULL")
    ' Item1 of the quorum tuple is used as the number of votes expected before the outcome is
    ' accepted.
    Dim expectedVoteCount = GetQuorumCountAndSuccessPercent(minutesItem, meetingId, Main.Master.AgencySettings.MinutesUnanimousVote).Item1
    ' When waitForAllVotes is False, the vote count is ignored and only the setting and the vote
    ' outcome decide the result.
    Return Not (waitForAllVotes AndAlso nCurrVoteCount < expectedVoteCount) AndAlso Main.Master.AgencySettings.PassingVoteRequiredToAssignDocNum AndAlso minutesItem IsNot Nothing AndAlso minutesItem.MinutesRow IsNot Nothing AndAlso CBool(MinutesItemSuccessfulVote(minutesItem, minutesItem.MinutesRow.MeetingID, Main.Master.AgencySettings.MinutesUnanimousVote, -1))
  End Function

  '*** If isAutomatic = true, this function will return false if there are any problems.
  Public Function CanNumberResolution(ByVal oResolution As DB_1_0.ResolutionRow, ByVal isAutomatic As Boolean, ByVal isFromVoteAction As Boolean, Optional ByVal minutesItem As DB_1_0.MinutesItemRow = Nothing) As Boolean
    ' Builds a problem message from the file's status. Automatic callers get False silently on any
    ' problem. Interactive callers are shown the problem and may override it with Yes, except for
    ' a missing passing vote, which cannot be overridden.
    If oResolution Is Nothing Then Return False
    Dim strProblem As String = ""
    ' The type name is used only inside user messages and falls back to "Legislative File".
    Dim fileTypeName As String = DS.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File")

    ' A status below 20 is "not submitted". A status above 70 is a problem only when a number
    ' already exists. For example, status 80 with a null ResolutionNum raises no problem, and any
    ' numbered file at status 70 or below also passes.
    If oResolution.ResolutionStatusID < 20 Then
      strProblem = "This " & fileTypeName & " has not been submitted yet."
    ElseIf Not oResolution.IsResolutionNumNull AndAlso oResolution.ResolutionStatusID > 70 Then
      strProblem = "This " & fileTypeName & " already has a number, and is in a Final Status."
    End If

    ' In automatic mode no prompt is ever shown, so any status problem ends the check here.
    If isAutomatic AndAlso Not Util.Empty(strProblem) Then
      Return False
    End If

    ' The vote gate applies only to vote-driven calls with no status problem and only when the
    ' agency requires a passing vote. isFromVoteAction is passed as waitForAllVotes, so all
    ' expected votes must be in. Both modes return False here; interactive callers only see an OK
    ' message first.
    If isFromVoteAction AndAlso Util.Empty(strProblem) AndAlso Main.Master.AgencySettings.PassingVoteRequiredToAssignDocNum AndAlso Not HasVotesToNumberResolution(minutesItem, isFromVoteAction) Then
      If Not isAutomatic Then
        strProblem = "This " & fileTypeName & " cannot be assigned a number without a passing vote."
        MsgBox(strProblem, MsgBoxStyle.OkOnly, "Set Document #")
      End If
      Return False
    End If

    ' Only interactive calls with a status problem reach this point, and the user's Yes turns the
    ' problem into permission.
    If Not isAutomatic AndAlso Not Util.Empty(strProblem) Then
      Return (MsgBox(strProblem & vbCrLf & vbCrLf & "Are you sure you want to change the Document # for this item?", MsgBoxStyle.YesNo, "Set Document #") = MsgBoxResult.Yes)
    End If

    Return True
  End Function

  ''' <summary>
  ''' With no number stored there is nothing to clear, so the answer is False in both modes.
  ''' </summary>
  Public Function CanClearResolutionNumber(ByVal oResolution As DB_1_0.ResolutionRow, ByVal fIsAutomatic As Boolean) As Boolean
    If oResolution Is Nothing Then Return False
    If oResolution.IsResolutionNumNull Then Return False
    ' HasVersion(Original) is false for newly added rows. This branch therefore covers a saved row
    ' whose stored number was null and which has been numbered since loading; such a number can
    ' always be cleared, even in final status.
    If oResolution.HasVersion(DataRowVersion.Original) AndAlso oResolution.IsNull(oResolution.Table.Columns("ResolutionNum"), DataRowVersion.Original) Then
      Return True  ' item was just numbered but not saved
    End If

    ' permit clearing the number if they are in final status, once saved
    ' in that case they are asked before the final save
    If oResolution.ResolutionStatusID > 70 Then
      ' Above status 70 the number is treated as final. Automatic callers are refused, and
      ' interactive callers must confirm.
      If fIsAutomatic Then
        Return False
      Else
        Dim fileTypeName As String = DS.Util.GetLegiFileTypeName(oResolution.LegiFileTypeID, "Legislative File")
        Return (MsgBox("This " & fileTypeName & " is in a Final Status." & vbCrLf & vbCrLf & "Are you sure you want to clear the Document #?", vbYesNo, "Clear Document #") = MsgBoxResult.Yes)
      End If
    End If

    ' Any numbered file at status 70 or below may have its number cleared without asking.
    Return True
  End Function

  ''' <summary>
  ''' Each of the three file slots (main, discussion and comments) is checked the same way: an
  ''' update timestamp with no data means the content has not been loaded into the row. Any such
  ''' slot gives False, while slots with no timestamp count as loaded.
  ''' </summary>
  Public Function IsResolutionFileDataLoaded(ByVal oResolution As DB_1_0.ResolutionRow) As Boolean
    If oResolution Is Nothing Then Return False
    If Not oResolution.IsFileUpdatedNull AndAlso oResolution.IsFileDataNull Then Return False
    If Not oResolution.IsFileUpdatedDiscussionNull AndAlso oResolution.IsFileDataDiscussionNull Then Return False
    If Not oResolution.IsFileUpdatedCommentsNull AndAlso oResolution.IsFileDataCommentsNull Then Return False
    Return True
  End Function


  ''' <summary>
  ''' Clears the number, its date and its formatted text together so the three never disagree. Only
  ''' the in-memory row changes, and the row must not be Nothing.
  ''' </summary>
  Public Sub ResolutionClearNumber(ByVal oRes As DB_1_0.ResolutionRow)
    oRes.SetResolutionNumNull()
    oRes.SetResolutionNumDateNull()
    oRes.SetResolutionNumFormattedNull()
  End Sub


  ''' <summary>
  ''' Scans the resolution's approval stages in StageNum order until it reaches the stage tied to
  ''' iMeetingID. Any earlier stage with status 10 or 110 makes the result False. The matching
  ''' stage's own status is never tested, because the return comes before its check. If no stage has
  ''' this meeting, every stage is judged. For example, stage 1 at status 10 followed by stage 2 at
  ''' this meeting gives False.
  ''' </summary>
  Public Function IsResolutionReviewedUpTo(ByVal oResolution As DB_1_0.ResolutionRow, ByVal iMeetingID As Integer) As Boolean
    ' Return true if no stage before this meeting's stage is still unreviewed
    Dim fFoundUnreviewed As Boolean = False
    Dim oStages As DataRow()
    ' The sort argument orders the rows by ascending StageNum, which the early-return logic
    ' depends on.
    oStages = DS.ResolutionApproval.Select("ResolutionID=" & oResolution.ResolutionID, "StageNum")
    For Each oStage As DB_1_0.ResolutionApprovalRow In oStages
      If Not oStage.IsMeetingIDNull AndAlso oStage.MeetingID = iMeetingID Then Return (Not fFoundUnreviewed)
      If oStage.ResolutionApprovalStatusID = 10 Or oStage.ResolutionApprovalStatusID = 110 Then fFoundUnreviewed = True
    Next oStage
    Return (Not fFoundUnreviewed)
  End Function

  ' 20081112 new functions to test if resolution is up for a meeting
  Public Function IsResolutionForMeeting(ByVal ResolutionID As Integer, ByVal MeetingID As Integer, Optional ByVal AnyMeeting As Boolean = False) As Boolean
    ' An unknown ID makes FindByResolutionID return Nothing, which the row overload treats as
    ' False.
    Return IsResolutionForMeeting(DS.Resolution.FindByResolutionID(ResolutionID), MeetingID, AnyMeeting)
  End Function
  '---------------------------------------------------------------------------------
  Public Function IsResolutionForMeeting(ByVal oResolution As DB_1_0.ResolutionRow, ByVal MeetingID As Integer, Optional ByVal AnyMeeting As Boolean = False) As Boolean
    ' Three sources are tried in order, and the first hit wins: the resolution's own MeetingID, a
    ' non-rejected approval stage, and a minutes item carried forward to this meeting.
    If oResolution Is Nothing Then Return False

    ' Check for Master
    If (Not oResolution.IsMeetingIDNull AndAlso oResolution.MeetingID = MeetingID) Then Return True

    ' Check for ResolutionApproval
    Dim oApproval As DB_1_0.ResolutionApprovalRow
    oApproval = DS.Util.GetResolutionApproval(oResolution.ResolutionID, MeetingID)

    ' if the user did not provide a specific meeting look for the current meeting
    If oApproval Is Nothing Then
      ' With AnyMeeting set, a missing stage for this exact meeting falls back to any meeting-type
      ' stage in the target meeting's department, whichever meeting that stage names. CurrentRows
      ' excludes deleted stages.
      If AnyMeeting Then
        Dim meeting As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(MeetingID)

        If Not meeting Is Nothing Then
          oApproval = Util.FindRow(DS.ResolutionApproval, "ResolutionID = " & oResolution.ResolutionID & " AND WorkItemTypeID = " & WorkItemType.Meeting & " AND DepartmentID = " & meeting.DepartmentID, Nothing, DataViewRowState.CurrentRows)
        End If
      End If
    End If

    ' A rejected stage does not place the file on the meeting, so control falls through to the
    ' carried-forward check.
    If (Not oApproval Is Nothing) AndAlso oApproval.ResolutionApprovalStatusID <> ResolutionApprovalStatus.Rejected Then Return True

    ' Check for Item
    Dim oMinutesItems() As DB_1_0.MinutesItemRow
    ' Minutes items whose NextMeetingID is this meeting show the file was moved forward from an
    ' earlier meeting.
    oMinutesItems = DS.MinutesItem.Select("ResolutionID=" & oResolution.ResolutionID & " AND NextMeetingID = " & MeetingID)
    If oMinutesItems.Length > 0 Then Return True

    ' Not in this meeting, so return False
    Return False
  End Function

  Public Function IsReadyForAutoFill(ByVal ResolutionID As Integer, ByVal MeetingID As Integer) As Boolean
    ' An unknown ID gives Nothing, and the row overload returns False.
    Return IsReadyForAutoFill(DS.Resolution.FindByResolutionID(ResolutionID), MeetingID)
  End Function

  ''' <summary>
  ''' Uses the same three sources as IsResolutionForMeeting but adds status gates and a stage-order
  ''' rule, so fewer files qualify.
  ''' </summary>
  Public Function IsReadyForAutoFill(ByVal oResolution As DB_1_0.ResolutionRow, ByVal MeetingID As Integer) As Boolean
    If oResolution Is Nothing Then Return False

    ' Check for Master
    If (Not oResolution.IsMeetingIDNull AndAlso oResolution.MeetingID = MeetingID) Then
      ' A direct meeting match is enough only for statuses 40 to 70 inclusive. Outside that window
      ' the checks below still run.
      If oResolution.ResolutionStatusID >= 40 AndAlso CInt(oResolution.ResolutionStatusID) <= 70 Then Return True
    End If
    ' Files below AuthorSubmittedRev1, or at Approved or PhysicallySubmittedAtClerksOffice, are
    ' never auto-filled through a stage or carried-forward item.
    If oResolution.ResolutionStatusID < ResolutionStatus.AuthorSubmittedRev1 Then Return False
    If oResolution.ResolutionStatusID = ResolutionStatus.Approved OrElse oResolution.ResolutionStatusID = ResolutionStatus.PhysicallySubmittedAtClerksOffice Then Return False


    ' Check for ResolutionApproval
    Dim oApproval As DB_1_0.ResolutionApprovalRow
    oApproval = DS.Util.GetResolutionApproval(oResolution.ResolutionID, MeetingID)
    ' The stage must already be reached. For example, an approval at stage 3 while the
    ' resolution's current stage is 2 does not qualify through this path.
    If (Not oApproval Is Nothing) AndAlso oApproval.StageNum <= GetResolutionCurrentStage(oResolution) AndAlso oApproval.ResolutionApprovalStatusID <> ResolutionApprovalStatus.Rejected Then Return True

    ' Check for Item
    Dim oMinutesItems() As DB_1_0.MinutesItemRow
    oMinutesItems = DS.MinutesItem.Select("ResolutionID=" & oResolution.ResolutionID & " AND NextMeetingID = " & MeetingID)
    If oMinutesItems.Length > 0 Then Return True

    ' Not in this meeting, so return false
    Return False
  End Function

  ''' <summary>
  ''' Decides whether minutes of an earlier meeting should be offered for acceptance on the
  ''' destination meeting.
  ''' </summary>
  Public Function IsReadyForAutoFill(ByVal oMinutes As DB_1_0.MinutesRow, ByVal MeetingID As Integer, ByVal iMinutesAutoFillOption As MinutesAutoFillOption, fSameMeetingTypeOnly As Boolean) As Boolean
    If oMinutes Is Nothing Then Return False
    If iMinutesAutoFillOption = MinutesAutoFillOption.Never Then Return False
    ' Only minutes from AuthorSubmittedRev1 up to, but not including, Finalized pass, excluding
    ' PhysicallySubmittedAtClerksOffice. The Never option rejects all minutes before any status is
    ' looked at.
    If oMinutes.MinutesStatusID >= MinutesStatus.Finalized Then Return False
    If oMinutes.MinutesStatusID < MinutesStatus.AuthorSubmittedRev1 Then Return False
    If oMinutes.MinutesStatusID = MinutesStatus.PhysicallySubmittedAtClerksOffice Then Return False

    ' Check if minutes is up for acceptance in this meeting
    If oMinutes.MinutesStatusID = MinutesStatus.AuthorApproved AndAlso Not oMinutes.IsAcceptMeetingIDNull AndAlso oMinutes.AcceptMeetingID = MeetingID Then
      ' An explicit acceptance meeting that matches skips every date, department and type test
      ' below.
      Return True
    End If

    ' If the option requires finalized minutes and these are not finalized,
    '  return false now and don't bother to look anymore
    Dim AgendaAutoFillMinutesAcceptanceWhenFinalized As Boolean = GetAgencySetting("AgendaAutoFillMinutesAcceptanceWhenFinalized", True)
    ' The Finalized option needs a Finalized value, and a null one rejects the minutes. Other
    ' options skip this test.
    If iMinutesAutoFillOption = MinutesAutoFillOption.Finalized AndAlso oMinutes.IsFinalizedNull Then Return False

    Dim oDestinationMeeting As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(MeetingID) '  current meeting
    Dim oMinutesMeeting As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(oMinutes.MeetingID) '  affected meeting (minutes meeting)

    ' If either meeting is missing, no date or department comparison is possible, so the answer is
    ' False.
    If oDestinationMeeting Is Nothing OrElse oMinutesMeeting Is Nothing Then Return False
    ' Minutes from meetings before the ApplicationLiveDate setting are excluded. The default is
    ' near DateTime.MinValue, so with no setting this test excludes essentially nothing.
    If oMinutesMeeting.MeetingDate < GetAgencySetting("ApplicationLiveDate", #1/2/0001#) Then
      Return False
    End If
    ' The minutes meeting must be strictly earlier, so a meeting on the same date is rejected.
    If oMinutesMeeting.MeetingDate >= oDestinationMeeting.MeetingDate Then Return False
    ' The department must match. When fSameMeetingTypeOnly is set, the meeting type must match as
    ' well.
    If oMinutesMeeting.DepartmentID <> oDestinationMeeting.DepartmentID Then Return False
    If fSameMeetingTypeOnly AndAlso oMinutesMeeting.MeetingTypeID <> oDestinationMeeting.MeetingTypeID Then Return False
    Return True
  End Function


  ''' <summary>
  ''' Walks up the ancestors only, not the item itself, and returns True at the first one that is a
  ''' Consent item. For example, a resolution under a statement inside a consent block gives True.
  ''' The walk stops at a row with no ParentItemID or whose parent row is not loaded.
  ''' </summary>
  Public Function IsConsentVote(ByVal oItem As DB_1_0.AgendaItemRow) As Boolean
    Dim oParent As DB_1_0.AgendaItemRow
    If oItem Is Nothing Then
      Return False
    Else
      oParent = oItem
      Do While Not oParent.IsParentItemIDNull AndAlso Not oParent.AgendaItemRowParent Is Nothing
        oParent = oParent.AgendaItemRowParent
        If oParent.MinutesItemTypeID = MinutesItemType.Consent Then Return True
      Loop
    End If
    Return False
  End Function


  ''' <summary>
  ''' Applies the same ancestor walk to minutes items. A Consent item has no Consent ancestor of its
  ''' own, so it returns False for itself.
  ''' </summary>
  Public Function IsConsentVote(ByVal oItem As DB_1_0.MinutesItemRow) As Boolean
    Dim oParent As DB_1_0.MinutesItemRow
    If oItem Is Nothing Then
      Return False
    Else
      oParent = oItem
      Do While Not oParent.IsParentItemIDNull AndAlso Not oParent.MinutesItemRowParent Is Nothing
        oParent = oParent.MinutesItemRowParent
        If oParent.MinutesItemTypeID = MinutesItemType.Consent Then Return True
      Loop
    End If


    Return False
  End Function

  ''' <summary>
  ''' Resolution items take the Confidential flag of their resolution. An attachment with visibility
  ''' 50 is always confidential; any other attachment takes its owning resolution's flag. All other
  ''' item types, and attachments with no loaded row, give False.
  ''' </summary>
  Public Function IsConfidential(ByVal oItem As DB_1_0.AgendaItemRow) As Boolean
    ' confidentiality of the underlying resolution
    Dim oRes As DB_1_0.ResolutionRow = Nothing
    Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
      Case MinutesItemType.Resolution
        ' GetDB(oItem) looks in the dataset the row belongs to rather than DS.
        oRes = GetDB(oItem).Resolution.FindByResolutionID(oItem.ResolutionID)
      Case MinutesItemType.Attachment
        If Not oItem.AttachmentRow Is Nothing Then
          If oItem.AttachmentRow.AttachmentVisibilityID = 50 Then Return True
          oRes = oItem.AttachmentRow.ResolutionRow
        End If
    End Select
    If Not oRes Is Nothing Then
      Return oRes.Confidential
    Else
      Return False
    End If
  End Function

  ''' <summary>
  ''' Applies the same confidentiality rules as the agenda-item overload to minutes items.
  ''' </summary>
  Public Function IsConfidential(ByVal oItem As DB_1_0.MinutesItemRow) As Boolean
    ' confidentiality of the underlying resolution
    Dim oRes As DB_1_0.ResolutionRow = Nothing
    Select Case CType(oItem.MinutesItemTypeID, MinutesItemType)
      Case MinutesItemType.Resolution
        oRes = GetDB(oItem).Resolution.FindByResolutionID(oItem.ResolutionID)
      Case MinutesItemType.Attachment
        If Not oItem.AttachmentRow Is Nothing Then
          If oItem.AttachmentRow.AttachmentVisibilityID = 50 Then Return True
          oRes = oItem.AttachmentRow.ResolutionRow
        End If
    End Select
    If Not oRes Is Nothing Then
      Return oRes.Confidential
    Else
      Return False
    End If
  End Function


  Public Shared Function IsUserInternal(ByVal oUser As DB_1_0.UserAccountRow) As Boolean
    ' Internal means UserTypeID 10, and the other user checks build on this.
    Return (oUser.UserTypeID = 10)
  End Function
  Public Shared Function IsUserActiveNormalUser(ByVal oUser As DB_1_0.UserAccountRow) As Boolean
    ' A user must be neither inactive nor disabled and must also be internal.
    Return Not oUser.Inactive AndAlso Not oUser.Disabled AndAlso IsUserInternal(oUser)
  End Function

#End Region

#Region "User Departments"
  Public Shared Function GetUserDepartment(ByVal oUser As DB_1_0.UserAccountRow, ByVal DepartmentID As Integer) As DB_1_0.UserDepartmentRow
    ' Looks up by the composite key of user and department in the user's own dataset, and returns
    ' Nothing when the user has no membership there.
    Return GetDB(oUser).UserDepartment.FindByUserIDDepartmentID(oUser.UserID, DepartmentID)
  End Function

  Public Shared Function CurrentUserIsInDepartment(ByVal oUser As DB_1_0.UserAccountRow, ByVal DepartmentID As Integer) As Boolean
    ' Department 0 means "no specific department", so any internal user qualifies.
    If DepartmentID = 0 Then
      Return IsUserInternal(oUser)
    Else
      Return Not (GetUserDepartment(oUser, DepartmentID) Is Nothing)
    End If
  End Function

  Public Function IsUserVoterFor(ByVal iUserID As Integer, ByVal iMeetingGroupId As Integer) As Boolean
    ' Only the first matching membership row's Voter flag is used. When there is no membership
    ' row, the result is False.
    Dim tblUserDepartments As DB_1_0.UserDepartmentRow() = DS.UserDepartment.Select("UserID=" & iUserID & " AND DepartmentID=" & iMeetingGroupId)
    If tblUserDepartments.Length = 0 Then
      Return False
    Else
      Return tblUserDepartments(0).Voter
    End If
  End Function
#End Region

#Region "User Clerk"
  Public Shared Function IsUserClerkFor(ByVal oUser As DB_1_0.UserAccountRow, ByVal iPermissions As ClerkPermissions) As Boolean
    ' Unlike the department overload, this one does not check that the user is active.
    If oUser Is Nothing Then Return False
    ' Any shared permission bit is enough. For example, a user holding bits 5 asked for 4 gives 5
    ' And 4 = 4, so True. Asking for 0 always gives False.
    If (oUser.ClerkPermissions And iPermissions) > 0 Then
      Return True
    End If
    Return False
  End Function

  Public Shared Function IsUserClerkFor(ByVal oUser As DB_1_0.UserAccountRow, ByVal iPermissions As ClerkPermissions, ByVal DepartmentID As Integer) As Boolean
    ' The user must be an active internal user. After that, global permission bits win, and
    ' otherwise the department membership must share at least one bit with iPermissions.
    If Not IsUserActiveNormalUser(oUser) Then Return False
    If (oUser.ClerkPermissions And iPermissions) > 0 Then
      Return True
    Else
      Dim oDeptAccess As DB_1_0.UserDepartmentRow
      oDeptAccess = GetUserDepartment(oUser, DepartmentID)
      If oDeptAccess Is Nothing Then Return False
      If (oDeptAccess.ClerkPermissions And iPermissions) = 0 Then Return False
    End If
    Return True

  End Function

  Public Shared Function IsUserClerk(ByVal oUser As DB_1_0.UserAccountRow) As Boolean
    ' Department 0 is tried first, which succeeds through the global Clerk flag. Each department
    ' membership is then tried in turn.
    If IsUserClerk(oUser, 0) Then Return True
    For Each oDept As DB_1_0.UserDepartmentRow In oUser.GetUserDepartmentRows
      If IsUserClerk(oUser, oDept.DepartmentID) Then Return True
    Next
    Return False
  End Function

  Public Shared Function IsUserClerk(ByVal oUser As DB_1_0.UserAccountRow, ByVal DepartmentID As Integer) As Boolean
    If Not IsUserActiveNormalUser(oUser) Then Return False
    ' The global Clerk flag grants clerk rights in every department. Otherwise a Clerk membership
    ' in an active department is required.
    If oUser.Clerk Then Return True
    Dim oDeptAccess As DB_1_0.UserDepartmentRow
    oDeptAccess = GetUserDepartment(oUser, DepartmentID)
    If oDeptAccess Is Nothing Then Return False
    If oDeptAccess.Clerk = False Then Return False
    If oDeptAccess.DepartmentRow Is Nothing OrElse oDeptAccess.DepartmentRow.Inactive Then Return False
    Return True
  End Function

  Public Shared Function IsUserProtected(ByVal oUser As DB_1_0.UserAccountRow, ByVal fIsSelfUpdate As Boolean) As Boolean
    ' The first check runs before the ID-range test, so a self-update by the user matching
    ' CIQM2AdminUserID is never protected. IDs 0 to 999 and UserTypeID 30 are protected.
    If oUser.UserID = CIQM2AdminUserID AndAlso fIsSelfUpdate Then Return False
    If oUser.UserID >= 0 AndAlso oUser.UserID < 1000 Then Return True
    If oUser.UserTypeID = 30 Then Return True
    Return False
  End Function
#End Region

#Region "Meeting Groups"
  Public Function MeetingGroupCount() As Integer
    ' Counts active meeting-group departments. Nz turns a DBNull result into 0.
    Return Util.Nz(DS.Department.Compute("Count (DepartmentID)", "MeetingGroup = True AND Inactive = False"), 0)
  End Function

  ''' <summary>
  ''' Climbs from the starting department, including the start itself, to the first active meeting
  ''' group. If none is found, or no start was given, it takes the first active meeting group sorted
  ''' by ParentDepartmentID then name. Nothing is returned only when no active meeting group exists.
  ''' </summary>
  Public Function FindMeetingGroup(Optional ByVal StartingDepartment As DB_1_0.DepartmentRow = Nothing) As DB_1_0.DepartmentRow
    Dim oDept As DB_1_0.DepartmentRow = StartingDepartment
    Do While Not oDept Is Nothing
      If oDept.MeetingGroup AndAlso Not oDept.Inactive Then Exit Do
      oDept = oDept.DepartmentRowParent
    Loop
    If oDept Is Nothing Then
      Dim tbl As DB_1_0.DepartmentRow() = DS.Department.Select("MeetingGroup = True AND Inactive = False", "ParentDepartmentID, DepartmentName")
      If tbl.Length > 0 Then oDept = tbl(0)
    End If
    Return oDept
  End Function

  Public Function FindMeetingGroupID(Optional ByVal StartingDepartment As DB_1_0.DepartmentRow = Nothing) As Integer
    Dim oDept As DB_1_0.DepartmentRow = FindMeetingGroup(StartingDepartment)
    ' 0 stands for no meeting group found.
    If oDept Is Nothing Then Return 0
    Return oDept.DepartmentID
  End Function

#End Region

  ''' <summary>
  ''' Builds a DataTable filter: a category must be visible to this file type, either for all types
  ''' or through a CategoryVisibility row for it. It must also be visible to this department in the
  ''' same way, and must be active. The trailing OR keeps the currently assigned category selectable
  ''' even when it fails those tests.
  ''' </summary>
  Function SQLFilterCategory(ByVal LegiFileTypeID As Integer, ByVal DepartmentID As Integer, Optional ByVal CurrentCategoryID As Integer = 0) As String
    SQLFilterCategory = "((VisibleAllFileTypes = True OR " & Util.SQLIn("ResolutionCategoryID", DS.CategoryVisibility.CategoryIDColumn, "LegiFileTypeID=" & LegiFileTypeID) & ")"
    SQLFilterCategory &= " AND (VisibleAllDepartments = True OR " & Util.SQLIn("ResolutionCategoryID", DS.CategoryVisibility.CategoryIDColumn, "DepartmentID=" & DepartmentID) & ")"
    SQLFilterCategory &= " AND (Inactive = False))"
    If CurrentCategoryID <> 0 Then SQLFilterCategory &= " OR (ResolutionCategoryID = " & CurrentCategoryID & ")"
  End Function


#Region "MinutesItem"

  ''' <summary>
  ''' Joins section titles from the top down with dots. For example, a Consent item "B" under
  ''' Statement "3" gives "3.B". A non-section parent returns "", giving ".B", which TrimStart turns
  ''' into "B". Sections above that parent are therefore dropped.
  ''' </summary>
  Public Function GetSectionTitleFull(ByVal oMinutesItem As DB_1_0.MinutesItemRow) As String
    If oMinutesItem.MinutesItemTypeID <> MinutesItemType.Statement AndAlso oMinutesItem.MinutesItemTypeID <> MinutesItemType.Consent Then
      Return ""
    ElseIf oMinutesItem.IsTitleNull Then
      Return ""
    ElseIf oMinutesItem.MinutesItemRowParent Is Nothing Then
      Return oMinutesItem.Title
    Else
      Return (GetSectionTitleFull(oMinutesItem.MinutesItemRowParent) & "." & oMinutesItem.Title).TrimStart(CChar("."))
    End If
  End Function

  ''' <summary>
  ''' These five types are exactly the ones that MinutesItemGetItemID and MinutesItemGetItemIDName
  ''' can map to a linked ID column.
  ''' </summary>
  Public Function MinutesItemCanHaveStickyNotes(ByVal oItem As DB_1_0.MinutesItemRow) As Boolean
    If oItem Is Nothing Then Return False

    Select Case oItem.MinutesItemTypeID
      Case MinutesItemType.Resolution, MinutesItemType.PublicHearing, MinutesItemType.AcceptMinutes, MinutesItemType.Communication, MinutesItemType.Attachment
        Return True
      Case Else
        Return False
    End Select
  End Function

  ''' <summary>
  ''' Returns the linked row's ID for the item's type and 0 for other types such as statements and
  ''' consent blocks.
  ''' </summary>
  Public Function MinutesItemGetItemID(ByVal oItem As DB_1_0.MinutesItemRow) As Long
    Select Case oItem.MinutesItemTypeID
      Case MinutesItemType.Resolution
        Return oItem.ResolutionID
      Case MinutesItemType.Attachment
        Return oItem.AttachmentID
      Case MinutesItemType.Communication
        Return oItem.CommunicationID
      Case MinutesItemType.PublicHearing
        Return oItem.PublicHearingID
      Case MinutesItemType.AcceptMinutes
        Return oItem.AcceptMinutesID
    End Select
    Return 0
  End Function

  ''' <summary>
  ''' Paired with MinutesItemGetItemID to build filters such as "ResolutionID=42".
  ''' </summary>
  Public Function MinutesItemGetItemIDName(ByVal oItem As DB_1_0.MinutesItemRow) As String
    Select Case oItem.MinutesItemTypeID
      Case MinutesItemType.Resolution
        Return "ResolutionID"
      Case MinutesItemType.Attachment
        Return "AttachmentID"
      Case MinutesItemType.Communication
        Return "CommunicationID"
      Case MinutesItemType.PublicHearing
        Return "PublicHearingID"
      Case MinutesItemType.AcceptMinutes
        Return "AcceptMinutesID"
    End Select
    Return ""
  End Function

  Public Function UserCommentGetItemID(ByVal oComment As DB_1_0.UserCommentRow) As Long
    ' The first non-null link wins, in the order resolution, public hearing, communication,
    ' attachment and accept-minutes. UserCommentGetItemIDName uses the same order so the two stay
    ' paired.
    If Not oComment.IsResolutionIDNull Then
      Return oComment.ResolutionID
    ElseIf Not oComment.IsPublicHearingIDNull Then
      Return oComment.PublicHearingID
    ElseIf Not oComment.IsCommunicationIDNull Then
      Return oComment.CommunicationID
    ElseIf Not oComment.IsAttachmentIDNull Then
      Return oComment.AttachmentID
    ElseIf Not oComment.IsAcceptMinutesIDNull Then
      Return oComment.AcceptMinutesID
    End If
    Return 0
  End Function

  Public Function UserCommentGetItemIDName(ByVal oComment As DB_1_0.UserCommentRow) As String
    If Not oComment.IsResolutionIDNull Then
      Return "ResolutionID"
    ElseIf Not oComment.IsPublicHearingIDNull Then
      Return "PublicHearingID"
    ElseIf Not oComment.IsCommunicationIDNull Then
      Return "CommunicationID"
    ElseIf Not oComment.IsAttachmentIDNull Then
      Return "AttachmentID"
    ElseIf Not oComment.IsAcceptMinutesIDNull Then
      Return "AcceptMinutesID"
    End If
    Return ""
  End Function

  Public Function UserDiscussionItemMatches(ByVal oItem1 As DB_1_0.UserDiscussionRow, ByVal oItem2 As DB_1_0.UserDiscussionRow) As Boolean
    ' Compares only the first link kind set in both rows, in the order meeting, resolution,
    ' communication, public hearing and legal notice. Rows linked through different kinds give
    ' False.
    If oItem1 Is Nothing OrElse oItem2 Is Nothing Then
      Return False
    ElseIf Not oItem1.IsMeetingIDNull AndAlso Not oItem2.IsMeetingIDNull Then
      Return (oItem1.MeetingID = oItem2.MeetingID)
    ElseIf Not oItem1.IsResolutionIDNull AndAlso Not oItem2.IsResolutionIDNull Then
      Return (oItem1.ResolutionID = oItem2.ResolutionID)
    ElseIf Not oItem1.IsCommunicationIDNull AndAlso Not oItem2.IsCommunicationIDNull Then
      Return (oItem1.CommunicationID = oItem2.CommunicationID)
    ElseIf Not oItem1.IsPublicHearingIDNull AndAlso Not oItem2.IsPublicHearingIDNull Then
      Return (oItem1.PublicHearingID = oItem2.PublicHearingID)
    ElseIf Not oItem1.IsLegalNoticeIDNull AndAlso Not oItem2.IsLegalNoticeIDNull Then
      Return (oItem1.LegalNoticeID = oItem2.LegalNoticeID)
    End If
    Return False
  End Function

  Public Function UserDiscussionGetItemID(ByVal oItem As DB_1_0.UserDiscussionRow) As Long
    ' The priority order is resolution, communication, legal notice, then public hearing. A
    ' meeting link is ignored and gives 0.
    If Not oItem.IsResolutionIDNull Then
      Return oItem.ResolutionID
    ElseIf Not oItem.IsCommunicationIDNull Then
      Return oItem.CommunicationID
    ElseIf Not oItem.IsLegalNoticeIDNull Then
      Return oItem.LegalNoticeID
    ElseIf Not oItem.IsPublicHearingIDNull Then
      Return oItem.PublicHearingID
    End If
    Return 0
  End Function

  Public Function UserDiscussionGetItemType(ByVal oItem As DB_1_0.UserDiscussionRow) As MinutesItemType
    ' Rows linked only to a legal notice or a meeting map to Statement.
    If Not oItem.IsResolutionIDNull Then
      Return MinutesItemType.Resolution
    ElseIf Not oItem.IsCommunicationIDNull Then
      Return MinutesItemType.Communication
    ElseIf Not oItem.IsPublicHearingIDNull Then
      Return MinutesItemType.PublicHearing
    Else
      Return MinutesItemType.Statement
    End If
  End Function

  Public Function MinutesItemGetStickyNote(ByVal oItem As DB_1_0.MinutesItemRow) As DB_1_0.UserCommentRow
    ' Finds the first current comment whose column for the item's type equals the item's linked
    ' ID.
    Return Util.FindRow(DS.UserComment, MinutesItemGetItemIDName(oItem) & "=" & MinutesItemGetItemID(oItem), Nothing, DataViewRowState.CurrentRows)
  End Function

  Public Function UserCommentGetItemType(ByVal oItem As DB_1_0.UserCommentRow) As String
    ' Meeting is checked last, so a comment linked to both an item and a meeting reports the
    ' item's type.
    If Not oItem.IsResolutionIDNull Then
      Return "Resolution"
    ElseIf Not oItem.IsCommunicationIDNull Then
      Return "Communication"
    ElseIf Not oItem.IsAttachmentIDNull Then
      Return "Attachment"
    ElseIf Not oItem.IsPublicHearingIDNull Then
      Return "PublicHearing"
    ElseIf Not oItem.IsAcceptMinutesIDNull Then
      Return "AcceptMinutes"
    ElseIf Not oItem.IsMeetingIDNull Then
      Return "Meeting"
    End If
    Return ""
  End Function

#End Region

#Region "Group & User Informational accessors"

  ''' <summary>
  ''' Builds an HTML address: Address1, then a line break before Address2, a line break before the
  ''' city, a comma before the state, and two spaces before the postal code. For example: "1
  ''' Main&lt;br /&gt;Springfield, IL  62701". All-null fields give an empty string.
  ''' </summary>
  Public Function GroupAddressGet(ByVal oGroup As DB_1_0.DepartmentRow) As String
    GroupAddressGet = String.Empty
    If Not oGroup.IsAddress1Null Then GroupAddressGet &= oGroup.Address1
    If Not oGroup.IsAddress2Null Then GroupAddressGet &= ("<br />" & oGroup.Address2)
    If Not oGroup.IsAddressCityNull Then GroupAddressGet &= ("<br />" & oGroup.AddressCity)
    If Not oGroup.IsAddressStateNull Then GroupAddressGet &= (", " & oGroup.AddressState)
    If Not oGroup.IsAddressPostalNull Then GroupAddressGet &= ("  " & oGroup.AddressPostal)
  End Function

  Public Function UserInfoGet(ByVal oUser As DB_1_0.UserAccountRow, ByVal oGroup As DB_1_0.DepartmentRow, Optional ByVal sNameStyle As String = "font-weight:bold", Optional ByVal sTitleStyle As String = "font-style:italic", Optional ByVal fIncludeAddress As Boolean = True) As String
    ' A missing user gives a non-breaking space, so an HTML cell still renders.
    If oUser Is Nothing Then Return "&nbsp;"
    Dim sInfo As String = String.Empty
    sInfo = "<span style='" & sNameStyle & "'>" & GetUserFullName(oUser, "Unknown") & "</span><br />"
    If Not oGroup Is Nothing Then
      ' With a group, the title is looked up for that group's department; without one, department
      ' 0 is used.
      sInfo &= "<span style='" & sTitleStyle & "'>" & GetUserTitle(oUser.UserID, oGroup.DepartmentID, 0, Nothing) & "</span><br />"
    Else
      sInfo &= "<span style='" & sTitleStyle & "'>" & GetUserTitle(oUser.UserID, 0, 0, Nothing) & "</span><br />"
    End If
    sInfo &= "<br />"
    ' The address is added only with a group. The preceding "<br />" lines leave a blank line
    ' between title and address.
    If fIncludeAddress AndAlso Not oGroup Is Nothing Then sInfo &= ("<br />" & GroupAddressGet(oGroup))
    Return sInfo
  End Function

#End Region

#Region "Snapshots"

  ''' <summary>
  ''' Picks or creates one Snapshot for a generated file, then points the item's single
  ''' SnapshotUsage row at it. Attachments and communications reuse the newest snapshot created at
  ''' or after dFileUpdated, so an older snapshot is not reused after an edit. Resolutions reuse
  ''' only snapshots added in this session.
  ''' </summary>
  Private Function AddSnapshotIfNeeded(ByVal iAttachmentID As Integer, ByVal iCommunicationID As Integer, ByVal iResolutionID As Integer, ByVal iAgendaItemID As Integer, ByVal iMinutesItemID As Integer, ByVal sGeneratedFilePath As String, ByVal dFileUpdated As DateTime) As DB_1_0.SnapshotRow
    ' For each attachment bound to an agenda item, generate a file (possibly reuse an older one).
    ' record this generation in Snapshot, and link to it with SnapshotUsage.
    ' Return the Snapshot used by this attachment
    Dim oSnapshot As DB_1_0.SnapshotRow = Nothing
    Dim oUsage As DB_1_0.SnapshotUsageRow = Nothing

    Dim oTblSnapshot As DB_1_0.SnapshotRow()

    If iResolutionID = 0 Then

      ' Callers pass 0 for whichever of the attachment or communication IDs does not apply.
      oTblSnapshot = DS.Snapshot.Select(String.Format("(AttachmentID = {0} OR CommunicationID = {1}) AND Created >= {2}", iAttachmentID, iCommunicationID, Util.SQLDateTime(dFileUpdated)), "Created")
    Else
      oTblSnapshot = DS.Snapshot.Select(String.Format("ResolutionID = {0}", iResolutionID), "", DataViewRowState.Added)
    End If


    If oTblSnapshot.Length > 0 Then
      ' The last row is the newest one, because attachment matches are sorted by Created.
      oSnapshot = oTblSnapshot(oTblSnapshot.Length - 1)
    Else
      oSnapshot = DS.Snapshot.NewSnapshotRow
      oSnapshot.FileFormat = GetFileFormat(sGeneratedFilePath)
      oSnapshot.FileSize = Util.GetFileSize(sGeneratedFilePath)
      oSnapshot.FileUpdated = dFileUpdated
      oSnapshot.DocumentLastUpdated = dFileUpdated
      oSnapshot.FileData = BigFileDataFromPath(sGeneratedFilePath)
      ' Only positive IDs are stored, so the unused link columns stay null.
      If iAttachmentID > 0 Then
        oSnapshot.AttachmentID = iAttachmentID
      End If
      If iCommunicationID > 0 Then
        oSnapshot.CommunicationID = iCommunicationID
      End If
      If iResolutionID > 0 Then
        oSnapshot.ResolutionID = iResolutionID
      End If
      DS.Snapshot.AddSnapshotRow(oSnapshot)
    End If

    ' Usage is keyed by agenda item when one is given, otherwise by minutes item.
    If iAgendaItemID <> 0 Then
      oUsage = Util.FindRow(DS.SnapshotUsage, "AgendaItemID=" & iAgendaItemID, Nothing, DataViewRowState.CurrentRows)
    Else
      oUsage = Util.FindRow(DS.SnapshotUsage, "MinutesItemID=" & iMinutesItemID, Nothing, DataViewRowState.CurrentRows)
    End If
    If oUsage Is Nothing Then
      oUsage = DS.SnapshotUsage.NewSnapshotUsageRow
      oUsage.SnapshotID = oSnapshot.SnapshotID
      If iAgendaItemID <> 0 Then
        oUsage.AgendaItemID = iAgendaItemID
      End If
      If iMinutesItemID <> 0 Then
        oUsage.MinutesItemID = iMinutesItemID
      End If
      DS.SnapshotUsage.AddSnapshotUsageRow(oUsage)
    Else
      ' Re-pointing an existing usage row keeps one usage row per item instead of adding
      ' duplicates.
      oUsage.SnapshotID = oSnapshot.SnapshotID
    End If
    Return oSnapshot
  End Function

  Public Sub AddSnapshotIfNeeded(ByVal oFileRow As DB_1_0.AttachmentRow, ByVal oAgendaRow As DB_1_0.AgendaItemRow, ByVal sGeneratedFilePath As String)
    ' Attachments with no FileFormat get no snapshot. Otherwise the attachment's Updated time is
    ' passed in as the file timestamp, which controls whether an earlier snapshot can be reused.
    If oFileRow.IsFileFormatNull Then Return
    AddSnapshotIfNeeded(oFileRow.AttachmentID, 0, 0, oAgendaRow.AgendaItemID, 0, sGeneratedFilePath, oFileRow.Updated)
  End Sub

#End Region


End Class
