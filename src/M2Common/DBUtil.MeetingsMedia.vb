Option Compare Text

Imports System.Text
Imports System.Web.HttpUtility

Partial Public Class DBUtil

#Region "Legislation File Functions"
    Public Function GetLegiFileType(ByVal oResolution As DB_1_0.ResolutionRow) As DB_1_0.LegiFileTypeRow
        ' Returns Nothing for a missing resolution instead of looking up ID 0.
        If oResolution Is Nothing Then Return Nothing

        Return DS.LegiFileType.FindByLegiFileTypeID(oResolution.LegiFileTypeID)
    End Function
#End Region

#Region "Letter Functions"
    Public Function GetLetterAddressSentence(ByVal oLetter As DB_1_0.LetterRow, Optional ByVal NotAvailableText As String = "Not Available", Optional ByVal Separator As String = ", ") As String
        Dim Snt As String = String.Empty
        ' This guard ensures at least Address1 or City is present. Both are added with a leading
        ' Separator, so Snt always starts with Separator when the Substring below runs.
        If oLetter.IsAddress1Null AndAlso oLetter.IsCityNull Then Return NotAvailableText

        ' Company is skipped when it equals Addressee, because GetLetterAddressBlock already puts
        ' Addressee on the first line.
        If Not oLetter.IsCompanyNull Then If oLetter.Company <> oLetter.Addressee Then Snt &= Separator & oLetter.Company
        If Not oLetter.IsAddress1Null Then Snt &= Separator & oLetter.Address1
        If Not oLetter.IsAddress2Null Then Snt &= Separator & oLetter.Address2
        If Not oLetter.IsCityNull Then Snt &= Separator & oLetter.City
        ' State and zip use fixed ", " and two spaces instead of Separator, so in the block form
        ' city, state and zip stay on one line. For example "Springfield", "IL", "62701" gives
        ' "Springfield, IL  62701".
        If Not oLetter.IsStateNull Then Snt &= ", " & oLetter.State
        If Not oLetter.IsZipNull Then Snt &= "  " & oLetter.Zip

        ' Drops the leading Separator that the first part brought with it.
        Return Snt.Substring(Separator.Length)
    End Function

    Public Function GetLetterAddressBlock(ByVal oLetter As DB_1_0.LetterRow, Optional ByVal NotAvailableText As String = "Not Available", Optional ByVal Separator As String = ControlChars.CrLf) As String
        ' When the letter has no address, this still returns Addressee, then Separator, then
        ' NotAvailableText.
        Return oLetter.Addressee & Separator & GetLetterAddressSentence(oLetter, NotAvailableText, Separator)
    End Function
#End Region

#Region "Media Functions"
    Public Function MeetingUsesNewEncoder(ByVal oMeeting As DB_1_0.MeetingRow, ByVal dsEncoders As DB) As Boolean
        Dim oVersion As System.Version
        Dim oMedia As DB_1_0.MediaRow

        'New encoder was introduced beginning in version 8.5.0
        oVersion = New System.Version(8, 5, 0, 0)

        oMedia = Util.FindRow(DS.Media, "MeetingID=" & oMeeting.MeetingID, Nothing, DataViewRowState.CurrentRows)
        If oMedia Is Nothing Then Return False
        ' A media row with no encoder recorded counts as not using the new encoder.
        If oMedia.IsMediaEncoderIDNull Then Return False

        Dim oEncoder As DB_1_0.MediaEncoderRow
        ' The encoder row is looked up in dsEncoders, not in DS, so the encoder table may come
        ' from a different dataset than the media row.
        oEncoder = dsEncoders.MediaEncoder.FindByMediaEncoderID(oMedia.MediaEncoderID)
        If oEncoder Is Nothing OrElse oEncoder.IsVersionNull Then Return False

        ' A two-part version string such as "8.5" parses with undefined build and revision. Those
        ' compare lower than 0, so it counts as older than 8.5.0.0. A string that cannot be parsed
        ' makes System.Version throw.
        Return New System.Version(oEncoder.Version).CompareTo(oVersion) >= 0
    End Function

    ''' <summary>
    ''' A meeting link takes precedence over a media event link. Format applies only to the meeting
    ''' path. Event dates use the event type's own DateFormat.
    ''' </summary>
    Public Function GetMediaDate(ByVal MediaID As Integer, Optional ByVal Format As String = "MM/dd/yy hh:mm tt") As String
        Dim Media As DB_1_0.MediaRow = DS.Media.FindByMediaID(MediaID)
        If Media Is Nothing Then Return String.Empty

        If Not Media.IsMeetingIDNull() Then
            Return GetMeetingDate(Media.MeetingID, "Unknown", Format)
        ElseIf Not Media.IsMediaEventIDNull Then
            Return GetMediaEventDate(Media.MediaEventID)
        End If

        ' When the media row exists but has neither a meeting nor an event, this returns Nothing.
        ' A missing media row returns String.Empty instead.
        Return Nothing
    End Function

#Region " Media Event Functions "
    Public Function GetMediaEventDate(ByVal MediaEventID As Integer) As String
        ' <-- does not need D.O. added - assumed to be DB date.
        Dim Format As String = "MM/dd/yy hh:mm tt"

        Dim MediaEvent As DB_1_0.MediaEventRow = DS.MediaEvent.FindByMediaEventID(MediaEventID)
        If MediaEvent Is Nothing Then Return String.Empty
        ' The event type's DateFormat overrides the default. The default is kept only when the
        ' event has no type row.
        If MediaEvent.MediaEventTypeRow IsNot Nothing Then Format = MediaEvent.MediaEventTypeRow.DateFormat
        Return Util.CAgencyTime(MediaEvent.EventDate, False).ToString(Format)
    End Function

    Public Function GetMediaEventTypeName(ByVal MediaEventTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim MediaEventType As DB_1_0.MediaEventTypeRow = DS.MediaEventType.FindByMediaEventTypeID(MediaEventTypeID)
        If MediaEventType Is Nothing Then Return NotFoundText

        Return MediaEventType.MediaEventTypeName
    End Function
#End Region

    Public Function GetMediaFromMeeting(ByVal MeetingID As Integer) As DB_1_0.MediaRow
        Return Util.FindRow(DS.Media, "MeetingID=" & MeetingID, Nothing, DataViewRowState.CurrentRows)
    End Function

    Public Function GetMediaFromEvent(ByVal MediaEventID As Integer) As DB_1_0.MediaRow
        Return Util.FindRow(DS.Media, "MediaEventID=" & MediaEventID, Nothing, DataViewRowState.CurrentRows)
    End Function
#End Region

#Region " Meeting Functions "

    Public Function GetMeetingID(ByVal oItem As DB_1_0.AgendaItemRow) As Integer
        ' Zero stands for "no meeting" when the item or its agenda is missing.
        If oItem Is Nothing OrElse oItem.AgendaRow Is Nothing Then Return 0
        Return oItem.AgendaRow.MeetingID
    End Function

    Public Function GetMeetingID(ByVal oItem As DB_1_0.MinutesItemRow) As Integer
        If oItem Is Nothing OrElse oItem.MinutesRow Is Nothing Then Return 0
        Return oItem.MinutesRow.MeetingID
    End Function

#Region " DueDate "

    Public Function GetMeetingDueDate(ByVal MeetingID As Integer) As Date
        Dim oMeeting As DB_1_0.MeetingRow
        oMeeting = DS.Meeting.FindByMeetingID(MeetingID)
        ' This sentinel is 1/2/0001, which differs from Date.MinValue (1/1/0001), so a missing
        ' meeting is not confused with a default Date.
        If oMeeting Is Nothing Then Return #1/2/0001#

        Return oMeeting.ResolutionDueDate
    End Function

#End Region

#Region " Date "
    Public Function GetMeetingDate(ByVal MeetingID As Integer, Optional ByVal NotFoundText As String = "Unknown", Optional ByVal Format As String = "M/d/yyyy h:mm tt") As String
        Dim Meeting As DB_1_0.MeetingRow = DS.Meeting.FindByMeetingID(MeetingID)
        If Meeting Is Nothing Then Return NotFoundText
        Return Util.CAgencyTime(Meeting.MeetingDate, False).ToString(Format)
    End Function

    Public Function GetMeetingStatus(ByVal oItem As DB_1_0.MeetingRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oItem Is Nothing Then Return NotFoundText
        ' NotFoundText is used only when oItem is Nothing.
        Return Util.Ne(oItem.MeetingStatusRow.MeetingStatusName, "")
    End Function
#End Region

#Region " Description "

    ''' <summary>
    ''' Gets a display string representing the specified meeting.
    ''' </summary>
    ''' <param name="MeetingID">The unique meeting ID in the database.</param>
    ''' <param name="Format">A formatting string indicating how the components of the meeting should be displayed to the user.</param>
    ''' <returns>A string if successful; otherwise <i>Unknown</i>.</returns>
    Public Function GetMeetingDescription(ByVal MeetingID As Integer, Optional ByVal Format As String = "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Optional ByVal TimeZone As CSTimeZone.Win32TimeZone = Nothing) As String
        ' <-- Does not need D.O. added - just naming/italics.
        ' Returns the Name of the Meeting (composed string). May be followed up with DesignatedOfficial if Needed (in code).

        Dim oMeeting As DB_1_0.MeetingRow
        oMeeting = DS.Meeting.FindByMeetingID(MeetingID)
        ' A missing meeting always returns the literal "Unknown", and the Format is ignored.
        If oMeeting Is Nothing Then Return "Unknown"

        Dim ret As String = Format

        ' String.Replace substitutes every occurrence of the placeholder, not just the first.
        ret = ret.Replace("{MeetingGroupName}", GetMeetingGroupName(oMeeting, "Unknown"))
        ret = ret.Replace("{MeetingTypeName}", GetMeetingTypeName(oMeeting.MeetingTypeID, "Unknown"))


        Dim iStart As Integer
        Dim iEnd As Integer
        Dim sDateFormat As String
        Dim d As Date

        ' Each pass replaces the first remaining "{MeetingDate:...}" token, so a format may hold
        ' several date tokens, each with its own date format.
        Do
            iStart = ret.IndexOf("{MeetingDate:")
            If iStart >= 0 Then
                iEnd = ret.IndexOf("}", iStart)

                ' The token prefix "{MeetingDate:" is 13 characters, so this is the length of the
                ' format between it and the next "}". For "{MeetingDate:MMM d}" at index 0, the
                ' "}" is at 18 and the format is the 5 characters "MMM d". With no closing brace,
                ' IndexOf returns -1 and the value is negative. An empty format also gives 0.
                ' Either case must leave the loop, or the same token would be found forever, so it
                ' and any later date tokens stay unreplaced.
                If iEnd - iStart - 13 > 0 Then
                    sDateFormat = ret.Substring(iStart + 13, iEnd - iStart - 13)

                    d = oMeeting.MeetingDate

                    If TimeZone IsNot Nothing Then
                        ' ToUniversalTime treats a date of unspecified kind as server local time,
                        ' so this conversion takes the stored MeetingDate to be server local.
                        ' Without a TimeZone the stored value is printed unconverted, unlike
                        ' GetMeetingDate, which goes through Util.CAgencyTime.
                        d = TimeZone.ToLocalTime(d.ToUniversalTime())
                    End If

                    ret = ret.Substring(0, iStart) & d.ToString(sDateFormat) & ret.Substring(iEnd + 1)
                Else
                    Exit Do
                End If
            Else
                Exit Do
            End If
        Loop

        Return ret
    End Function

#End Region

#Region " Meeting Number "
    Public Function GetMeetingNumForYear(ByVal oMeeting As DB_1_0.MeetingRow, Optional ByVal fOperatingYear As Boolean = False) As Integer
        If oMeeting Is Nothing Then Return 0

        Dim iMonth As Integer = 1
        ' With fOperatingYear False the window starts in January. Otherwise it starts in the
        ' agency's OperatingYearMonth, or 1 when that setting is absent.
        If fOperatingYear Then iMonth = GetAgencySetting("OperatingYearMonth", 1)
        Dim iYear As Integer = oMeeting.MeetingDate.Year
        If oMeeting.MeetingDate.Month < iMonth Then iYear -= 1

        ' Counts this department's meetings from the latest first of month iMonth on or before the
        ' meeting up to and including this meeting's date and time. The meeting itself is
        ' counted, so the first meeting in the window returns 1. For example, iMonth 7 and a
        ' meeting in August of year Y give a start of "7/1/Y". Meetings with MeetingStatusID 110
        ' are not counted.
        Return Util.Nz(DS.Meeting.Compute("COUNT(MeetingID)", "DepartmentID=" & oMeeting.DepartmentID & " AND MeetingDate >= " & Util.SQLDate(iMonth & "/1/" & iYear, False) & " AND MeetingDate <= " & Util.SQLDateTime(oMeeting.MeetingDate) & " AND MeetingStatusID <> " & 110), 0)
    End Function
#End Region

#Region " Meeting History "
    Public Function GetMeetingHistorySentence(ByVal iType As MinutesItemType, ByVal ID As Long, Optional ByVal UpTo As DB_1_0.MeetingRow = Nothing, Optional ByVal Format As String = "M/d/yyyy h:mm tt", Optional ByVal Delimiter As String = ", ", Optional ByVal IncludeVoteResult As Boolean = False) As String
        Dim Meetings As String = String.Empty
        If Format Is Nothing OrElse Format.Length = 0 Then Format = "M/d/yyyy h:mm tt"
        If Delimiter Is Nothing OrElse Delimiter.Length = 0 Then Delimiter = ", "

        Dim Items() As DB_1_0.MinutesItemRow
        Items = GetMeetingHistory(iType, ID, UpTo)
        If Items.Length = 0 Then Return String.Empty

        Dim Item As DB_1_0.MinutesItemRow
        Dim Meeting As DB_1_0.MeetingRow
        For Each Item In Items
            ' GetMeetingHistory only returns items whose minutes and meeting rows exist, so no
            ' null check is needed here.
            Meeting = Item.MinutesRow.MeetingRowByMeetingMinutes
            Meetings &= Delimiter & Meeting.MeetingDate.ToString(Format)
            If IncludeVoteResult Then
                If Item.IsVoteResultIDNull Then
                    Meetings &= " (No Vote)"
                Else
                    Meetings &= " (" & Item.VoteResultRow.VoteResultName & ")"
                End If
            End If
        Next

        ' Every entry starts with Delimiter, so anything no longer than one Delimiter means no
        ' dates were added. The empty-value defaults above keep Delimiter.Length meaningful for
        ' this strip.
        If Meetings.Length <= Delimiter.Length Then Return String.Empty
        Meetings = Meetings.Substring(Delimiter.Length)

        If Not IncludeVoteResult Then
            ' The "Adjourned " prefix for public hearings or "Tabled " for other types is added
            ' only when vote results are not shown.
            Meetings = IIf(iType = MinutesItemType.PublicHearing, "Adjourned ", "Tabled ") & Meetings
        End If
        Return Meetings
    End Function
    Public Function GetMeetingHistory(ByVal iType As MinutesItemType, ByVal ID As Long, Optional ByVal UpTo As DB_1_0.MeetingRow = Nothing) As DB_1_0.MinutesItemRow()
        ' A one-element array holding Nothing. For an item type not handled below, the loop sees
        ' only that Nothing and skips it, so the result is an empty array.
        Dim Meetings(0) As DB_1_0.MinutesItemRow
        Dim List As New ArrayList
        Dim Meeting As DB_1_0.MeetingRow = Nothing

        Select Case iType
            Case MinutesItemType.PublicHearing
                ' ID is a Long, so it goes into the Select filter without quoting.
                Meetings = DS.MinutesItem.Select("MinutesItemTypeID = " & iType & " AND PublicHearingID = " & ID)
            Case MinutesItemType.Resolution
                Meetings = DS.MinutesItem.Select("MinutesItemTypeID = " & iType & " AND ResolutionID = " & ID)
            Case MinutesItemType.MinutesAcceptance
                Meetings = DS.MinutesItem.Select("MinutesItemTypeID = " & iType & " AND AcceptMinutesID = " & ID)
            Case Else
                ' Append code for new item types after the corresponding address column is added to the MinutesItem table.
        End Select

        For Each Item As DB_1_0.MinutesItemRow In Meetings
            If Item IsNot Nothing AndAlso Item.MinutesRow IsNot Nothing Then
                If Item.MinutesRow IsNot Nothing Then Meeting = Item.MinutesRow.MeetingRowByMeetingMinutes
                ' Only meetings strictly earlier than UpTo count, so a meeting on the same date
                ' and time as UpTo, including UpTo itself, is left out of its own history. With no
                ' UpTo, every matching item is kept.
                If Meeting IsNot Nothing AndAlso (UpTo Is Nothing OrElse Meeting.MeetingDate < UpTo.MeetingDate) Then List.Add(Item)
            End If
        Next

        ' The result is ordered with MinuteItemsByMeetingDateComparer rather than relying on the
        ' order returned by DataTable.Select.
        List.Sort(MinuteItemsByMeetingDateComparer.Default)

        ' Returns a typed array, which is empty, never Nothing, when nothing matched.
        Return CType(List.ToArray(GetType(DB_1_0.MinutesItemRow)), DB_1_0.MinutesItemRow())
    End Function
#End Region

#Region " Meeting Segment Functions "
    Public Function GetMeetingSegment(ByVal MeetingSegmentID As Integer) As DB_1_0.MeetingSegmentRow
        Return DS.MeetingSegment.FindByMeetingSegmentID(MeetingSegmentID)
    End Function
    Public Function GetMeetingSegmentName(ByVal MeetingSegmentID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oSegment As DB_1_0.MeetingSegmentRow
        oSegment = GetMeetingSegment(MeetingSegmentID)
        If oSegment Is Nothing Then Return NotFoundText

        Return oSegment.MeetingSegmentName
    End Function
#End Region

#Region " Meeting Type Functions "
    Public Function GetMeetingType(ByVal MeetingTypeID As Integer) As DB_1_0.MeetingTypeRow
        Return DS.MeetingType.FindByMeetingTypeID(MeetingTypeID)
    End Function
    Public Function GetMeetingTypeName(ByVal MeetingTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oType As DB_1_0.MeetingTypeRow
        oType = GetMeetingType(MeetingTypeID)
        If oType Is Nothing Then Return NotFoundText

        Return oType.MeetingTypeName
    End Function
#End Region

#Region " Meeting Location Functions "
    Public Function GetMeetingLocation(ByVal MeetingLocationID As Integer) As DB_1_0.MeetingLocationRow
        Return DS.MeetingLocation.FindByMeetingLocationID(MeetingLocationID)
    End Function

    Public Function GetMeetingLocationName(ByVal MeetingLocationID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim oLocation As DB_1_0.MeetingLocationRow
        oLocation = GetMeetingLocation(MeetingLocationID)
        If oLocation Is Nothing Then Return NotFoundText

        Return oLocation.MeetingLocationName
    End Function

    Public Function GetMeetingLocationAddress(ByVal oMeeting As DB_1_0.MeetingRow, Optional ByVal NotAvailableText As String = "Not Available", Optional ByVal Separator As String = ", ") As String
        Dim Snt As String = String.Empty
        Dim oLocation As DB_1_0.MeetingLocationRow
        oLocation = GetMeetingLocation(oMeeting.MeetingLocationID)
        If oLocation Is Nothing Then Return NotAvailableText

        Snt = oLocation.Address1
        If Not oLocation.IsAddress2Null Then Snt &= Separator & oLocation.Address2
        Snt &= Separator & oLocation.AddressCity & ", " & oLocation.AddressState & "  " & oLocation.AddressPostal
        Return Snt
    End Function
#End Region

#Region " Meeting Organizer Functions "

    Public Function GetMeetingOrganizerName(ByVal MeetingID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim iMeetingGroupID As Integer
        iMeetingGroupID = Util.FindInteger(DS.Meeting, "DepartmentID", "MeetingID=" & MeetingID)
        ' A DepartmentID of 0 is treated as having no meeting group.
        If iMeetingGroupID = 0 Then Return NotFoundText

        Return GetMeetingGroupOrganizerFullName(iMeetingGroupID, NotFoundText)
    End Function
#End Region

#End Region

#Region " Meeting Group Functions "
    Public Function GetMeetingGroup(ByVal oResolution As DB_1_0.ResolutionRow) As DB_1_0.DepartmentRow
        If oResolution Is Nothing Then Return Nothing

        Return DS.Department.FindByDepartmentID(oResolution.MeetingGroupID)
    End Function
    Public Function GetMeetingGroup(ByVal oMeeting As DB_1_0.MeetingRow) As DB_1_0.DepartmentRow
        If oMeeting Is Nothing Then Return Nothing
        Return DS.Department.FindByDepartmentID(oMeeting.DepartmentID)
    End Function

    Public Function GetMeetingGroup(ByVal oLegiType As DB_1_0.LegiFileTypeRow) As DB_1_0.DepartmentRow
        If oLegiType Is Nothing Then Return Nothing
        Return DS.Department.FindByDepartmentID(oLegiType.MeetingGroupID)
    End Function
    ''' <summary>
    ''' Retrieves the MeetingGroup associated with the specified row.
    ''' </summary>
    ''' <param name="Agenda">A DS.AgendaRow.</param>
    ''' <returns>A DS.DepartmentRow if successful; otherwise <i>Nothing</i>.</returns>
    Public Function GetMeetingGroup(ByVal Agenda As DB_1_0.AgendaRow) As DB_1_0.DepartmentRow
        If Agenda Is Nothing Then Return Nothing
        Return GetMeetingGroup(DS.Meeting.FindByMeetingID(Agenda.MeetingID))
    End Function
    ''' <summary>
    ''' Retrieves the MeetingGroup associated with the specified row.
    ''' </summary>
    ''' <param name="Minutes">A DS.MinutesRow.</param>
    ''' <returns>A DS.DepartmentRow if successful; otherwise <i>Nothing</i>.</returns>
    Public Function GetMeetingGroup(ByVal Minutes As DB_1_0.MinutesRow) As DB_1_0.DepartmentRow
        If Minutes Is Nothing Then Return Nothing
        Return GetMeetingGroup(DS.Meeting.FindByMeetingID(Minutes.MeetingID))
    End Function
    ''' <summary>
    ''' Retrieves the MeetingGroup associated with the specified letter.
    ''' </summary>
    ''' <param name="Letter">A DS.LetterRow.</param>
    ''' <returns>A DS.DepartmentRow if successful; otherwise <i>Nothing</i>.</returns>
    Public Function GetMeetingGroup(ByVal Letter As DB_1_0.LetterRow) As DB_1_0.DepartmentRow
        If Letter Is Nothing Then Return Nothing
        ' The path is letter to minutes to meeting to department. A missing row at any step yields
        ' Nothing.
        Return GetMeetingGroup(DS.Minutes.FindByMinutesID(Letter.MinutesID))
    End Function


    Public Function GetMeetingGroupOrganizer(ByVal MeetingGroupID As Integer) As DB_1_0.UserAccountRow
        Dim MeetingGroup As DB_1_0.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
        If MeetingGroup Is Nothing OrElse MeetingGroup.IsOrganizerUserIDNull Then Return Nothing
        Return DS.UserAccount.FindByUserID(MeetingGroup.OrganizerUserID)
    End Function

    Public Function GetMeetingGroupChairperson(ByVal MeetingGroupID As Integer) As DB_1_0.UserAccountRow
        Dim MeetingGroup As DB_1_0.DepartmentRow = DS.Department.FindByDepartmentID(MeetingGroupID)
        If MeetingGroup Is Nothing OrElse MeetingGroup.IsChairpersonUserIDNull Then Return Nothing
        Return DS.UserAccount.FindByUserID(MeetingGroup.ChairpersonUserID)
    End Function


    Public Function GetMeetingGroupOrganizerFullName(ByVal MeetingGroupID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim Organizer As DB_1_0.UserAccountRow = GetMeetingGroupOrganizer(MeetingGroupID)
        If Organizer Is Nothing Then Return NotFoundText
        Return GetUserFullName(Organizer, NotFoundText)
    End Function

    Public Function GetMeetingGroupOrganizerPortraitCFID(ByVal MeetingGroupID As Integer) As Integer
        Dim Organizer As DB_1_0.UserAccountRow = GetMeetingGroupOrganizer(MeetingGroupID)
        If Organizer Is Nothing OrElse Organizer.IsPortraitCFIDNull Then Return 0
        Return Organizer.PortraitCFID
    End Function

#Region " Name "
    ''' <summary>
    ''' Gets the name of a the meeting group associated with the specified resolution.
    ''' </summary>
    ''' <param name="oResolution">A DS.ResolutionRow.</param>
    ''' <param name="NotFoundText">Text to be returned if the resolution cannot be found or has not been assigned to a meeting group.</param>
    ''' <returns>If successful, a string giving the name of the group; otherwise <i>NotFoundText</i>.</returns>
    Public Function GetMeetingGroupName(ByVal oResolution As DB_1_0.ResolutionRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oResolution Is Nothing Then Return NotFoundText
        Return GetMeetingGroupName(oResolution.MeetingGroupID, NotFoundText)
    End Function
    ''' <summary>
    ''' Gets the name of a the meeting group associated with the specified resolution approval.
    ''' </summary>
    ''' <param name="oApproval">A DS.ResolutionApprovalRow.</param>
    ''' <param name="NotFoundText">Text to be returned if the resolution cannot be found or has not been assigned to a meeting group.</param>
    ''' <returns>If successful, a string giving the name; otherwise <i>NotFoundText</i>.</returns>
    Public Function GetMeetingGroupName(ByVal oApproval As DB_1_0.ResolutionApprovalRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oApproval Is Nothing Then Return NotFoundText
        ' An approval tied to a meeting takes that meeting's group. Otherwise it falls back to the
        ' resolution's MeetingGroupID.
        If oApproval.IsMeetingIDNull Then
            Dim oResolution As DB_1_0.ResolutionRow
            oResolution = DS.Resolution.FindByResolutionID(oApproval.ResolutionID)
            Return GetMeetingGroupName(oResolution, NotFoundText)
        Else
            Dim oMeeting As DB_1_0.MeetingRow
            oMeeting = DS.Meeting.FindByMeetingID(oApproval.MeetingID)
            Return GetMeetingGroupName(oMeeting, NotFoundText)
        End If
    End Function
    ''' <summary>
    ''' Gets the name of a the meeting group to which the specified agenda is assigned.
    ''' </summary>
    ''' <param name="oAgenda">A DS.AgendaRow.</param>
    ''' <param name="NotFoundText">Text to be returned if the agenda cannot be found or has not been assigned to a meeting group.</param>
    ''' <returns>If successful, a string giving the name of the group; otherwise <i>NotFoundText</i>.</returns>
    Public Function GetMeetingGroupName(ByVal oAgenda As DB_1_0.AgendaRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oAgenda Is Nothing Then Return NotFoundText

        Dim oMeeting As DB_1_0.MeetingRow
        oMeeting = DS.Meeting.FindByMeetingID(oAgenda.MeetingID)
        Return GetMeetingGroupName(oMeeting, NotFoundText)
    End Function
    ''' <summary>
    ''' Gets the name of a the meeting group to which the specified minutes is assigned.
    ''' </summary>
    ''' <param name="oMinutes">A DS.MinutesRow.</param>
    ''' <param name="NotFoundText">Text to be returned if the minutes cannot be found or have not been assigned to a meeting group.</param>
    ''' <returns>If successful, a string giving the name of the group; otherwise <i>NotFoundText</i>.</returns>
    Public Function GetMeetingGroupName(ByVal oMinutes As DB_1_0.MinutesRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oMinutes Is Nothing Then Return NotFoundText

        Dim oMeeting As DB_1_0.MeetingRow
        oMeeting = DS.Meeting.FindByMeetingID(oMinutes.MeetingID)
        Return GetMeetingGroupName(oMeeting, NotFoundText)
    End Function

    Public Function GetMeetingGroupName(ByVal oMeeting As DB_1_0.MeetingRow, Optional ByVal NotFoundText As String = "Unknown") As String
        If oMeeting Is Nothing Then Return NotFoundText
        Return GetMeetingGroupName(oMeeting.DepartmentID, NotFoundText)
    End Function

    ''' <summary>
    ''' Meeting groups are Department rows, so a meeting group ID is a DepartmentID.
    ''' </summary>
    Public Function GetMeetingGroupName(ByVal iMeetingGroupID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Return GetDepartmentName(iMeetingGroupID, NotFoundText)
    End Function
#End Region

#Region " ID "
    Public Function GetMeetingGroupID(ByVal Agenda As DB_1_0.AgendaRow) As Integer
        Dim MeetingGroup As DB_1_0.DepartmentRow = GetMeetingGroup(Agenda)
        If MeetingGroup Is Nothing Then Return 0
        Return MeetingGroup.DepartmentID
    End Function
    ''' <summary>
    ''' Gets the ID of the meeting group associated with the specified agenda item.
    ''' </summary>
    ''' <param name="AgendaItem">A DS.AgendaItemRow.</param>
    ''' <returns>An integer giving the ID.</returns>
    Public Function GetMeetingGroupID(ByVal AgendaItem As DB_1_0.AgendaItemRow) As Integer
        If AgendaItem Is Nothing OrElse AgendaItem.AgendaRow Is Nothing Then Return 0
        Dim Meeting As DB_1_0.DepartmentRow = GetMeetingGroup(AgendaItem.AgendaRow)
        If Meeting Is Nothing Then Return 0
        Return Meeting.DepartmentID
    End Function

    Public Function GetMeetingGroupID(ByVal Minutes As DB_1_0.MinutesRow) As Integer
        Dim MeetingGroup As DB_1_0.DepartmentRow = GetMeetingGroup(Minutes)
        If MeetingGroup Is Nothing Then Return 0
        Return MeetingGroup.DepartmentID
    End Function
    ''' <summary>
    ''' Gets the ID of the meeting group associated with the specified MinutesItem.
    ''' </summary>
    ''' <param name="MinutesItem">A DS.MinutesItemRow.</param>
    ''' <returns>An integer giving the ID.</returns>
    Public Function GetMeetingGroupID(ByVal MinutesItem As DB_1_0.MinutesItemRow) As Integer
        If MinutesItem Is Nothing OrElse MinutesItem.MinutesRow Is Nothing Then Return 0
        Dim Meeting As DB_1_0.DepartmentRow = GetMeetingGroup(MinutesItem.MinutesRow)
        If Meeting Is Nothing Then Return 0
        Return Meeting.DepartmentID
    End Function


    ''' <summary>
    ''' Gets the ID of the meeting group associated with the specified meeting.
    ''' </summary>
    ''' <param name="Meeting">A DS.MeetingRow.</param>
    ''' <returns>An integer giving the ID.</returns>
    Public Function GetMeetingGroupID(ByVal Meeting As DB_1_0.MeetingRow) As Integer
        Dim MeetingGroup As DB_1_0.DepartmentRow = GetMeetingGroup(Meeting)
        If MeetingGroup Is Nothing Then Return 0
        Return MeetingGroup.DepartmentID
    End Function
#End Region

#Region " Formal Name "
    Public Function GetMeetingGroupFormalName(ByVal iMeetingGroupID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Return GetDepartmentFormalName(iMeetingGroupID, NotFoundText)
    End Function
#End Region

#End Region

#Region " Minutes Functions "

    Public Function GetMinutesItemTypeName(ByVal MinutesItemTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim Type As DB_1_0.MinutesItemTypeRow = DS.MinutesItemType.FindByMinutesItemTypeID(MinutesItemTypeID)
        If Type Is Nothing Then Return NotFoundText
        Return Type.MinutesItemTypeName
    End Function

#Region " Minutes Status "
    ''' <summary>
    ''' Gets the name of a minutes' status.
    ''' </summary>
    ''' <param name="MinutesStatusID">The ID.</param>
    ''' <param name="NotFoundText">Text to be returned if the status does not exists in the database.</param>
    ''' <returns>If successful, a string giving the name; otherwise <i>NotFoundText</i>.</returns>
    Public Function GetMinutesStatusName(ByVal MinutesStatusID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim Status As DB_1_0.MinutesStatusRow = DS.MinutesStatus.FindByMinutesStatusID(MinutesStatusID)
        If Status Is Nothing Then Return NotFoundText
        Return Status.MinutesStatusName
    End Function
#End Region

#End Region

#Region " OrgGroupType Functions "

    Public Function GetOrgGroupTypeName(ByVal iOrgGroupTypeID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim iType As DB_1_0.OrgGroupTypeRow = DS.OrgGroupType.FindByOrgGroupTypeID(iOrgGroupTypeID)
        If iType Is Nothing Then Return NotFoundText
        Return iType.OrgGroupTypeName
    End Function
#End Region

#Region " Project Functions "
    Public Function GetProjectName(ByVal ProjectID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim Project As DB_1_0.ProjectRow = DS.Project.FindByProjectID(ProjectID)
        If Project Is Nothing Then Return NotFoundText
        Return Project.ProjectName
    End Function
#End Region

#Region " Project Type "
    ''' <summary>
    ''' Gets the name of a project's type.
    ''' </summary>
    ''' <param name="ProjectTypeID">The ID.</param>
    ''' <param name="NotFoundText">Text to be returned if the type does not exists in the database.</param>
    ''' <returns>If successful, a string giving the name; otherwise <i>NotFoundText</i>.</returns>
    Public Function GetProjectTypeName(ByVal ProjectTypeID As Integer, Optional ByVal NotFoundText As String = "Project") As String
        Dim Type As DB_1_0.ProjectTypeRow = DS.ProjectType.FindByProjectTypeID(ProjectTypeID)
        If Type Is Nothing Then Return NotFoundText
        Return Type.ProjectTypeName
    End Function
#End Region

#Region " Public Hearing Status "
    Public Function GetPublicHearingStatusName(ByVal PublicHearingStatusID As Integer, Optional ByVal NotFoundText As String = "Unknown") As String
        Dim Status As DB_1_0.PublicHearingStatusRow = DS.PublicHearingStatus.FindByPublicHearingStatusID(PublicHearingStatusID)
        If Status Is Nothing Then Return NotFoundText
        Return Status.PublicHearingStatusName
    End Function
#End Region

#Region " Reading Functions "
    Public Function GetReadingNum(ByVal iType As MinutesItemType, ByVal ID As Long, ByVal UpTo As DB_1_0.MeetingRow) As String
        ' The reading number is the count of earlier meetings plus one. For example, two earlier
        ' history items pass 3 to Util.GetOrderString.
        Return Util.GetOrderString(GetMeetingHistory(iType, ID, UpTo).Length + 1) & " Reading"
    End Function

#End Region

#Region " Recipient Functions "

#Region " Name "
    ''' <summary>
    ''' Formats the name of a database recipient.
    ''' </summary>
    ''' <param name="oRecipient">A DS.RecipientRow.</param>
    ''' <returns>The name of the recipient.</returns>
    Public Function GetRecipientFullName(ByVal oRecipient As DB_1_0.RecipientRow) As String
        ' MiddleName is used only when both first and last names are present. RecipientName is the
        ' last fallback, used when both first and last names are null.
        If Not oRecipient.IsFirstNameNull AndAlso Not oRecipient.IsMiddleNameNull AndAlso Not oRecipient.IsLastNameNull Then
            Return oRecipient.FirstName & " " & oRecipient.MiddleName & " " & oRecipient.LastName
        ElseIf Not oRecipient.IsFirstNameNull AndAlso Not oRecipient.IsLastNameNull Then
            Return oRecipient.FirstName & " " & oRecipient.LastName
        ElseIf Not oRecipient.IsLastNameNull Then
            Return oRecipient.LastName
        ElseIf Not oRecipient.IsFirstNameNull Then
            Return oRecipient.FirstName
        Else
            Return oRecipient.RecipientName
        End If
    End Function

    Public Function GetRecipientNameTitle(ByVal oRecipient As DB_1_0.RecipientRow) As String
        If oRecipient.IsTitleNull Then Return GetRecipientFullName(oRecipient)
        Return GetRecipientFullName(oRecipient) & ", " & oRecipient.Title
    End Function

    Public Function GetRecipientTitleName(ByVal oRecipient As DB_1_0.RecipientRow) As String
        If oRecipient.IsTitleNull Then Return GetRecipientFullName(oRecipient)
        Return oRecipient.Title & " " & GetRecipientFullName(oRecipient)
    End Function

#End Region

#Region " Greeting "
    ''' <summary>
    ''' Formats a greeting for a database recipient.
    ''' </summary>
    ''' <param name="oRecipient">A DS.RecipientRow.</param>
    ''' <param name="CompanyGreeting">Text to be used if the recipient is a company or not registered to an individual.</param>
    ''' <returns>A string if successful; otherwise <i>CompanyGreeting</i>.</returns>
    Public Function GetRecipientGreeting(ByVal oRecipient As DB_1_0.RecipientRow, Optional ByVal CompanyGreeting As String = "Sir or Madam") As String
        ' Passing Nothing as CompanyGreeting turns off the company greeting and always builds a
        ' personal one.
        If IsRecipientCompany(oRecipient) AndAlso CompanyGreeting IsNot Nothing Then Return CompanyGreeting

        ' The salutation is used only together with a last name. Otherwise the full name is
        ' returned with no salutation.
        If Not oRecipient.IsSalutationNull AndAlso Not oRecipient.IsLastNameNull Then
            Return oRecipient.Salutation & " " & oRecipient.LastName
        Else
            Return GetRecipientFullName(oRecipient)
        End If
    End Function
    ''' <summary>
    ''' Formats a full greeting for a database recipient.
    ''' </summary>
    ''' <param name="oRecipient">A DS.RecipientRow.</param>
    ''' <param name="CompanyGreeting">Text to be  used if the recipient is a company or not registered to an individual.</param>
    ''' <returns>A string if successful; otherwise <i>CompanyGreeting</i>.</returns>
    Public Function GetRecipientGreetingFull(ByVal oRecipient As DB_1_0.RecipientRow, Optional ByVal CompanyGreeting As String = "Sir or Madam") As String
        If IsRecipientCompany(oRecipient) AndAlso CompanyGreeting IsNot Nothing Then Return CompanyGreeting

        If Not oRecipient.IsSalutationNull Then
            Return oRecipient.Salutation & " " & GetRecipientFullName(oRecipient)
        Else
            Return GetRecipientFullName(oRecipient)
        End If
    End Function
#End Region

#Region " Distribution "


    ''' <summary>
    ''' Formats a comma-separated list of the distribution lists associated with a recipient.
    ''' </summary>
    ''' <param name="oRecipient">A DS.RecipientRow.</param>
    ''' <returns>A string if successful; otherwise an empty string.</returns>
    Public Function GetRecipientDistributionListCSV(ByVal oRecipient As DB_1_0.RecipientRow) As String
        If oRecipient Is Nothing Then Return ""
        Dim CSV As String = ""
        Dim DistRow As DB_1_0.DistributionListRow
        For Each Mem As DB_1_0.DistributionListRecipientRow In oRecipient.GetDistributionListRecipientRows
            DistRow = Mem.DistributionListRow
            If DistRow Is Nothing Then Continue For
            CSV &= DistRow.DistributionListName & ", "
        Next

        ' Removes the trailing ", " left by the last entry. Trim(",") also strips commas at either
        ' end of the list, for example "Board, Press, " becomes "Board, Press". No lists gives "".
        Return CSV.Trim.Trim(",")
    End Function

#End Region

#Region " Company Functions "
    ''' <summary>
    ''' A recipient with both Company and LastName set is treated as a person, not a company.
    ''' </summary>
    Public Function IsRecipientCompany(ByVal oRecipient As DB_1_0.RecipientRow) As Boolean
        Return Not oRecipient.IsCompanyNull AndAlso oRecipient.IsLastNameNull()
    End Function
#End Region

#Region " Address "
    Public Function GetRecipientAddressSentence(ByVal oRecipient As DB_1_0.RecipientRow, Optional ByVal NotAvailableText As String = "Not Available", Optional ByVal Separator As String = ", ") As String
        Dim Snt As String = String.Empty
        If oRecipient.IsAddress1Null AndAlso oRecipient.IsCityNull Then Return NotAvailableText

        If Not oRecipient.IsAddress1Null Then Snt &= Separator & oRecipient.Address1
        If Not oRecipient.IsAddress2Null Then Snt &= Separator & oRecipient.Address2
        If Not oRecipient.IsCityNull Then Snt &= Separator & oRecipient.City
        If Not oRecipient.IsStateNull Then Snt &= ", " & oRecipient.State
        If Not oRecipient.IsZipNull Then Snt &= "  " & oRecipient.Zip

        Return Snt.Substring(Separator.Length)
    End Function

    Public Function GetRecipientAddressBlock(ByVal oRecipient As DB_1_0.RecipientRow, Optional ByVal NotAvailableText As String = "Not Available", Optional ByVal Separator As String = ControlChars.CrLf) As String
        ' Unlike the letter block, no name line is prepended. Only the default separator differs
        ' from the sentence form.
        Return GetRecipientAddressSentence(oRecipient, NotAvailableText, Separator)
    End Function
#End Region

#End Region

#Region " ResLinkType Functions "

    Public Function GetResLinkTypeName(ByVal iResLinkTypeID As Integer) As String
        Return Util.FindString(DS.ResLinkType, "ResLinkTypeName", "ResLinkTypeID=" & iResLinkTypeID, Nothing, "")
    End Function

    ''' <summary>
    ''' Returns the specified resolution link type name, with inbound/outbound
    ''' </summary>
    ''' <param name="iResLinkTypeID">Base link type ID</param>
    ''' <param name="Outbound">When true, returns the Outbound version.</param>
    Public Function GetResLinkTypeName(ByVal iResLinkTypeID As ResLinkType, ByVal Outbound As Boolean) As String
        ' These types have fixed direction-specific labels. Any other type falls back to its
        ' stored name, with no inbound or outbound wording.
        Select Case iResLinkTypeID
            Case ResLinkType.Amend : Return IIf(Outbound, "Amends", "Amended By")
            Case ResLinkType.Link : Return IIf(Outbound, "Linked To", "Linked From")
            Case ResLinkType.Origin : Return IIf(Outbound, "Created", "Originated From")
            Case ResLinkType.Reference : Return IIf(Outbound, "References", "Referenced By")
            Case ResLinkType.Replace : Return IIf(Outbound, "Replaces", "Replaced By")
            Case ResLinkType.Rescind : Return IIf(Outbound, "Rescinds", "Recinded By")
            Case Else : Return GetResLinkTypeName(CInt(iResLinkTypeID))
        End Select
    End Function

#End Region

End Class
