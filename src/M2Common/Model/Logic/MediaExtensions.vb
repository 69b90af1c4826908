' Converts media rows into view objects, builds playable stream addresses, converts between
' wall-clock times and media positions, and decides whether media can be shown. ToSummaryView,
' ToOutlineView and ToLiveMediaView all get their StreamURL from CalcStreamURL. CalcStreamURL
' starts from the address chosen by M2Common.MediaExtensions.MediaURLAny, which prefers the MP4
' address. Its output then depends on the current request's user agent, read from Main.Master.
' When a media row has no transcript, the time conversions fall back to the media's Created time.
Imports System.Runtime.CompilerServices
Imports M2Common.Model.Abstraction
Imports DB_1_0
Imports M2Common.Model

Namespace Model.Logic
Public Module MediaExtensions

    ''' <summary>
    ''' Looks in a TempMediaFile table held in the same DataSet and uses only the first row whose
    ''' MediaID and FileFormat match. The name is MediaID_Height.FileFormat; for example MediaID 7,
    ''' Height 720 and "mp4" give "7_720.mp4". A null row, a missing table, no match or any
    ''' exception all give "".
    ''' </summary>
    Public Function GetFileName(media As DB_1_0.MediaRow, fileFormat As String) As String
        If (media Is Nothing) Then
            Return ""
        End If
        Try
            Dim tableName As String = "TempMediaFile"
            Dim ds = media.Table.DataSet
            If Not ds.Tables.Contains(tableName) Then
                Return ""
            End If
            Dim rows = ds.Tables(tableName).Select("MediaID=" & media.MediaID & " AND FileFormat=" & Util.SQLStr(fileFormat))
            If rows Is Nothing OrElse rows.Count <= 0 Then
                Return ""
            End If
            Return rows(0)("MediaID").ToString + "_" + rows(0)("Height").ToString + "." + rows(0)("FileFormat").ToString
        Catch ex As Exception
        End Try
        Return ""
    End Function

    <Extension()>
    Public Function ToSummaryView(oMedia As MediaRow) As M2Common.Model.Abstraction.MediaSummaryView
        If oMedia Is Nothing Then
            Return Nothing
        End If
        ' A media row without a file format produces no view at all, not a view with empty fields.
        If oMedia.IsFileFormatNull() Then
            Return Nothing
        End If
        Return New Abstraction.MediaSummaryView With {
            .FileFormat = oMedia.FileFormat,
            .ID = oMedia.MediaID,
            .StreamURL = CalcStreamURL(oMedia)
        }
    End Function

    <Extension>
    Public Function ToOutlineView(oMedia As MediaRow) As M2Common.Model.Abstraction.MediaOutlineView
        If oMedia Is Nothing Then
            Return Nothing
        End If
        If oMedia.IsFileFormatNull() Then
            Return Nothing
        End If
        Return New Abstraction.MediaOutlineView With {
        .FileFormat = oMedia.FileFormat,
        .ID = oMedia.MediaID,
        .StreamURL = CalcStreamURL(oMedia)
        }
    End Function
    <Extension()>
    Public Function ToLiveMediaView(oMedia As MediaRow) As MediaLiveSummaryView
        Dim oView As New MediaLiveSummaryView()
        oView.ID = oMedia.MediaID
        oView.StreamURL = CalcStreamURL(oMedia)
        Dim oMeeting = oMedia.MeetingRow
        If oMeeting IsNot Nothing Then
            oView.Date = oMeeting.MeetingDate
            ' The description reads "Group - Type @ Location", and each missing part becomes
            ' "Unknown".
            oView.Description = oMedia.Util().GetMeetingGroupName(oMedia.MeetingRow.DepartmentID, "Unknown") & " - " & If(oMeeting.MeetingTypeRow IsNot Nothing, oMeeting.MeetingTypeRow.MeetingTypeName, "Unknown") & " @ " & If(oMeeting.MeetingLocationRow IsNot Nothing, oMeeting.MeetingLocationRow.MeetingLocationName, "Unknown")
            oView.WebcastURL = Main.Master.GetWebcastUrl(oMeeting)
            oView.MeetingOrEvent = oMeeting.ToTypedLookup()
            If oMeeting.MeetingTypeRow IsNot Nothing Then
                oView.MeetingOrEventType = MappingHelper.ToTypedLookup(oMeeting.MeetingTypeRow)

            End If
        End If
        ' This runs after the meeting block, so when a row has both a meeting and an event, the
        ' event's date, title, webcast URL and lookup replace the meeting's. If the event has no
        ' type row, the meeting's type lookup stays.
        Dim oEvent = oMedia.MediaEventRow
        If oEvent IsNot Nothing Then
            oView.Date = oEvent.EventDate
            oView.Description = oEvent.Title
            oView.WebcastURL = Main.Master.GetWebcastUrl(oEvent)
            oView.MeetingOrEvent = oEvent.ToTypedLookup()
            If oEvent.MediaEventTypeRow IsNot Nothing Then
                oView.MeetingOrEventType = MappingHelper.ToTypedLookup(oEvent.MediaEventTypeRow)
            End If
        End If

        Return oView

    End Function
    <Extension()>
    Public Function ToTranscriptView(mediaRow As MediaRow) As MediaTranscriptView
        Dim oView = New MediaTranscriptView()
        oView.Created = mediaRow.Created
        ' The encoder view receives the MeetingID, or 0 when FieldValueSafe cannot read it.
        oView.Encoder = mediaRow.MediaEncoderRow.ToRemoteControlView(mediaRow.FieldValueSafe(Of Integer)("MeetingID", 0))
        oView.FileFormat = mediaRow.FieldValueSafe(Of String)("FileFormat", "")
        oView.FileUpdated = mediaRow.FieldValueSafe(Of Date)("FileUpdated", Date.MinValue)
        oView.Updated = mediaRow.Updated
        oView.ID = mediaRow.MediaID
        oView.Meeting = mediaRow.Meeting
        oView.Status = mediaRow.MediaStatusID
        ' The meeting's transcript is used first and the media event's only when there is no
        ' MeetingID. With neither, Transcript is left unset, and the time conversions below then
        ' use Created.
        If mediaRow.IsMeetingIDNull = False Then
            oView.Transcript = mediaRow.DS.Transcript.FindTableRow(Of TranscriptRow)("MeetingID = " & mediaRow.MeetingID).ToDetailModel()
        ElseIf mediaRow.IsMediaEventIDNull = False Then
            oView.Transcript = mediaRow.DS.Transcript.FindTableRow(Of TranscriptRow)("MediaEventID = " & mediaRow.MediaEventID).ToDetailModel()
        End If

        oView.URLInfo = mediaRow.URLInfo
        Return oView
    End Function
    ''' <summary>
    ''' For HTML5 clients with MediaID 5, "x/live.isml" becomes
    ''' "x/live.isml/Events(5)/manifest(format=m3u8-aapl).m3u8". Likewise "x/a.ism" becomes
    ''' "x/a-m3u8-aapl.ism/Events(5)/manifest(format=m3u8-aapl).m3u8". For other clients both
    ''' suffixes just get "/manifest" appended. Any other address is returned unchanged.
    ''' </summary>
    Public Function CalcStreamURL(oMedia As MediaRow) As String
        If oMedia Is Nothing Then
            Return String.Empty
        End If
        Dim strMediaUrl As String = M2Common.MediaExtensions.MediaURLAny(oMedia)
        If Util.Empty(strMediaUrl) Then
            Return String.Empty
        End If
        If Main.Master.ConnectionInfo.UserAgent.ShouldUseHtml5Video Then
            ' For iOS, this gets a little complicated. To get a playback URL
            ' for a live stream, the smoothstream URL must be converted to an HLS URL.
            Dim mediaID As String = ""
            ' A MediaID of 0 leaves the Events(...) segment out of the manifest path.
            If oMedia.MediaID <> 0 Then
                mediaID = "/Events(" & oMedia.MediaID & ")"
            End If
            If strMediaUrl.EndsWith(".isml") Then
                strMediaUrl = strMediaUrl & mediaID & "/manifest(format=m3u8-aapl).m3u8"
            End If

            ' After the .isml branch the address ends in .m3u8, so this check cannot rewrite it a
            ' second time. Replace acts on every ".ism" in the address, not only the final one.
            If strMediaUrl.EndsWith(".ism") Then
                strMediaUrl = strMediaUrl.Replace(".ism", "-m3u8-aapl.ism" & mediaID & "/manifest(format=m3u8-aapl).m3u8")    ' add the playlist type to the iOS manifest if it was not present before
            End If

        Else
            If strMediaUrl.EndsWith(".isml") OrElse strMediaUrl.EndsWith(".ism") Then
                strMediaUrl = strMediaUrl & "/manifest"
            End If

        End If
        Return strMediaUrl
    End Function
    <Extension()>
    Public Function CalcMediaPositionFromStartTime(oMedia As Abstraction.IMediaTranscriptView, dTime As Date, fUseOriginalTime As Boolean) As Decimal?
        ' Without a transcript the position is the number of seconds since Created. For example,
        ' Created 10:00:00 and dTime 10:01:30 give 90, and a time before Created gives a negative
        ' value.
        If oMedia.Transcript Is Nothing Then
            Return (dTime - oMedia.Created).TotalSeconds
        End If
        Return oMedia.Transcript.GetMediaPositionFromTime(dTime, fUseOriginalTime)
    End Function

    <Extension()>
    Public Function CalcMediaPositionFromStartTimeEx(oMedia As Abstraction.IMediaTranscriptView, dTime As Date, fUseOriginalTime As Boolean) As MediaPositionEstimate
        If oMedia.Transcript Is Nothing Then
            ' This is the same fallback as the method above, marked Unrecognized because no
            ' transcript line was matched.
            Return New MediaPositionEstimate((dTime - oMedia.Created).TotalSeconds, TranscriptLineType.Unrecognized)
        End If
        Return oMedia.Transcript.GetMediaPositionFromTimeEx(dTime, fUseOriginalTime)
    End Function

    ''' <summary>
    ''' Given a position in the media file, this method attempts to determine the current time within the meeting.
    ''' </summary>
    ''' <remarks>
    ''' Much of the complexity in this method involves dealing with a transcript that contains trimmed video. At one time, M2 supported 
    ''' live broadcasts that were trimmed automatically and assigned an OriginalMediaPosition value. This value represented the time shift
    ''' between what was seen on the screen and what was showing in the trimmed video.
    ''' </remarks>
    <Extension()>
    Public Function CalcStartTimeFromMediaPosition(oMedia As Abstraction.IMediaTranscriptView, iPosition As Decimal, fIsTrimmedVideo As Boolean) As Date
        ' This is the inverse of the fallback above: Created plus the position, so 90 seconds
        ' after 10:00:00 gives 10:01:30.
        If oMedia.Transcript Is Nothing Then
            Return oMedia.Created.AddSeconds(iPosition)
        End If

        Return oMedia.Transcript.CalcStartTimeFromMediaPosition(iPosition, fIsTrimmedVideo)
    End Function

    ''' <summary>
    ''' Determines whether the media can be viewed by a user.
    ''' </summary>
    <Extension()>
    Public Function IsMediaViewable(Media As MediaRow) As Boolean
        If Media Is Nothing Then
            Return False
        End If
        ' The checks run in order: a media file format, then a URL, then a Complete status. Only
        ' then do recording states need a G2 encoder, and Live needs an encoder with a broadcast
        ' URL.
        If Util.IsNullOrEmpty(Media.GetFileFormat(DataFileType.Media)) Then
            Return False
        End If

        If Media.URLInfo.MediaURLAny Is Nothing Then
            Return False
        End If

        If Media.MediaStatusID = MediaStatus.Complete Then
            Return True
        End If

        ' The encoder is looked up only for media that is not yet Complete.
        Dim oEncoder = Media.Encoder()

        If (Media.MediaStatusID = MediaStatus.Recording _
            OrElse Media.MediaStatusID = MediaStatus.Paused _
            OrElse Media.MediaStatusID = MediaStatus.Recording24x7) _
            AndAlso oEncoder IsNot Nothing AndAlso oEncoder.IsG2Encoder Then
            Return True
        End If

        If Media.MediaStatusID = MediaStatus.Live AndAlso oEncoder IsNot Nothing AndAlso Not Util.IsNullOrEmpty(oEncoder.NetworkInfo.BroadcastURL) Then
            Return True
        End If
        Return False
    End Function

    <Extension()>
    Public Function CurrentlyRecordingMeeting(encoder As Abstraction.IMediaEncoder) As MeetingLookup
        ' Only Starting, Paused and Recording report the most recent recorded meeting; every other
        ' status gives Nothing.
        Select Case encoder.Status
            Case MediaTraq.MediaEncoderStatusOld.Starting, MediaTraq.MediaEncoderStatusOld.Paused, MediaTraq.MediaEncoderStatusOld.Recording
                Return encoder.MostRecentRecordedMeeting
        End Select
        Return Nothing

    End Function


End Module
End Namespace
