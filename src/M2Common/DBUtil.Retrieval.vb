Option Compare Text
Imports System.Web.HttpContext
Imports M2Common.Data.DBUtil_CommonConstantsAndEnumerations

Partial Public Class DBUtil


#Region "Fields"

#End Region


#Region "Resolution retrieval functions"

    ''' <summary>
    ''' Shared routine to get the array of sponsor names for a given resolution.
    ''' </summary>
    ''' <param name="ResolutionID">The ID of the resolution to get the sponsors from.</param>
    ''' <param name="oDummy">A dummy Boolean parameter to H@CK in a way to let VB.net accept the one </param>
    ''' <param name="Condense">An option that specifies whether to list just the surnames for
    ''' multiple sponsors or to actually list the full name.</param>
    ''' <param name="MeetingGroupID">The ID of the department in which the resolution was submitted for title retrieval.
    ''' If 0 is passed the student will first search for the resolution's MeetingGroupID so this parameter does not need to be passed in.</param>
    ''' <returns>An array of strings containing the sponsor names for the given resolution.</returns>
    Public Function GetResolutionSponsorNames(ByVal ResolutionID As Long, ByVal oDummy As Boolean,
            Optional ByVal Condense As NameCondenseOption = NameCondenseOption.Auto,
            Optional ByVal MeetingGroupID As Long = 0, Optional ByVal MeetingID As Long = 0) As String()

        ' If a MeetingGroupID wasn't passed in, search for it... first through the meeting (if it was passed in)
        If MeetingGroupID = 0 AndAlso MeetingID <> 0 Then
            ' The meeting's DepartmentID serves as the group ID. The resolution's own
            ' MeetingGroupID is only consulted if this still leaves 0.
            MeetingGroupID = Util.FindInteger(DS.Meeting, "DepartmentID", "MeetingID=" & MeetingID)
        End If

        ' Second through the resolution itself.
        If MeetingGroupID = 0 Then
            ' The default of 0 keeps a missing resolution from failing here. Titles are then
            ' looked up with no department.
            MeetingGroupID = CLng(Util.FindValue(DS.Resolution, "MeetingGroupID", "ResolutionID=" & ResolutionID, Nothing, DataViewRowState.CurrentRows, 0))
        End If

        ' Retrieve an array of sponsor IDs in the correct sort order for a given resolution.
        Dim list As New List(Of String)
        ' Rows come back ordered by the Sort column, and that order is kept in the returned names.
        ' The cast works because a typed table builds its Select result as an array of its typed
        ' row.
        Dim sponsors() As DB.ResolutionSponsorRow = _
            CType(DS.ResolutionSponsor.Select("ResolutionID = " & ResolutionID, "Sort"), DB.ResolutionSponsorRow())
        For Each oResSponsor As DB.ResolutionSponsorRow In sponsors
            ' The user comes through the sponsor-to-user relation and is Nothing when that user is
            ' not loaded. The placeholder keeps one entry per sponsor row, so the array length
            ' always equals the sponsor count.
            Dim oUser As DB.UserAccountRow = oResSponsor.UserAccountRow
            If oUser Is Nothing Then
                list.Add("Unknown User (" & oResSponsor.UserID & ")")
            Else
                ' With Auto, the form depends on how many sponsor rows there are. One sponsor gets
                ' the formal name (title plus full name), two get title plus last name, and three
                ' or more get the last name only. The count includes sponsors whose user row is
                ' missing.
                If Condense = NameCondenseOption.FullNameTitle Then
                    list.Add(GetUserFullNameTitle(oResSponsor.UserID, MeetingGroupID, MeetingID))
                ElseIf Condense = NameCondenseOption.Never OrElse _
                        ((Condense = NameCondenseOption.Auto) AndAlso (sponsors.Length = 1)) Then
                    list.Add(GetUserFormalName(oResSponsor.UserID, MeetingGroupID, MeetingID))
                ElseIf Condense = NameCondenseOption.TitleLastName OrElse _
                        (Condense = NameCondenseOption.Auto AndAlso sponsors.Length = 2) Then
                    list.Add(GetUserTitleLastName(oResSponsor.UserID, MeetingGroupID, MeetingID))
                Else
                    ' This branch is reached by Auto with three or more sponsors and by any
                    ' Condense value not tested above.
                    list.Add(oUser.LastName)
                End If
            End If
        Next
        Return list.ToArray
    End Function

    Public Function GetResolutionSponsorNames(ByVal ResolutionID As Long,
            Optional ByVal Separator As String = ", ",
            Optional ByVal Condense As NameCondenseOption = NameCondenseOption.Auto,
            Optional ByVal MeetingGroupID As Long = 0, Optional ByVal MeetingID As Long = 0) As String
        Dim sNames As String = String.Empty
        ' Passing the Boolean picks the array-returning overload instead of this one. Its value is
        ' not read.
        Dim sNameList() As String = GetResolutionSponsorNames(ResolutionID, True, Condense, MeetingGroupID, MeetingID)
        For Each sName As String In sNameList
            sNames &= sName & Separator
        Next
        ' The trailing separator is cut after the last name. For example, "Smith" and "Jones" give
        ' "Smith, Jones" with the default separator. With no sponsors the result is an empty string.
        If sNameList.Length = 0 Then Return String.Empty
        Return sNames.Substring(0, sNames.Length - Len(Separator))
    End Function

    ''' <summary>
    ''' Shared function that searches for a pending resolution lock on thje resolution.
    ''' </summary>
    ''' <param name="ResolutionID">The ID of the resolution to examine.</param>
    ''' <returns>Boolean - true if a proposed removal has been made, false otherwise.</returns>
    Public Function HasPendingLock(ByVal ResolutionID As Integer) As Boolean
        ' A lock counts as pending only when ClerkLocked has a value in the Current version and
        ' was null in the Original version, meaning it was set in memory since the last
        ' AcceptChanges. An Unchanged row with a lock set returns False, because its Original
        ' value equals its Current value.
        Dim oResolution As DB.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        If oResolution Is Nothing Then
            HasPendingLock = False
        ElseIf Not oResolution.HasVersion(DataRowVersion.Original) _
                OrElse Not oResolution.HasVersion(DataRowVersion.Current) Then
            ' If no original version, this was ROLLED back. If no current
            ' version, this was COMMITTED.  In both cases, it's not a pending lock.
            HasPendingLock = False
        ElseIf oResolution.IsClerkLockedNull() Then
            ' With no lock in the current value there is nothing to be pending, whatever the
            ' Original version held. This check must run after the version tests, because the
            ' final comparison reads the Original version.
            HasPendingLock = False
        Else
            ' State is Modified or Unchanged.
            HasPendingLock = Convert.IsDBNull(oResolution("ClerkLocked", DataRowVersion.Original))
        End If
    End Function

    ''' <summary>
    ''' Shared function to get the name corresponding to a given resolution status ID
    ''' </summary>
    ''' <param name="ResolutionStatusID">The resolution status ID to look for.</param>
    ''' <returns>String - the name of the ResolutionStatus with that ID, or "Unknown" if there is no matching status.</returns>
    Public Function GetResolutionStatusName(ByVal ResolutionStatusID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        ' CType to Byte throws an OverflowException for IDs outside 0–255, instead of returning
        ' NotFoundText.
        Dim oResStatus As DB.ResolutionStatusRow = DS.ResolutionStatus.FindByResolutionStatusID(CType(ResolutionStatusID, Byte))
        If oResStatus Is Nothing Then Return NotFoundText
        Return oResStatus.ResolutionStatusName
    End Function

    ''' <summary>
    ''' Shared function for retrieving the title of a resolution beased upon the resolution ID
    ''' </summary>
    ''' <param name="ResolutionID">Current Resolution ID</param>
    ''' <returns>(String) Current Resolution's title</returns>
    Public Function GetResolutionTitle(ByVal ResolutionID As Long) As String
        Dim Res As DB.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        ' A missing resolution shows its ID as text rather than an empty title.
        If Res Is Nothing Then Return CStr(ResolutionID)
        Return Res.Title
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the resolution type and number.
    ''' </summary>
    ''' <param name="ResolutionID">The ID of the resolution identifier to retrieve.</param>
    ''' <param name="fIsPubliclyVisible">True if this information is being display to the public.</param>
    Public Function GetResolutionTypeAndNum(ByVal ResolutionID As Long, ByVal fIsPubliclyVisible As Boolean) As String
        Dim Res As DB.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        ' A missing resolution shows its ID as text.
        If Res Is Nothing Then Return CStr(ResolutionID)
        Return GetResolutionTypeAndNum(Res, fIsPubliclyVisible)
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the resolution type and number.
    ''' </summary>
    ''' <param name="oResolution">The resolution row to get the number from.</param>
    ''' <param name="fIsPubliclyVisible">True if this information is being display to the public.</param>
    Public Function GetResolutionTypeAndNum(ByVal oResolution As DB.ResolutionRow, ByVal fIsPubliclyVisible As Boolean) As String
        ' The row overload returns an empty string for Nothing, unlike the ID overload.
        If oResolution Is Nothing Then Return String.Empty
        Return GetLegiFileTypeName(oResolution, "Legislative File") & " " & GetResolutionNum(oResolution, fIsPubliclyVisible)
    End Function

    ''' <summary>
    ''' Shared routine to get the name of the meeting segment in which the resolution is placed.
    ''' </summary>
    ''' <param name="Res">The resolution.</param>
    ''' <param name="MeetingID">The ID of the meeting to look for.</param>
    ''' <returns>String - the name of the meeting segment</returns>
    Public Function GetResolutionPlacement(ByVal Res As DB.ResolutionRow, ByVal MeetingID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim oApproval As DB.ResolutionApprovalRow
        ' Res must not be Nothing, because its ResolutionID is read before any check.
        oApproval = GetResolutionApproval(Res.ResolutionID, MeetingID)
        If oApproval Is Nothing Then Return NotFoundText
        ' A null segment ID and a segment row that is not loaded both fall back to NotFoundText.
        If oApproval.IsMeetingSegmentIDNull OrElse _
                oApproval.MeetingSegmentRow Is Nothing Then Return NotFoundText
        Return oApproval.MeetingSegmentRow.MeetingSegmentName
    End Function
    ''' <summary>
    ''' Shared routine to get the name of the meeting segment in which the resolution is placed.
    ''' </summary>
    ''' <param name="ResolutionID">The ID of the resolution.</param>
    ''' <param name="NotFoundText">The text to return if there is no resolution placement</param>
    ''' <returns>String - the name of the meeting segment</returns>
    Public Function GetResolutionPlacement(ByVal ResolutionID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim Res As DB.ResolutionRow = DS.Resolution.FindByResolutionID(ResolutionID)
        ' Placement is looked up in the resolution's own meeting. Without one, NotFoundText is
        ' returned.
        If Res Is Nothing OrElse Res.IsMeetingIDNull Then Return NotFoundText
        Return GetResolutionPlacement(Res, Res.MeetingID, NotFoundText)
    End Function
#End Region

#Region "Snapshot retrieval functions"

    Public Function GetSnapshotItemMeeting(ByVal oSnapshotUsage As DB.SnapshotUsageRow) As DB.MeetingRow
        ' Get the meeting for this snapshot item by means of the agendaitem/minutesitem.
        If Not oSnapshotUsage.IsAgendaItemIDNull Then
            ' The referenced agenda item must be loaded, because a Nothing result from
            ' FindByAgendaItemID is dereferenced. When both item IDs are set, the agenda item
            ' wins.
            Return DS.AgendaItem.FindByAgendaItemID(oSnapshotUsage.AgendaItemID).AgendaRow.MeetingRow
        ElseIf Not oSnapshotUsage.IsMinutesItemIDNull Then
            ' The referenced minutes item must be loaded. The meeting is reached through the
            ' MeetingMinutes relation.
            Return DS.MinutesItem.FindByMinutesItemID(oSnapshotUsage.MinutesItemID).MinutesRow.MeetingRowByMeetingMinutes
        Else
            Return Nothing
        End If
    End Function
#End Region

#Region "SecurityLockout retrieval functions"

    ''' <summary>
    ''' Shared routine to get the SecurityLockOutDesc corresponding to a given SecurityLockOut ID
    ''' </summary>
    ''' <param name="SecurityLockOutID">The SecurityLockOut ID to look for</param>
    ''' <returns>Name of SecurityLockOut, or "Security Violation" if there is no matching SecurityLockOut.</returns>
    Public Function GetSecurityLockOutIDDesc(ByVal SecurityLockOutID As Integer, Optional ByVal NotFoundText As String = "Security Violation") As String
        Dim oSecurityLockOut As DB.SecurityLockOutRow = DS.SecurityLockOut.FindBySecurityLockOutID(SecurityLockOutID)
        If oSecurityLockOut Is Nothing Then Return NotFoundText
        Return oSecurityLockOut.SecurityLockOutDesc
    End Function

#End Region

#Region "Transcript retrieval functions"

    Public Function GetTranscriptFromMediaEventID(ByVal MediaEventID As Integer) As DB.TranscriptRow
        ' This returns Nothing unless the MediaEvent row itself is loaded. GetTranscriptFromEvent
        ' queries Transcript by the ID directly and does not need that row.
        Return GetTranscript(DS.MediaEvent.FindByMediaEventID(MediaEventID))
    End Function

    Public Function GetTranscriptFromMeeting(ByVal MeetingID As Integer) As DB.TranscriptRow
        ' Only current rows are searched, so deleted transcripts are ignored.
        Return CType(Util.FindRow(DS.Transcript, _
                "MeetingID=" & MeetingID, Nothing, DataViewRowState.CurrentRows), DB.TranscriptRow)
    End Function

    Public Function GetTranscriptFromEvent(ByVal MediaEventID As Integer) As DB.TranscriptRow
        Return CType(Util.FindRow(DS.Transcript, _
                "MediaEventID=" & MediaEventID, Nothing, DataViewRowState.CurrentRows), DB.TranscriptRow)
    End Function

    Public Function GetTranscriptFromMediaID(ByVal MediaID As Integer) As DB.TranscriptRow
        Return GetTranscript(DS.Media.FindByMediaID(MediaID))
    End Function

    Public Function GetTranscript(ByVal oMediaEvent As DB.MediaEventRow) As DB.TranscriptRow
        If oMediaEvent Is Nothing Then Return Nothing
        Return CType(Util.FindRow(DS.Transcript, _
                "MediaEventID=" & oMediaEvent.MediaEventID, Nothing, DataViewRowState.CurrentRows), DB.TranscriptRow)
    End Function

    Public Function GetTranscript(ByVal oMedia As DB.MediaRow) As DB.TranscriptRow
        If oMedia Is Nothing Then Return Nothing
        ' A meeting ID takes precedence over a media event ID. With neither set, the result is
        ' Nothing.
        If Not oMedia.IsMeetingIDNull Then
            Return CType(Util.FindRow(DS.Transcript, _
                    "MeetingID=" & oMedia.MeetingID, Nothing, DataViewRowState.CurrentRows), DB.TranscriptRow)
        ElseIf Not oMedia.IsMediaEventIDNull Then
            Return CType(Util.FindRow(DS.Transcript, _
                    "MediaEventID=" & oMedia.MediaEventID, Nothing, DataViewRowState.CurrentRows), DB.TranscriptRow)
        End If
        Return Nothing
    End Function

#End Region

#Region "Tag retrieval functions"

    ''' <summary>
    ''' Shared routine to get the description of the Tag corresponding to a given tag ID
    ''' </summary>
    ''' <param name="TagID">The tag ID to look for</param>
    ''' <returns>String - the Description of the Tag with that ID, or NotFoundText if there is no matching tag.</returns>
    Public Function GetTagDescription(ByVal TagID As Integer, Optional ByVal IncludeName As Boolean = False, Optional ByVal NotFoundText As String = "") As String
        ' CType to Short throws an OverflowException for IDs outside -32768 to 32767.
        Dim oTag As DB.TagRow = DS.Tag.FindByTagID(CType(TagID, Short))
        If oTag Is Nothing Then Return NotFoundText
        ' A null description returns the bare name even when IncludeName is False, so the name is
        ' never missing from the text.
        If oTag.IsDescriptionNull Then Return oTag.TagName
        ' With IncludeName, a tag named "Budget" with description "Annual items" gives "Budget :
        ' Annual items".
        Return IIf(IncludeName, oTag.TagName & " : ", String.Empty) & oTag.Description
    End Function

    ''' <summary>
    ''' Shared routine to get the name of the Tag corresponding to a given tag ID
    ''' </summary>
    ''' <param name="TagID">The tag ID to look for</param>
    ''' <returns>String - the Name of the Tag with that ID, or NotFoundText if there is no matching tag.</returns>
    Public Function GetTagName(ByVal TagID As Integer, Optional ByVal NotFoundText As String = "") As String
        ' CType to Short throws an OverflowException for IDs outside -32768 to 32767.
        Dim oTag As DB.TagRow = DS.Tag.FindByTagID(CType(TagID, Short))
        If oTag Is Nothing Then Return NotFoundText
        Return oTag.TagName
    End Function

#End Region

#Region "TaidenMic retrieval functions"

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given TaidenMic and the name of the user assigned to it if any.
    ''' The MicNumber will be followed by " - " and then the user's name (or the description if there is no user)
    ''' </summary>
    ''' <param name="TaidenMicID">The ID of the TaidenMic to look for.</param>
    ''' <returns>String - the mic number and name of the given TaidenMic</returns>
    Public Function GetTaidenMicName(ByVal TaidenMicID As Integer, Optional ByVal IncludeMicNum As Boolean = True, Optional ByVal NotFoundText As String = "") As String
        Dim strName As String = String.Empty
        Dim oTaidenMic As DB.TaidenMicRow = DS.TaidenMic.FindByTaidenMicID(TaidenMicID)
        ' The mic row must exist, because it is dereferenced without a check. NotFoundText only
        ' covers a missing user or description.
        If Not oTaidenMic.IsUserIDNull Then
            ' A user ID with no loaded user row yields NotFoundText from GetUserFullName.
            strName = GetUserFullName(oTaidenMic.UserID, NotFoundText)
        ElseIf Not oTaidenMic.IsDescriptionNull Then
            strName = oTaidenMic.Description
        Else
            strName = NotFoundText
        End If
        ' Mic 12 assigned to a user gives "12 - First Last". If the name is blank or only spaces,
        ' just "12" is returned, with no dash.
        If IncludeMicNum Then strName = oTaidenMic.TaidenMicNum & IIf(strName.Trim.Length > 0, " - ", "") & strName
        Return strName
    End Function

#End Region

#Region "Task retrieval functions"

    ''' <summary>
    ''' Shared routine to determine whether or not a task is assigned a user.
    ''' </summary>
    ''' <param name="iTaskID">The TaskID for lookup.</param>
    ''' <param name="iUserID">The UserID for lookup.</param>
    ''' <returns>True - if the task has been assigned the user.
    ''' False - if the task is not assigned to the user.</returns>
    Public Function IsTaskAssigned(ByVal iTaskID As Long, ByVal iUserID As Long) As Boolean
        ' Select with only a filter searches current rows, so deleted assignments do not count.
        Return DS.TaskAssignment.Select("TaskID=" & iTaskID & " AND UserID=" & iUserID).Length > 0
    End Function

    ''' <summary>
    ''' Shared routine to get the list of users assigned to this task.
    ''' </summary>
    ''' <param name="oTask">The Task to check task assignments for.</param>
    ''' <returns>A string representing the CSV list of users assigned to this task.</returns>
    Public Function GetTaskUsersCSV(ByVal oTask As DB.TaskRow) As String
        Dim RetVal As String = String.Empty
        For Each oTaskAssignment As DB.TaskAssignmentRow In DS.TaskAssignment.Select("TaskID=" & oTask.TaskID)
            If oTaskAssignment.RowState <> DataRowState.Deleted Then
                If RetVal.Length > 0 Then RetVal &= ", "
                ' Every assigned user must be loaded, because a Nothing result from FindByUserID
                ' is dereferenced. For example, two assignments give "userA, userB".
                RetVal &= DS.UserAccount.FindByUserID(oTaskAssignment.UserID).UserName
            End If
        Next
        Return RetVal
    End Function

    ''' <summary>
    ''' Shared routine to get the name of the TaskStatus corresponding to a given TaskStatus ID
    ''' </summary>
    ''' <param name="TaskStatusID">The TaskStatus ID to look for</param>
    ''' <returns>String - the name of the TaskStatus with that ID, or "Unknown" if there is no matching TaskStatus.</returns>
    Public Function GetTaskStatusName(ByVal TaskStatusID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        ' CType to Byte throws an OverflowException for IDs outside 0–255, instead of returning
        ' NotFoundText.
        Dim oTaskStatus As DB.TaskStatusRow = DS.TaskStatus.FindByTaskStatusID(CType(TaskStatusID, Byte))
        If oTaskStatus Is Nothing Then Return NotFoundText
        Return oTaskStatus.TaskStatusName
    End Function

    ''' <summary>
    ''' Shared routine to get the name of the TaskPriority corresponding to a given TaskPriority ID
    ''' </summary>
    ''' <param name="TaskPriorityID">The TaskPriority ID to look for</param>
    ''' <returns>String - the name of the TaskPriority with that ID, or "Unknown" if there is no matching TaskPriority.</returns>
    Public Function GetTaskPriorityName(ByVal TaskPriorityID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        ' CType to Byte throws an OverflowException for IDs outside 0–255, instead of returning
        ' NotFoundText.
        Dim oTaskPriority As DB.TaskPriorityRow = DS.TaskPriority.FindByTaskPriorityID(CType(TaskPriorityID, Byte))
        If oTaskPriority Is Nothing Then Return NotFoundText
        Return oTaskPriority.TaskPriorityName
    End Function
#End Region

#Region "Template retrieval functions"

    Public Function GetTemplateDocRevision(ByVal oHistory As DB.HistoryRow) As DB.DocRevisionRow
        ' A revision is found only when its ValidThrough equals the history entry's Created time
        ' exactly, as formatted by Util.SQLDateTime.
        Return CType(Util.FindRow(DS.DocRevision, _
            "TemplateID=" & oHistory.TemplateID & " AND ValidThrough=" & Util.SQLDateTime(oHistory.Created), _
            Nothing, DataViewRowState.CurrentRows), DB.DocRevisionRow)
    End Function

    ''' <summary>
    ''' Shared routine to get the name of the Template corresponding to a given template ID
    ''' </summary>
    ''' <param name="TemplateID">The Template ID to look for</param>
    ''' <returns>String - the name of the template with that ID, or "Unknown" if there is no matching template.</returns>
    Public Function GetTemplateName(ByVal TemplateID As Integer, Optional ByVal NotFoundText As String = "Unknown", Optional ByVal FormatForMenu As Boolean = False) As String
        Dim oTemplate As DB.TemplateRow = DS.Template.FindByTemplateID(TemplateID)
        If oTemplate Is Nothing Then Return NotFoundText
        ' If formatting for menu, double the "&" characters so they show as a "&" on the menu
        If FormatForMenu Then
            ' For example, "Agenda & Minutes" becomes "Agenda && Minutes".
            Return oTemplate.TemplateName.Replace("&", "&&")
        End If
        Return oTemplate.TemplateName
    End Function

    ''' <summary>
    ''' Shared routine to get the list of templates this class of template can be inserted within.
    ''' </summary>
    ''' <param name="iType">The type of template.</param>
    ''' <param name="sFilter">The filter to apply for template selection</param>
    ''' <returns>An array of template rows to use.</returns>
    Public Function GetTemplatesByType(ByVal iType As TemplateType, ByVal sFilter As String) As DB.TemplateRow()
        ' sFilter is wrapped in parentheses so that any OR inside it cannot escape the AND, and it
        ' must be a valid DataColumn expression. A template qualifies by its own type, or by
        ' appearing in TemplateUsage under that type.
        Return CType(DS.Template.Select("(" & sFilter & ") AND " & _
                                "(TemplateTypeID = " & iType & " OR " & _
                                Util.SQLIn("TemplateID", DS.TemplateUsage.TemplateIDColumn, _
                                    "TemplateTypeID=" & iType) _
                                & ")"), _
                            DB.TemplateRow())
    End Function
#End Region

#Region "Template Set shared functions"

    ''' <summary>
    ''' Shared function to get the template set ID for a given meeting by way of its meeting type.
    ''' </summary>
    ''' <param name="Meeting">The meeting to start at.</param>
    ''' <returns>Integer -- a number representing the templateSetID to use.</returns>
    Public Function GetTemplateSetID(ByVal Meeting As DB.MeetingRow, Optional ByVal DefaultSet As DefaultTemplateSets = DefaultTemplateSets.Default) As Integer
        ' A missing meeting falls back to the numeric value of DefaultSet.
        If Meeting Is Nothing Then Return CType(DefaultSet, Integer)
        Return GetTemplateSetID(Meeting.MeetingTypeID, DefaultSet)
    End Function

    ''' <summary>
    ''' Shared function to get the template set ID for a given meeting type, or the departments
    ''' template set if none has been specified for the given type.
    ''' </summary>
    ''' <returns>Integer -- The ID for this template set (if it can be found), or the dfefault if it can't.</returns>
    Public Function GetTemplateSetID(ByVal MeetingTypeID As Integer, Optional ByVal DefaultSet As DefaultTemplateSets = DefaultTemplateSets.Default) As Integer
        Dim mtRow As DB.MeetingTypeRow = DS.MeetingType.FindByMeetingTypeID(MeetingTypeID)
        If mtRow Is Nothing Then Return CType(DefaultSet, Integer)
        ' The meeting type's own set wins. Otherwise the set comes from the department named by
        ' the type's MeetingGroupID, and failing that, DefaultSet.
        If Not mtRow.IsTemplateSetIDNull Then Return mtRow.TemplateSetID
        Return Util.FindInteger(DS.Department, "TemplateSetID", "DepartmentID=" & mtRow.MeetingGroupID, "", CType(DefaultSet, Integer))
    End Function

    ''' <summary>
    ''' Shared function to get the template set for a given Meeting type, or the departments
    ''' template set if none has been specified for the Meeting type.
    ''' </summary>
    ''' <returns>TemplateSetRow -- The set row if one was found or the default if it can't be found</returns>
    Public Function GetTemplateSet(ByVal MeetingTypeID As Integer, Optional ByVal DefaultSet As DefaultTemplateSets = DefaultTemplateSets.Default) As DB.TemplateSetRow
        Dim nID As Integer = GetTemplateSetID(MeetingTypeID, DefaultSet)
        ' This can return Nothing if the resolved ID, including a default, has no loaded
        ' TemplateSet row.
        Return DS.TemplateSet.FindByTemplateSetID(nID)
    End Function

    ''' <summary>
    ''' Shared function to get a string array containing all of the report names associated
    ''' with a given template.
    ''' </summary>
    ''' <param name="TemplateID">The template ID to search for.</param>
    ''' <returns>A string array containing all of the report names associated with that template.</returns>
    Public Function GetTemplateReportNames(ByVal TemplateID As Integer) As String()
        ' Initialize our return value
        Dim reports As New List(Of String)
        ' Search the templatereports and check each report name that is not null
        For Each oReports As DB.TemplateUsageRow In DS.TemplateUsage.Select( _
                "ReportName IS NOT Null AND (" & TemplateID & " = 0 OR TemplateID = " & TemplateID & ")")
            ' List.Contains uses the default case-sensitive string comparison, not Option Compare
            ' Text. Names differing only in case are therefore both kept. The first-seen order is
            ' preserved.
            If Not reports.Contains(oReports.ReportName) Then reports.Add(oReports.ReportName)
        Next
        ' Return saving the array.
        Return reports.ToArray
    End Function

    ''' <summary>
    ''' Shared function to get the template set item for a given doc type and template type
    ''' </summary>
    ''' <param name="TemplateSetID">The ID of the template set to look within.</param>
    ''' <param name="DocType">The doctype to look for.</param>
    ''' <param name="TemplateType">The templatetype to look for.</param>
    ''' <returns>DB.TemplateSetItemRow - the set item if it can be found, otherwise nothing.</returns>
    Public Function GetTemplateSetItem(ByVal TemplateSetID As Integer, ByVal DocType As TemplateSetDocType, ByVal TemplateType As TemplateType, Optional ByVal LegiFileType As Integer = 0) As DB.TemplateSetItemRow
        ' The search stops at the first match, in this order. First, the given doc type, the
        ' accepted template types and the exact LegiFileType. Next, for header types only,
        ' template type 135 in this doc type, then in doc type 10. If LegiFileType is non-zero,
        ' the same doc type with a null LegiFileType. Then doc type 10 with the exact
        ' LegiFileType, and finally doc type 10 with a null LegiFileType. Every step stays inside
        ' the given TemplateSetID. A LegiFileType of 0 means the row's LegiFileTypeID must be
        ' null, not that any value matches. If every step fails, the result is Nothing.
        Dim setItem As DB.TemplateSetItemRow
        Dim qryLetterTemplateType As String
        ' For the two letter doc types combined with an insert template type, rows of type 135 are
        ' accepted alongside the requested type. This widened filter is reused by every later step
        ' except the header steps.
        If ((DocType = TemplateSetDocType.LettersLegalNotices) Or (DocType = TemplateSetDocType.LettersLegiFiles)) _
                And ((TemplateType = TemplateType.InsertLegislativeFile) Or (TemplateType = TemplateType.InsertLegalNotice)) Then
            ' See if there is a blank template insert for this type in addition to the full letter for this type
            qryLetterTemplateType = "(TemplateTypeID=" & TemplateType & " OR TemplateTypeID=" & 135 & ")"
        Else
            qryLetterTemplateType = "(TemplateTypeID=" & TemplateType & ")"
        End If
        ' Search for the item  of this type in the given template set
        setItem = CType(Util.FindRow(DS.TemplateSetItem, _
                "TemplateSetID=" & TemplateSetID & " AND TemplateSetDocTypeID=" & DocType & " AND " & _
                qryLetterTemplateType & _
                IIf(LegiFileType = 0, " AND LegiFileTypeID IS NULL", " AND LegiFileTypeID=" & LegiFileType), _
                Nothing, DataViewRowState.CurrentRows), DB.TemplateSetItemRow)
        If (setItem Is Nothing) And (TemplateType = TemplateType.HeaderAgenda Or TemplateType = TemplateType.HeaderMinutes Or TemplateType = TemplateType.HeaderLetter) Then
            ' If we still haven't found it and the template type is a Header, then
            ' search for the item with template type 135 in the given template set.
            setItem = CType(Util.FindRow(DS.TemplateSetItem, _
                    "TemplateSetID=" & TemplateSetID & " AND TemplateSetDocTypeID=" & DocType & " AND " & _
                    "TemplateTypeID=" & 135 & _
                    IIf(LegiFileType = 0, " AND LegiFileTypeID IS NULL", " AND LegiFileTypeID=" & LegiFileType), _
                    Nothing, DataViewRowState.CurrentRows), DB.TemplateSetItemRow)
            If setItem Is Nothing Then
                ' This last header step has no LegiFileTypeID condition at all, so a doc type 10
                ' row with any LegiFileType, or none, can match.
                setItem = CType(Util.FindRow(DS.TemplateSetItem, _
                        "TemplateSetID=" & TemplateSetID & " AND TemplateSetDocTypeID=" & 10 & " AND " & _
                        "TemplateTypeID=" & 135, Nothing, DataViewRowState.CurrentRows), DB.TemplateSetItemRow)
            End If
        End If
        If (setItem Is Nothing) AndAlso (LegiFileType <> 0) Then
            ' If we still didn't successfully find it and we were looking for a specific type of content (LegiFileType)
            ' search for the item with no LegiFileType.
            setItem = CType(Util.FindRow(DS.TemplateSetItem, _
                    "TemplateSetID=" & TemplateSetID & " AND TemplateSetDocTypeID=" & DocType & " AND " & qryLetterTemplateType & _
                    " AND LegiFileTypeID IS NULL", Nothing, DataViewRowState.CurrentRows), DB.TemplateSetItemRow)
        End If
        If setItem Is Nothing Then
            ' If this is still Nothing, look for the standard DocType with the given TemplateType.
            setItem = CType(Util.FindRow(DS.TemplateSetItem, _
                    "TemplateSetID=" & TemplateSetID & " AND TemplateSetDocTypeID=" & 10 & " AND " & _
                    qryLetterTemplateType & IIf(LegiFileType = 0, " AND LegiFileTypeID IS NULL", " AND LegiFileTypeID=" & LegiFileType), _
                    Nothing, DataViewRowState.CurrentRows), DB.TemplateSetItemRow)
        End If
        If (setItem Is Nothing) AndAlso (LegiFileType <> 0) Then
            ' If we still didn't successfully find it and we were looking for a specific type of content (LegiFileType)
            ' search for the item with no LegiFileType.
            setItem = CType(Util.FindRow(DS.TemplateSetItem, _
                    "TemplateSetID=" & TemplateSetID & " AND TemplateSetDocTypeID=" & 10 & " AND " & qryLetterTemplateType & _
                    " AND LegiFileTypeID IS NULL", Nothing, DataViewRowState.CurrentRows), DB.TemplateSetItemRow)
        End If
        Return setItem
    End Function
#End Region

#Region "User retrieval functions"

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the user's connection information:
    '''   the IP address followed by the source address, depending on its kind.
    ''' </summary>
    ''' <param name="UserConnectionID">The ID of the UserConnectionID to look for.</param>
    ''' <param name="NotFoundText">The text to return if the user cannot be found.</param>
    ''' <returns>String - a string containing the UserConnection information.</returns>
    Public Function GetUserConnectionIPAndSource(ByVal UserConnectionID As Long, Optional ByVal NotFoundText As String = "Unkown") As String
        Dim oUser As DB.UserConnectionRow = DS.UserConnection.FindByUserConnectionID(UserConnectionID)
        If oUser Is Nothing Then Return NotFoundText
        Dim sData As String = oUser.IPAddress
        If Not oUser.IsSourceAddressNull AndAlso Not Util.IsEmpty(oUser.SourceAddress) Then
            Select Case oUser.SourceAddress.Substring(0, 1)
                Case "M" : sData &= "  (" & Util.FormatMACAddress(oUser.SourceAddress.Substring(2)).ToUpper & ")"
                Case "I" : sData &= "  (" & oUser.SourceAddress.Substring(2) & ")"
                Case "N" : sData &= "  (" & oUser.SourceAddress.Substring(2) & ")"
            End Select
        End If
        Return sData
    End Function

    ''' <summary>
    ''' Shared routine to get the UserName corresponding to a given user ID
    ''' </summary>
    ''' <param name="UserID">The UserID to look for</param>
    ''' <returns>String - the name of the User with that ID, or "Unknown" if there is no matching user.</returns>
    Public Function GetUserName(ByVal UserID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing Then Return NotFoundText
        Return oUser.UserName
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's title and name.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <param name="NotFoundText">The text to return if the user cannot be found</param>
    ''' <returns>String - the title, first name, and last name of the given user</returns>
    ''' <remarks>For this function to return a department title, a department ID must be passed in </remarks>
    Public Function GetUserFormalName(ByVal UserID As Integer, ByVal DepartmentID As Integer, ByVal MeetingID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing Then Return NotFoundText

        'Include the title in the return value if it exists 
        Dim sTitle As String = GetUserTitle(UserID, DepartmentID, MeetingID)
        If sTitle Is Nothing Then
            Return GetUserFullName(oUser, "Unknown")
        Else
            ' For example, the title "Dr." gives "Dr. First Last".
            Return sTitle & " " & GetUserFullName(oUser, "Unknown")
        End If
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's name with the
    ''' user's title, if any, appended.  This is for use in formatting text that needs
    ''' the users title at the end.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for</param>
    ''' <returns>String - the first name and last name of the given user</returns>
    ''' <param name="NotFoundText">The text to return if the user cannot be found</param>
    Public Function GetUserFullNameTitle(ByVal UserID As Integer, ByVal DepartmentID As Integer, ByVal MeetingID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String

        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing Then Return NotFoundText

        ' Include the title in the return value if it exists 
        Dim sTitle As String = GetUserTitle(UserID, DepartmentID, MeetingID)

        If sTitle Is Nothing Then
            Return GetUserFullName(oUser, "Unknown")
        Else
            ' For example, the title "Chair" gives "First Last, Chair".
            Return GetUserFullName(oUser, "Unknown") & ", " & sTitle
        End If
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the last name of the given user.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <param name="NotFoundText">The text to return if the user cannot be found</param>
    ''' <returns>String - the LastName of the given user is returned. </returns>
    Public Function GetUserLastName(ByVal UserID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing Then Return NotFoundText
        Return oUser.LastName
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's first and last name.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <returns>String - the first and last name of the given user</returns>
    Public Function GetUserFullName(ByVal UserID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        Return GetUserFullName(oUser, NotFoundText)
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's first and last name.
    ''' </summary>
    ''' <param name="oUser">The useraccount to get the name for</param>
    ''' <returns>String - the first and last name of the given user</returns>
    Public Function GetUserFullName(ByVal oUser As DB.UserAccountRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oUser Is Nothing Then Return NotFoundText
        If oUser.IsMiddleNameNull Then
            Return oUser.FirstName & " " & oUser.LastName
        Else
            Return oUser.FirstName & " " & oUser.MiddleName & " " & oUser.LastName
        End If
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's title 
    ''' (Department head... Mr.... whatever) and last name (or if no title, 
    ''' then their salutation and last name).
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <param name="DepartmentID">The ID of the Department in which this title applies.</param>
    ''' <param name="MeetingID">The ID of the MeetingID in which this title is requested.</param>
    ''' <returns>String - the title and last name of the given user</returns>
    Public Function GetUserTitleLastName(ByVal UserID As Integer, ByVal DepartmentID As Integer, ByVal MeetingID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String

        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing Then Return NotFoundText

        Dim sTitle As String = GetUserTitle(UserID, DepartmentID, MeetingID)
        ' Util.Empty also covers the Nothing that GetUserTitle returns by default, so the
        ' salutation is used instead.
        If Util.Empty(sTitle) Then
            If oUser.IsSalutationNull Then Return oUser.LastName
            Return Util.AppendWithDelimiter(oUser.Salutation, oUser.LastName, " ")
        End If
        Return sTitle & " " & oUser.LastName
    End Function

    ''' <summary>
    ''' Shared routine to get the User's Title
    ''' Searchs first attendance previseouly taken in the meeting, 
    ''' then the department's member's roster, and finally the user account.
    ''' </summary>
    ''' <param name="UserID">The User's ID</param>
    ''' <param name="DepartmentID">The ID of the Department to search.</param>
    ''' <param name="MeetingID">The ID of the Meeting to search.</param>
    ''' <returns>User's Title</returns>
    Public Function GetUserTitle(ByVal UserID As Integer, Optional ByVal DepartmentID As Integer = 0, Optional ByVal MeetingID As Integer = 0, Optional ByVal NotFoundText As String = Nothing) As String
        Dim sTitle As String = Nothing

        ' A title is taken from the first of these that is non-empty: the meeting's attendance
        ' record, the user's roster entry for the department, and the user account. A MeetingID or
        ' DepartmentID of 0 or less skips that step.
        If MeetingID > 0 Then
            sTitle = Util.FindString(DS.Attendance, "Title", "MeetingID=" & MeetingID & " AND UserID=" & UserID, Nothing, "")
        End If
        If Util.Empty(sTitle) AndAlso DepartmentID > 0 Then
            sTitle = Util.FindString(DS.UserDepartment, "Title", "UserID=" & UserID & " AND DepartmentID=" & DepartmentID, Nothing, "")
        End If
        ' Search User's default title
        If Util.Empty(sTitle) Then
            sTitle = Util.FindString(DS.UserAccount, "Title", "UserID=" & UserID, Nothing, "")
        End If
        ' If empty, default to NotFoundText
        If Util.Empty(sTitle) Then sTitle = NotFoundText

        ' The default NotFoundText of Nothing is what lets GetUserFormalName and
        ' GetUserFullNameTitle test Is Nothing to mean "no title".
        Return sTitle
    End Function

    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's phone number.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <returns>String - the phone number of the given user.</returns>
    Public Function GetUserPhone(ByVal UserID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing OrElse oUser.IsPhoneNull Then Return NotFoundText
        Return oUser.Phone
    End Function
    ''' <summary>
    ''' Shared routine to get a formatted string consisting of the given user's Email.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <returns>String - the formatted Email of the given user.</returns>
    Public Function GetUserEmail(ByVal UserID As Integer, Optional ByVal NotFoundText As String = "") As String
        Dim oUser As DB.UserAccountRow = DS.UserAccount.FindByUserID(UserID)
        If oUser Is Nothing OrElse oUser.IsEmailNull Then Return NotFoundText
        Return oUser.Email
    End Function

    ''' <summary>
    ''' Retrieve the user and all of their delegates.
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <returns>String - the UserID and DelegateUserIDs of the given user (CSV).</returns>
    Public Function GetUserAndDelegatesCSV(ByVal UserID As Integer) As String
        ' The leading ", " is cut by Substring(2), and the user's own ID always comes first, so
        ' the result is never empty. For example, user 5 with delegates 8 and 9 gives "5, 8, 9".
        Dim str As String = ", " & UserID
        For Each oRow As DB.UserDelegateRow In DS.UserDelegate.Select("UserID=" & UserID)
            str &= ", " & oRow.DelegateUserID
        Next
        Return str.Substring(2)
    End Function


    ''' <summary>
    ''' Shared routine to get the Name of a users primary Department
    ''' </summary>
    ''' <param name="UserID">The ID of the user to look for.</param>
    ''' <returns>String - the name of thier primary Department/</returns>
    Public Function GetUserPrimaryDepartmentName(ByVal UserID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        ' DepartmentID 0 is treated as having no primary department.
        Dim DepartmentID As Integer = Util.FindInteger(DS.UserDepartment, "DepartmentID", "UserID=" & UserID & " AND Prime=1")
        If DepartmentID = 0 Then Return NotFoundText
        Return GetDepartmentName(DepartmentID, NotFoundText)
    End Function

#End Region

#Region "UserComment retrieval functions"

    ''' <summary>
    ''' Shared function for retrieving a user's comment based upon the item's ID
    ''' </summary>
    ''' <param name="oRow">Requested Item</param>
    ''' <returns>User's comment</returns>
    Public Function GetUserComment(ByVal oRow As DB.AgendaItemRow) As DB.UserCommentRow
        Dim strData As String = ""

        ' Each later check overwrites the filter, so the precedence is AttachmentID, then
        ' AcceptMinutesID, PublicHearingID, CommunicationID and ResolutionID. Only the highest set
        ' ID is searched.
        If Not oRow.IsResolutionIDNull Then
            strData = "ResolutionID = " & oRow.ResolutionID
        End If

        If Not oRow.IsCommunicationIDNull Then
            strData = "CommunicationID = " & oRow.CommunicationID
        End If

        If Not oRow.IsPublicHearingIDNull Then
            strData = "PublicHearingID = " & oRow.PublicHearingID
        End If

        If Not oRow.IsAcceptMinutesIDNull Then
            strData = "AcceptMinutesID = " & oRow.AcceptMinutesID
        End If


        If Not oRow.IsAttachmentIDNull Then
            strData = "AttachmentID = " & oRow.AttachmentID
        End If

        ' Only current rows are searched, so a deleted comment is not returned.
        Return CType(Util.FindRow(DS.UserComment, strData, Nothing, DataViewRowState.CurrentRows), DB.UserCommentRow)
    End Function

    ''' <summary>
    ''' Shared function for retrieving a user's comment based upon the item's ID
    ''' </summary>
    ''' <param name="oRow">Requested Item</param>
    ''' <returns>User's comment</returns>
    Public Function GetUserComment(ByVal oRow As DB.MinutesItemRow) As DB.UserCommentRow
        Dim strData As String = ""

        ' This uses the same precedence as the agenda item overload: AttachmentID over
        ' AcceptMinutesID, PublicHearingID, CommunicationID and ResolutionID.
        If Not oRow.IsResolutionIDNull Then
            strData = "ResolutionID = " & oRow.ResolutionID
        End If

        If Not oRow.IsCommunicationIDNull Then
            strData = "CommunicationID = " & oRow.CommunicationID
        End If

        If Not oRow.IsPublicHearingIDNull Then
            strData = "PublicHearingID = " & oRow.PublicHearingID
        End If

        If Not oRow.IsAcceptMinutesIDNull Then
            strData = "AcceptMinutesID = " & oRow.AcceptMinutesID
        End If


        If Not oRow.IsAttachmentIDNull Then
            strData = "AttachmentID = " & oRow.AttachmentID
        End If

        Return CType(Util.FindRow(DS.UserComment, strData, Nothing, DataViewRowState.CurrentRows), DB.UserCommentRow)
    End Function
#End Region

End Class
