' Builds display text and derived values for resolutions and their approval steps, reading from
' the shared typed DataSet in DS through DataTable lookups and Select filters built by string
' concatenation. Approval rows are turned into names by fixed orders of precedence among assigned
' user, status-updating user, meeting group and department, and each method's order differs
' slightly. Stage-related methods treat StageNum as the routing order: the current stage is taken
' from original row versions, and "from/to" neighbours are the approvals at the nearest lower or
' higher stage. Numbering methods combine stored formatted numbers, FormalNumber and the agency
' setting that hides raw IDs from public views. With Option Compare Text, string comparisons in
' this file ignore case.
Option Compare Text
#Region "Namespaces"

Option Explicit On 

Imports System.Text
Imports System.Web
Imports System.Web.UI.WebControls
Imports System.Data
Imports System.Data.OleDb
Imports System.Text.RegularExpressions
Imports LMComp
Imports FormatSupport
Imports AuthSupport
Imports M2Common.DB_1_0
Imports System.Data.SqlClient
Imports System.Web.UI

#End Region

Partial Public Class DBUtil

    ''' <summary>
    ''' Precedence is assigned user, then meeting group, then department. The meeting-group branch
    ''' also needs WorkItemTypeID to be MeetingGroup. A lookup that fails inside a branch gives
    ''' "Unknown", so NotAvailableText is returned only when none of the IDs is set.
    ''' </summary>
    Public Function GetResolutionApprovalName(oApproval As DB_1_0.ResolutionApprovalRow, Optional ByVal NotAvailableText As String = "Not Available", _
                                            Optional ByVal IncludeMeetingDate As Boolean = False) As String
        If Not oApproval.IsUserIDNull Then
            Return GetUserFullName(oApproval.UserID, "Unknown")
        ElseIf Not oApproval.IsMeetingIDNull AndAlso oApproval.WorkItemTypeID = LMComp.WorkItemType.MeetingGroup Then
            'otherwise if meeting group, use that
            Dim sMeetingGroup As String = GetMeetingGroupName(oApproval, "Unknown")
            ' The meeting date is appended after a single space in M/d/yyyy form, and "Unknown" is
            ' appended instead when the meeting cannot be found.
            If IncludeMeetingDate Then
                sMeetingGroup = sMeetingGroup & " " & GetMeetingDate(oApproval.MeetingID, "Unknown", "M/d/yyyy")
            End If
            Return sMeetingGroup
        ElseIf Not oApproval.IsDepartmentIDNull Then
            'otherwise if workgroup, use that
            Return GetDepartmentName(oApproval.DepartmentID, "Unknown")
        Else
            'else display N/A text
            Return NotAvailableText
        End If
    End Function

    ''' <summary>
    ''' Gives a second line for an approval. For an assigned user it is their primary department.
    ''' For rows without a user it is whoever changed the status, but only once the status is
    ''' numerically past Pending. Otherwise it is the meeting organizer. Only the organizer branch
    ''' passes NotAvailableText through.
    ''' </summary>
    Public Function GetResolutionApprovalSecondName(oApproval As DB_1_0.ResolutionApprovalRow, Optional ByVal NotAvailableText As String = "") As String
        If Not oApproval.IsUserIDNull Then
            Return GetUserPrimaryDepartmentName(oApproval.UserID, "Unknown")
        ElseIf Not oApproval.IsStatusUpdatedUserIDNull AndAlso oApproval.ResolutionApprovalStatusID > ResolutionApprovalStatus.Pending Then
            'status-modifying user has been known to differ from the user assigned to approve
            Return GetUserFullName(oApproval.StatusUpdatedUserID, "Unknown")
        ElseIf Not oApproval.IsMeetingIDNull Then
            ' NotAvailableText is forwarded, so a missing organizer shows the caller's text rather
            ' than "Unknown".
            Return GetMeetingOrganizerName(oApproval.MeetingID, NotAvailableText)
        Else
            Return NotAvailableText
        End If
    End Function

    ''' <summary>
    ''' Order is the user's primary department, then the department, then the meeting group. Unlike
    ''' GetResolutionApprovalName, the meeting branch here does not check the work item type.
    ''' </summary>
    Public Function GetResolutionApprovalDepartmentName(oApproval As DB_1_0.ResolutionApprovalRow, Optional ByVal NotAvailableText As String = "") As String
        If Not oApproval.IsUserIDNull Then
            'if user, display their workgroup
            Return GetUserPrimaryDepartmentName(oApproval.UserID, "Unknown")
        ElseIf Not oApproval.IsDepartmentIDNull Then
            'otherwise if workgroup, use that
            Return GetDepartmentName(oApproval.DepartmentID, "Unknown")
        ElseIf Not oApproval.IsMeetingIDNull Then
            'finally, if meeting group display it
            Return GetMeetingGroupName(oApproval, "Unknown")
        Else
            'else display N/A text
            Return NotAvailableText
        End If
    End Function

    Public Function GetResolutionApprovalDescription(oApproval As DB_1_0.ResolutionApprovalRow, _
                                                    Optional ByVal NotAvailableText As String = "") As String

        ' A null Description yields NotAvailableText, which defaults to an empty string.
        If Not oApproval.IsDescriptionNull Then
            Return oApproval.Description
        Else
            Return NotAvailableText
        End If

    End Function

    Public Function GetResolutionApprovalUserFullName(oApproval As DB_1_0.ResolutionApprovalRow, Optional ByVal NotAvailableText As String = "") As String
        ' This reverses the precedence of GetResolutionApprovalName. Once the status is beyond
        ' Pending, the user who changed it wins over the assigned user, while Pending rows still
        ' show the assignee.
        If (Not oApproval.IsStatusUpdatedUserIDNull) AndAlso _
           (oApproval.ResolutionApprovalStatusID > ResolutionApprovalStatus.Pending) Then
            'sometimes approval steps can be updated by a user other than the user who is assigned the approval
            'also, this seems to make more sense in that the last person to update the approval is the relevant user to display
            Return GetUserFullName(oApproval.StatusUpdatedUserID, "Unknown")
        ElseIf Not oApproval.IsUserIDNull Then
            ' Reached for Pending rows, or when no status-updating user is recorded.
            Return GetUserFullName(oApproval.UserID, "Unknown")
        ElseIf Not oApproval.IsMeetingIDNull Then
            ' Approvals tied only to a meeting fall back to that meeting's organizer.
            Return GetMeetingOrganizerName(oApproval.MeetingID, NotAvailableText)
        Else
            Return NotAvailableText
        End If
    End Function

    ''' <summary>
    ''' Mirrors GetResolutionApprovalUserFullName but returns an ID, with -1 as the "nobody found"
    ''' value.
    ''' </summary>
    Public Function GetResolutionApprovalUserID(oApproval As DB_1_0.ResolutionApprovalRow) As Integer
        If (Not oApproval.IsStatusUpdatedUserIDNull) AndAlso _
           (oApproval.ResolutionApprovalStatusID > ResolutionApprovalStatus.Pending) Then
            'sometimes approval steps can be updated by a user other than the user who is assigned the approval
            'also, this seems to make more sense in that the last person to update the approval is the relevant user to display
            Return oApproval.StatusUpdatedUserID
        ElseIf Not oApproval.IsUserIDNull Then
            Return oApproval.UserID
        ElseIf Not oApproval.IsMeetingIDNull Then
            ' The meeting's DepartmentID identifies its meeting group, and a result of 0 is
            ' treated as no department.
            Dim DeptId As Integer = FindInteger(DS.Meeting, "DepartmentID", "MeetingID=" & oApproval.MeetingID)
            If DeptId = 0 Then
                Return -1
            End If
            ' When the group has no organizer the code falls through to the final -1.
            Dim OrgId As DB_1_0.UserAccountRow = GetMeetingGroupOrganizer(DeptId)
            If OrgId IsNot Nothing Then
                Return OrgId.UserID
            End If
        End If
        Return -1
    End Function

    Public Function GetResolutionApprovalMinutesItems(oApproval As DB_1_0.ResolutionApprovalRow) As DB_1_0.MinutesItemRow()
        ' An empty typed array is returned instead of Nothing, so callers can loop over the result
        ' without a null check.
        If oApproval.IsMeetingIDNull Then
            Return DirectCast(Array.CreateInstance(GetType(DB_1_0.MinutesItemRow), 0), DB_1_0.MinutesItemRow())
        Else
            ' Minutes items for this resolution are restricted through an SQLIn clause built from
            ' the Minutes rows of the approval's meeting, and are ordered by ItemNum.
            Return DirectCast(DS.MinutesItem.Select( _
                            "ResolutionID=" & oApproval.ResolutionID & _
                            " AND " & SQLIn(DS.Minutes, "MeetingID=" & oApproval.MeetingID), "ItemNum"), MinutesItemRow())
        End If
    End Function

    ''' <summary>
    ''' CByte throws OverflowException for IDs outside 0-255 before any lookup happens.
    ''' </summary>
    Public Function GetResolutionApprovalStatusName(ByVal iApprovalStatusID As Integer, _
                                            Optional ByVal NotAvailableText As String = "Not Available") As String

        Dim oStatus As DB_1_0.ResolutionApprovalStatusRow = _
            DS.ResolutionApprovalStatus.FindByResolutionApprovalStatusID(CByte(iApprovalStatusID))

        If oStatus Is Nothing Then
            Return NotAvailableText
        Else
            Return oStatus.ResolutionApprovalStatusName
        End If

    End Function

    ''' <summary>
    ''' The row overload uses the row's byte status ID directly, so it needs no conversion.
    ''' </summary>
    Public Function GetResolutionApprovalStatusName(oApproval As DB_1_0.ResolutionApprovalRow, _
                                      Optional ByVal NotAvailableText As String = "Not Available") As String

        Dim oStatus As DB_1_0.ResolutionApprovalStatusRow = _
            DS.ResolutionApprovalStatus.FindByResolutionApprovalStatusID(oApproval.ResolutionApprovalStatusID)

        If oStatus Is Nothing Then
            Return NotAvailableText
        Else
            Return oStatus.ResolutionApprovalStatusName
        End If

    End Function

    'convert an approval action into an action name suitable to display on a button
    Public Function GetResolutionApprovalStatusActionName(ByVal Action As ResolutionApprovalStatus)
        ' Maps the target status to a button verb. Returning to Pending is shown as "Reset", and
        ' any status not listed falls to "Update".
        Select Case Action
            Case ResolutionApprovalStatus.Completed
                Return "Approve"
            Case ResolutionApprovalStatus.Pending
                Return "Reset"
            Case ResolutionApprovalStatus.Rejected
                Return "Reject"
            Case ResolutionApprovalStatus.Skipped
                Return "Skip"
            Case Else
                Return "Update"
        End Select
    End Function

    ''' <summary>
    ''' A missing row or a confidential row is never public.
    ''' </summary>
    Public Function IsResolutionPublic(oResolution As DB_1_0.ResolutionRow) As Boolean
        'Determines whether reading this resolution is unrestricted
        If oResolution Is Nothing OrElse oResolution.Confidential Then
            ' The enum order matters here: every status at or after Published counts as public,
            ' not just Published itself.
            Return False
        End If
        'Check if it's an official meeting record that's available on the web site
        Return oResolution.ResolutionStatusID >= ResolutionStatus.Published
    End Function

    'construct the tooltip for a resolution that is clerk-locked
    Public Function GetClerkLockToolTip(oRes As DB_1_0.ResolutionRow) As String
        'do nothing if resolution is not locked
        If oRes.IsClerkLockedNull Then
            ' A null ClerkLocked value means the resolution is not locked, and the tooltip is
            ' empty.
            Return String.Empty
        End If
        ' When the locking meeting cannot be found, the tooltip ends after the clerk's user name.
        Dim oMTG As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(oRes.ClerkLockedMeetingID)
        Dim sCtrlText As String = "Locked by Clerk " & GetUserName(oRes.ClerkLockedUserID, "")
        If oMTG IsNot Nothing Then
            ' The template's placeholders are filled by GetMeetingDescription, which shows the
            ' meeting date, group and type.
            sCtrlText &= " at the " & GetMeetingDescription(oRes.ClerkLockedMeetingID, "{MeetingDate:MM/dd/yy h:mm tt} {MeetingGroupName} {MeetingTypeName}", Nothing)

        End If
        Return sCtrlText
    End Function

    Public Function GetResolutionApproval(ByVal ResolutionID As Long, ByVal MeetingID As Integer) As DB_1_0.ResolutionApprovalRow

        ' CurrentRows leaves deleted rows out of the match. Callers treat a Nothing result as "no
        ' approval for this resolution at this meeting".
        Return FindRow(DS.ResolutionApproval, "ResolutionID=" & ResolutionID & " AND MeetingID = " & MeetingID, Nothing, DataViewRowState.CurrentRows)

    End Function

    Public Function GetResolutionCategoryName(ByVal ResolutionCategoryID As Integer, _
                                        Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oResolution As DB_1_0.ResolutionCategoryRow = DS.ResolutionCategory.FindByResolutionCategoryID(ResolutionCategoryID)
        ' A missing category returns NotFoundText, which defaults to "Unknown".
        If oResolution Is Nothing Then
            Return NotFoundText
        Else
            Return oResolution.ResolutionCategoryName
        End If
    End Function

    'determines what stage a resolution has reached
    Public Function GetResolutionCurrentStage(ByVal Resolution As DB_1_0.ResolutionRow) As Short
        ' CInt narrows the row's ID to Integer for the worker overload.
        Return GetResolutionCurrentStage(CInt(Resolution.ResolutionID))
    End Function

    ''' <summary>
    ''' Walks the resolution's approvals and tracks the highest StageNum seen. It returns at the
    ''' first row whose original status is below Completed. For example, stage 1 Completed, 2
    ''' Completed and 3 Pending gives 3, and if all three were Completed it gives 4. Original
    ''' versions keep unsaved edits in the DataSet from moving the stage.
    ''' </summary>
    Public Function GetResolutionCurrentStage(ByVal ResolutionID As Integer) As Short
        Dim iHighestCompl As Integer = 0
        Dim iCurStage As Integer
        'need to use original stagenums for those who haven't approved it yet
        For Each oApproval As DB_1_0.ResolutionApprovalRow In DS.Util.ResolutionApprovalSelectOriginalRows(ResolutionID)
            If Not oApproval.IsStageNumNull Then
                ' Nz turns a null original StageNum into 0, which never raises the highest stage.
                iCurStage = CInt(Nz(oApproval("StageNum", DataRowVersion.Original), 0))
                If iCurStage > iHighestCompl Then
                    iHighestCompl = iCurStage
                End If
                ' Any original status numerically at or above Completed lets the walk continue to
                ' later rows.
                If oApproval("ResolutionApprovalStatusID", DataRowVersion.Original) < ResolutionApprovalStatus.Completed Then
                    Return CShort(iHighestCompl)
                End If
            End If
        Next
        ' With no open step, the result is the stage after the highest one, so a resolution with
        ' no staged approvals reports stage 1.
        Return CShort(iHighestCompl + 1)
    End Function

    'Meetings - Resolution flow

    Public Function GetResolutionFromTo(ByVal ResolutionID As Integer, ByVal From As Boolean, _
                                        ByVal Initials As Boolean, ByVal VoteResult As Boolean, _
                                        ByVal MeetingID As Integer, _
                                        Optional ByVal Separator As String = ", ") As String
        Dim oApproval As DB_1_0.ResolutionApprovalRow() = Nothing
        Dim sRet As String = String.Empty
        ' The current approval anchors the search. Its StageNum is the pivot for looking backward
        ' (From) or forward.
        Dim oApp As DB_1_0.ResolutionApprovalRow = GetResolutionApproval(ResolutionID, MeetingID)
        'all approvals except this one, and rejected ones
        If oApp IsNot Nothing Then oApproval = DirectCast(DS.ResolutionApproval.Select( _
            "ResolutionID=" & ResolutionID & " And ResolutionApprovalStatusID <> " & ResolutionApprovalStatus.Rejected & _
            " AND WorkItemTypeID = " & CInt(WorkItemType.MeetingGroup) & _
            " AND DepartmentID IS NOT NULL AND StageNum Is Not Null AND StageNum" & IIf(From, " < ", " > ") & oApp.StageNum, _
            "StageNum" & IIf(From, " DESC", " ASC")), DB_1_0.ResolutionApprovalRow())
        'but, if this is an off-meeting workflow, try to get the next approvals from the meeting
        If oApp Is Nothing Then
            ' Without an anchor there is no pivot, so every meeting-group approval of the
            ' resolution becomes a candidate when the target meeting exists.
            Dim oTargetMtg As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(MeetingID)
            If oTargetMtg IsNot Nothing Then
                oApproval = DirectCast(DS.ResolutionApproval.Select( _
                    "ResolutionID=" & ResolutionID & _
                    " And ResolutionApprovalStatusID <> " & ResolutionApprovalStatus.Rejected & _
                    " AND WorkItemTypeID = " & CInt(WorkItemType.MeetingGroup) & _
                    " AND DepartmentID IS NOT NULL AND StageNum Is Not Null", _
                    "StageNum" & IIf(From, " DESC", " ASC")), DB_1_0.ResolutionApprovalRow())
            End If
            ' Each candidate is kept only when the count of meeting-group approvals for this
            ' resolution at the target meeting is zero. The filter uses only oA.ResolutionID, so
            ' every candidate gets the same answer.
            If Not Util.IsEmpty(oApproval) Then
                'select any approvals that aren't already approvals for this resolution and meeting
                oApproval = oApproval.Where(Function(oA) Not CBool(DS.ResolutionApproval.Compute( _
                    "COUNT(ApprovalID)", "ResolutionID=" & oA.ResolutionID & " AND MeetingID=" & oTargetMtg.MeetingID & " AND WorkItemTypeID = " & CInt(WorkItemType.MeetingGroup)))).ToArray
            End If
        End If
        ' Neither an anchor nor any candidates means there is nothing to report.
        If oApp Is Nothing AndAlso Util.IsEmpty(oApproval) Then
            Return String.Empty
        End If
        ' An empty neighbour list means the current step is first (From) or last (To).
        If oApproval Is Nothing OrElse oApproval.Length = 0 Then
            'This is the first approver, so the From is who sponsored the resolution outside of a meeting workflow

            'get the sponsor names outside of a meeting workflow
            If Not From OrElse VoteResult Then
                Return String.Empty
            End If
            ' Sponsor names are given in full, never condensed.
            sRet = GetResolutionSponsorNames(ResolutionID, Separator, NameCondenseOption.Never, 0, MeetingID)
            If sRet Is Nothing OrElse sRet.Length = 0 Then
                'fallback to the workgroup that originally proposed it
                Dim iDeptID As Integer = FindInteger(DS.Resolution, "DepartmentID", "ResolutionID=" & ResolutionID)
                ' With no sponsors, the resolution's own department stands in, shown as initials
                ' or as its formal name.
                If Initials Then
                    sRet = GetDepartmentInitials(iDeptID, "")
                Else
                    sRet = GetDepartmentFormalName(iDeptID, String.Empty)
                End If
            End If
            Return sRet
        End If
        'Wasn't a sponsor, so keep going
        Dim iStageNum As Integer = 0
        ' Only rows sharing the first row's StageNum are joined. For example, from stage 3 with
        ' earlier rows at stages 2, 2 and 1, both stage-2 departments are listed and stage 1 is
        ' ignored.
        For Each oAppr As DB_1_0.ResolutionApprovalRow In oApproval
            If iStageNum = 0 Then
                'first one sets the limit for who else can be on that level
                iStageNum = oAppr.StageNum
            ElseIf iStageNum <> oAppr.StageNum Then
                'past the end of this stage
                Exit For
            End If
            ' The separator goes before every entry except the first.
            If sRet.Length > 0 Then
                sRet &= Separator
            End If
            ' The vote result comes from each neighbouring approval's own meeting, not from
            ' MeetingID.
            If VoteResult Then
                If Not oAppr.IsMeetingIDNull Then sRet &= GetResolutionVoteResultName(ResolutionID, oAppr.MeetingID, "")
            ElseIf Initials Then
                sRet &= GetDepartmentInitials(oAppr.DepartmentID, "")
            Else
                sRet &= GetDepartmentFormalName(oAppr.DepartmentID, "Unknown")
            End If
        Next
        Return sRet
    End Function

    'Meetings - Resolution flow
    'returns the date from one side
    Public Function GetResolutionFromToDate(ByVal ResolutionID As Integer, ByVal From As Boolean, _
                                            ByVal MeetingID As Integer) As Date
        ' Without an anchor approval at this meeting there is no pivot stage, and the sentinel
        ' date literal is returned.
        Dim oCurAppr As DB_1_0.ResolutionApprovalRow = GetResolutionApproval(ResolutionID, MeetingID)
        If oCurAppr Is Nothing Then
            Return #1/2/0001#
        End If
        'all approvals except this one, and rejected ones
        Dim oApproval As DB_1_0.ResolutionApprovalRow() = DirectCast(DS.ResolutionApproval.Select( _
            "ResolutionID=" & ResolutionID & " And ResolutionApprovalStatusID <> " & ResolutionApprovalStatus.Rejected & _
            " AND WorkItemTypeID = " & CInt(WorkItemType.MeetingGroup) & _
            " AND DepartmentID IS NOT NULL AND StageNum Is Not Null AND StageNum" & IIf(From, " < ", " > ") & oCurAppr.StageNum, _
            "StageNum" & IIf(From, " DESC", " ASC")), DB_1_0.ResolutionApprovalRow())
        ' No neighbour means this is the first or last step. For From, the resolution's Submitted
        ' time is used, or its Created time if it was never submitted.
        If oApproval Is Nothing OrElse oApproval.Length = 0 Then
            'This is the first approver, so the From is when this resolution was submitted (returns date/time of creation)
            If From Then
                Dim drRes As ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
                If drRes IsNot Nothing Then
                    If Not drRes.IsSubmittedNull Then
                        Return drRes.Submitted
                    Else
                        Return drRes.Created
                    End If
                End If
            End If
            ' To lookups at the last step, and missing resolutions, get the sentinel date.
            Return #1/2/0001#
        End If
        ' Only the nearest neighbour row is used, and its meeting date is preferred.
        If Not oApproval(0).IsMeetingIDNull Then
            Dim oMtg As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(oApproval(0).MeetingID)
            If oMtg IsNot Nothing Then Return oMtg.MeetingDate
        End If
        'trigger off a change in the StageNum
        If Not oApproval(0).IsStatusUpdatedNull Then Return oApproval(0).StatusUpdated
        ' Otherwise its StatusUpdated time is used, and the sentinel date is returned when that is
        ' null too.
        Return #1/2/0001#
    End Function

    Public Function GetResolutionStageCount(ByVal ResolutionID As Integer) As Short
        ' Rejected approvals still count toward the maximum. With no rows Compute yields DBNull,
        ' which Nz turns into 1.
        Return CShort(Nz(DS.ResolutionApproval.Compute( _
            "MAX(StageNum)", "ResolutionID=" & ResolutionID), 1))
    End Function

    ''' <summary>
    ''' Nth is 1-based over sponsors ordered by Sort, and Nothing is returned when fewer than Nth
    ''' sponsors exist. Sponsors are read from GetDB(oResolution) but users from DS.
    ''' </summary>
    Public Function GetResolutionSponsor(ByVal oResolution As DB_1_0.ResolutionRow, ByVal Nth As Integer) As DB_1_0.UserAccountRow

        Dim oSponsors As DB_1_0.ResolutionSponsorRow() = DirectCast( _
                                        GetDB(oResolution).ResolutionSponsor.Select( _
                                                "ResolutionID = " & oResolution.ResolutionID, _
                                                "Sort"), ResolutionSponsorRow())

        If oSponsors Is Nothing OrElse oSponsors.Length < Nth Then
            Return Nothing
        Else
            Return DS.UserAccount.FindByUserID(oSponsors(Nth - 1).UserID)
        End If

    End Function

    Public Function GetResolutionNum(ByVal ResolutionID As Long, ByVal fIsPubliclyVisible As Boolean) As String

        Dim oRes As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        ' The setting is read on every call, and converting it with CBool decides whether raw IDs
        ' are hidden in public views.
        Dim fHIDPub As Boolean = CBool(GetAgencySetting("ResolutionHideIDFromPublic", Nothing))

        ' An unknown or unnumbered resolution falls back to its raw ID, or to an empty string in a
        ' public view when hiding is on.
        If oRes Is Nothing OrElse oRes.IsResolutionNumNull Then
            If fHIDPub AndAlso fIsPubliclyVisible Then
                Return String.Empty
            Else
                Return ResolutionID.ToString
            End If
        Else
            Return GetResolutionNum(oRes, fIsPubliclyVisible)
        End If

    End Function

    ''' <summary>
    ''' Precedence is: no row gives empty; no number gives the ID, or empty when hidden; a stored
    ''' formatted number is returned as is; otherwise the number is built by FormalNumber.
    ''' </summary>
    Public Function GetResolutionNum(ByVal oResolution As DB_1_0.ResolutionRow, ByVal fIsPubliclyVisible As Boolean) As String

        Dim fHIDPub As Boolean = CBool(GetAgencySetting("ResolutionHideIDFromPublic", Nothing))

        If oResolution Is Nothing Then
            Return String.Empty
        ElseIf oResolution.IsResolutionNumNull Then
            If fHIDPub AndAlso fIsPubliclyVisible Then
                Return String.Empty
            Else
                ' The Long ID is implicitly converted to the String return type.
                Return oResolution.ResolutionID
            End If
        ElseIf Not oResolution.IsResolutionNumFormattedNull Then
            'this is for resolutions imported from other versions that either cannot yet be re-parsed
            'in formal numbers or have resolution numbers that reflect old formats that shouldn't have resulted
            'in a parsing exception but nonetheless resulted in the resolution numbers going to the same max stage approvals.
            Return oResolution.ResolutionNumFormatted
        Else
            'ResolutionID value is irrelevant since dtFiscalDateTime is null in Formal Number Constructor
            Dim oFormalNumber As New FormalNumber(CInt(GetAgencySetting("OperatingYearMonth", Nothing)), oResolution, Nothing)
            ' FormalNumber is given the OperatingYearMonth agency setting and the resolution row.
            Return oFormalNumber.ToString()
        End If

    End Function

    Public Function GetResolutionNumShortTitle(ByVal ResolutionID As Long, ByVal fIsPubliclyVisible As Boolean) As String

        Dim oRes As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)

        If oRes Is Nothing Then
            Return String.Empty
        Else
            Return GetResolutionNumShortTitle(oRes, fIsPubliclyVisible)
        End If

    End Function

    Public Function GetResolutionNumShortTitle(ByVal oResolution As DB_1_0.ResolutionRow, ByVal fIsPubliclyVisible As Boolean) As String

        ' The " : " separator is always added, so a hidden number leaves the text starting with "
        ' : ".
        Return GetResolutionNum(oResolution, fIsPubliclyVisible) & " : " & oResolution.ShortTitle

    End Function

    Public Function GetResolutionNumTitle(ByVal ResolutionID As Long, Optional ByVal FullNum As Boolean = False, Optional ByVal FullTitle As Boolean = False, Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String
        Dim o As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        If o Is Nothing Then Return String.Empty
        Return GetResolutionNumTitle(o, FullNum, FullTitle, ShowIDIfNumEmpty)
    End Function

    Public Function GetResolutionNumFull(ByVal ResolutionID As Long, Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String
        Dim o As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        ' A missing row returns the raw ID here, whereas GetResolutionNumTitle returns an empty
        ' string in the same case.
        If o Is Nothing Then Return ResolutionID
        Return GetResolutionNumFull(o, ShowIDIfNumEmpty)
    End Function

    ''' <summary>
    ''' Only the stored formatted number is used, and FormalNumber is never called from here.
    ''' </summary>
    Public Function GetResolutionNumFull(ByVal oResolution As DB_1_0.ResolutionRow, Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String
        If oResolution Is Nothing Then Return String.Empty
        If oResolution.IsResolutionNumFormattedNull Then
            If ShowIDIfNumEmpty Then Return oResolution.ResolutionID
            Return String.Empty
        End If
        Return oResolution.ResolutionNumFormatted
    End Function

    Public Function GetResolutionNumTitle(ByVal oResolution As DB_1_0.ResolutionRow, Optional ByVal FullNum As Boolean = False, Optional ByVal FullTitle As Boolean = False, Optional ByVal ShowIDIfNumEmpty As Boolean = True) As String
        Dim sRet As String = ""
        ' FullNum selects the stored formatted number; otherwise GetResolutionNum decides between
        ' the formatted number, FormalNumber and the ID.
        If FullNum Then
            sRet = GetResolutionNumFull(oResolution, ShowIDIfNumEmpty)
        Else
            sRet = GetResolutionNum(oResolution, ShowIDIfNumEmpty)
        End If
        ' The separator is added only when some number text was produced, unlike
        ' GetResolutionNumShortTitle.
        If Not Empty(sRet) Then sRet = sRet & " : "
        If FullTitle Then
            sRet = sRet & oResolution.Title
        Else
            sRet = sRet & oResolution.ShortTitle
        End If
        Return sRet
    End Function

    Public Function GetResolutionOrigin(ByVal ResolutionID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oRes As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        If oRes Is Nothing Then
            Return NotFoundText
        Else
            ' The result has the form "Department / User name", and each part falls back to
            ' NotFoundText on its own.
            Return GetDepartmentName(oRes.DepartmentID, NotFoundText) & " / " & _
                GetUserName(oRes.InitiatorUserID, NotFoundText)
        End If
    End Function

    Public Function GetResolutionParentDept(ByVal ResolutionID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oRes As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        If oRes Is Nothing Then
            Return NotFoundText
        Else
            Dim oDept As DB_1_0.DepartmentRow = oRes.DepartmentRowByDepartmentResolution
            If oDept Is Nothing Then
                Return NotFoundText
            Else
                ' Only one level up is taken. A department with a parent shows the parent's name,
                ' and a top-level department shows its own.
                If oDept.DepartmentRowParent IsNot Nothing Then
                    oDept = oDept.DepartmentRowParent
                End If
                Return oDept.DepartmentName
            End If
        End If
    End Function

    'Gets a string of comma-separated Projects that are related to this Resolution
    Public Function GetResolutionProjectNames(ByVal ResolutionID As Integer, Optional ByVal Separator As String = ", ") As String
        Dim sRet As String = String.Empty
        ' Projects linked through ResolutionProject are listed in ProjectName order.
        For Each oProj As DB_1_0.ProjectRow In _
                DS.Project.Select(SQLIn("ProjectID", DS.ResolutionProject.Columns("ProjectID"), "ResolutionID=" & ResolutionID), "ProjectName")
            If sRet.Length > 0 Then sRet &= Separator
            sRet &= oProj.ProjectName
        Next
        Return sRet
    End Function

    'Gets a string of comma-separated top level functions related to this resolution
    Public Function GetResolutionFunctionNames(ByVal ResolutionID As Integer, Optional ByVal Separator As String = ", ") As String

        Dim sRet As New StringBuilder
        ' Categories are matched through ResolutionFunction.FunctionID and joined in name order
        ' with a StringBuilder.
        For Each oFunc As DB_1_0.FunctionalCategoryRow In _
                DS.FunctionalCategory.Select(SQLIn("FunctionalCategoryID", DS.ResolutionFunction.Columns("FunctionID"), "ResolutionID=" & ResolutionID), "FunctionalCategoryName")

            If sRet.Length > 0 Then sRet.Append(Separator)
            sRet.Append(oFunc.FunctionalCategoryName)

        Next
        Return sRet.ToString

    End Function

    'Gets a string of comma-separated top level function descriptions related to this resolution
    Public Function GetResolutionFunctionDescriptions(ByVal ResolutionID As Integer, Optional ByVal Separator As String = ", ") As String
        Dim sRet As String = String.Empty
        For Each oFunc As DB_1_0.FunctionalCategoryRow In DS.FunctionalCategory.Select(SQLIn("FunctionalCategoryID", DS.ResolutionFunction.Columns("FunctionID"), "ResolutionID=" & ResolutionID), "FunctionalCategoryName")
            If sRet.Length > 0 Then sRet &= Separator
            ' Each entry falls back to its category name when its Description is null, so no entry
            ' is skipped.
            If Not oFunc.IsDescriptionNull Then
                sRet &= oFunc.Description
            Else
                sRet &= oFunc.FunctionalCategoryName
            End If
        Next
        Return sRet
    End Function

    Public Function GetResolutionRoutingStatus(ByVal ResolutionID As Long) As String
        Dim sRet As String = String.Empty
        Dim oRes As DB_1_0.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        If oRes Is Nothing Then Return String.Empty
        ' Drafts are reported before any stage work.
        If oRes.ResolutionStatusID = LMComp.ResolutionStatus.Draft Then Return "Draft"
        Dim iStage As Integer = GetResolutionCurrentStage(CInt(ResolutionID))
        ' The stage comes from original row versions, but the pending rows here are filtered on
        ' current values, so unsaved status changes affect this list.
        Dim aPendingApprovals As DB_1_0.ResolutionApprovalRow() = _
            DirectCast(DS.ResolutionApproval.Select("ResolutionID=" & ResolutionID & " AND StageNum=" & iStage & _
                " AND ResolutionApprovalStatusID < " & CInt(ResolutionApprovalStatus.Completed)), DB_1_0.ResolutionApprovalRow())
        ' "Completed" needs both a status at or after Adopted and no open approvals in the current
        ' stage. A resolution that is not adopted and has no open approvals returns an empty
        ' string.
        If oRes.ResolutionStatusID >= LMComp.ResolutionStatus.Adopted AndAlso aPendingApprovals.Length = 0 Then
            Return "Completed"
        Else
            'build a comma-separated list of pending approvers and the status of their approval
            For Each oApproval As DB_1_0.ResolutionApprovalRow In aPendingApprovals
                If sRet.Length > 0 Then sRet &= ", "
                ' Each entry has the form "Approver (WorkItemType Status)".
                sRet &= GetResolutionApprovalName(oApproval, "Not Available", False)
                sRet &= " (" & GetWorkItemTypeName(oApproval.WorkItemTypeID, "Unknown") & _
                    " " & GetResolutionApprovalStatusName(oApproval, "Not Available") & ")"
            Next
            Return sRet
        End If
    End Function

    'get the vote result of this resolution in this meeting
    Public Function GetResolutionVoteResultName(ByVal ResolutionID As Long, ByVal MeetingID As Long, Optional ByVal NotFoundText As String = "") As String
        ' The chain is meeting, then its Minutes row, then that minutes' item for the resolution,
        ' then the vote result. A break at any link returns NotFoundText.
        Dim oMtg As DB_1_0.MinutesRow = DirectCast(FindRow(DS.Minutes, "MeetingID=" & MeetingID, Nothing, DataViewRowState.CurrentRows), MinutesRow)
        If oMtg Is Nothing Then Return NotFoundText
        Dim oMI As DB_1_0.MinutesItemRow = _
            DirectCast(FindRow(DS.MinutesItem, "MinutesID=" & oMtg.MinutesID & " and ResolutionID=" & ResolutionID, Nothing, DataViewRowState.CurrentRows), MinutesItemRow)
        If oMI Is Nothing Then Return NotFoundText
        Dim oVR As DB_1_0.VoteResultRow = GetVoteResult(oMI)
        If oVR Is Nothing Then Return NotFoundText
        Return oVR.VoteResultName
    End Function

    'GetResolutionRecipientNames returns a comma-separated list of Recipient full names for a particular Resolution
    Public Function GetResolutionRecipientNames(ByVal ResolutionID As Integer) As String
        Dim sRet As String = String.Empty
        Dim sSort As String = String.Empty
        Dim oRes As DB_1_0.ResolutionRow
        ' Recipients are included when they are listed directly on the resolution.
        Dim sCriteria As String = SQLIn(DS.ResolutionRecipient.Columns("RecipientID"), "ResolutionID=" & ResolutionID)
        oRes = DS.Resolution.FindByResolutionID(ResolutionID)
        ' The category's letter distribution list is OR'd in. DataTable.Select returns each row
        ' once, so a recipient on both lists appears once.
        If oRes IsNot Nothing AndAlso oRes.ResolutionCategoryRow IsNot Nothing AndAlso Not oRes.ResolutionCategoryRow.IsLetterDistributionListIDNull Then
            sCriteria = sCriteria & " OR " & SQLIn(DS.DistributionListRecipient.Columns("RecipientID"), "DistributionListID=" & oRes.ResolutionCategoryRow.LetterDistributionListID)
        End If
        ' Names are ordered by last name and then first name.
        For Each oRecipient As DB_1_0.RecipientRow In DS.Recipient.Select(sCriteria, "LastName, FirstName")
            If sRet.Length > 0 Then sRet &= ", "
            sRet &= Me.GetRecipientFullName(oRecipient)
        Next
        Return sRet
    End Function

    Public Function GetResolutionSkippedStepsCSV(ByVal ResolutionID As String) As String
        Dim sbSteps As New StringBuilder
        ' Skipped steps are gathered in StageNum order.
        For Each row As DB_1_0.ResolutionApprovalRow In DS.ResolutionApproval.Select("ResolutionID=" & ResolutionID & " AND ResolutionApprovalStatusID=" & CInt(ResolutionApprovalStatus.Skipped), "StageNum")
            sbSteps.Append("#" & row.StageNum & " " & GetResolutionApprovalName(row, "Not Available", False) & "; ")
        Next
        ' Each step is written as "#stage name; ". Trim followed by TrimEnd removes the final
        ' separator, so skipped stages 2 and 4 give "#2 A; #4 B".
        Return sbSteps.ToString.Trim.TrimEnd(";"c)
    End Function

End Class
