' Presentation models for a media recording and its playback links. MediaRecordingView ties a
' recording to its meeting or media event, an optional transcript and a MediaURLInfo whose stream
' and download lists it exposes through IMediaWithUrls. Conversions between wall-clock time and
' media position go through the transcript when it has lines and otherwise fall back to a plain
' seconds offset from Created. MediaURL describes one rendition: it rewrites its raw URL into the
' forms a Silverlight player, an iOS player or an FTP client expects, and it derives display names
' and streaming or download eligibility from format, quality, aspect ratio and URL type.
' QualityComparer orders renditions by quality, and MediaPositionEstimate pairs a position with
' the transcript line type it was based on.
Imports LM.Auth.Models
Imports M2Common
Imports M2Common.Enums
Imports ElteVia.Models.PresentationModels
Imports ElteVia.Models.PresentationModels.AgencyModels
Imports MinuteTraqMisc.Enums
Imports LM.Auth.Constants
Imports ElteVia.PresentationModels.DocumentModels
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.TranscriptModels
Imports ElteVia.PresentationModels.MediaEventModels
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports M2Common.Extensions

Namespace PresentationModels.MediaModels
	Public Class MediaRecordingView
		Implements IMediaWithUrls

		Public Property ID As Long
		Public Property Created As DateTime
		Public Property Updated As DateTime
		Public Property FileFormat As String
		Public Property FileUpdated As DateTime
		Public Property Status As MinuteTraqMisc.Enums.MediaStatus Implements IMediaLite.Status
		Public Property URLInfo As New MediaURLInfo
		Public Property Encoder As Lookup
		Public Property Meeting As MeetingSummary
		Public Property [Event] As MediaEventSummary
		Public Property Transcript As TranscriptView = Nothing
		Public Property Published As DateTime?

        Public Property EncodingPreset As MediaEncoderPreset

        Public Property MtgEvtStart As String
        Public Property ServerStart As String
        Public Property ServerTime As String
        Public Property Stream_Archive_URL As String

        ''' <summary>
        ''' Anchors a time to the recording's start. Example: Created is 19:00 and newTime is 01:30
        ''' on the same day, so the difference is -17.5 h. That is within 23 h, so no first merge
        ''' happens. It is also outside the -1..23 window, and hour 1 is earlier than hour 19, so
        ''' the result is 01:30 on the day after Created.
        ''' </summary>
        Public Function FixDate(newTime As DateTime) As DateTime
            Dim diff As TimeSpan = Created - newTime
            Dim hoursDiff As Double = Math.Abs(diff.TotalHours)

            ' A time more than 23 h away from Created, such as a bare time of day on an unrelated
            ' date, is first merged with Created before the window test.
            If hoursDiff > 23 Then
                newTime = Util.DateTimeMerge(Created, newTime)
            End If

            diff = newTime - Created
            hoursDiff = diff.TotalHours

            ' Keeps anything from one hour before Created up to 23 hours after it. A time that is
            ' earlier but has an hour at or after Created's hour, such as 20:00 the previous day
            ' against 19:00, is merged onto Created's own day.
            If hoursDiff >= -1 AndAlso hoursDiff <= 23 Then
                'time didn't change dates
                Return newTime
            ElseIf newTime.Hour < Created.Hour Then
                'new time is early AM following evening start
                Return Util.DateTimeMerge(Created.AddDays(1), newTime)
            Else
                Return Util.DateTimeMerge(Created, newTime)
            End If
        End Function

		''' <summary>
		''' Zero means no meeting is attached. MeetingOrEvent and GetMediaTitle rely on that, so a
		''' real meeting must never have ID 0. MediaEventID below follows the same rule.
		''' </summary>
		Public ReadOnly Property MeetingID As Integer
			Get
                If Meeting Is Nothing Then Return 0
                Return Meeting.ID
            End Get
		End Property
		Public ReadOnly Property MediaEventID As Integer
			Get
                If [Event] Is Nothing Then Return 0
                Return [Event].ID
            End Get
		End Property

		''' <summary>
		''' Without transcript lines the position is just the seconds elapsed since Created, and
		''' fUseOriginalTime is ignored. For example, 90 s after Created gives 90, and a time before
		''' Created gives a negative value.
		''' </summary>
		Public Function CalcMediaPositionFromStartTime(dTime As DateTime, fUseOriginalTime As Boolean) As Decimal?
            If Transcript Is Nothing OrElse Util.IsEmpty(Transcript.Lines) Then
                Return CDec((dTime - Created).TotalSeconds)
            Else
                Return Transcript.GetMediaPositionFromTime(dTime, fUseOriginalTime)
            End If
        End Function
        Public Function CalcMediaPositionFromStartTimeEx(dTime As DateTime, fUseOriginalTime As Boolean) As MediaPositionEstimate
            If Transcript Is Nothing OrElse Util.IsEmpty(Transcript.Lines) Then
                ' The Unrecognized line type marks an estimate that was made without a transcript.
                Return New MediaPositionEstimate(CDec((dTime - Created).TotalSeconds), M2Common.TranscriptLineType.Unrecognized)
            Else
                Return Transcript.GetMediaPositionFromTimeEx(dTime, fUseOriginalTime)
            End If
        End Function
		''' <summary>
		''' This is the inverse of the fallback above: position 90 without a transcript gives
		''' Created plus 90 seconds, and fIsTrimmedVideo only matters when the transcript is used.
		''' </summary>
		Public Function CalcStartTimeFromMediaPosition(iPosition As Decimal, fIsTrimmedVideo As Boolean) As DateTime
            If Transcript Is Nothing OrElse Util.IsEmpty(Transcript.Lines) Then
                Return Created.AddSeconds(CDbl(iPosition))
            Else
                'where's the position >iPosition and the most recent line before it?
                Return Transcript.CalcStartTimeFromMediaPosition(iPosition, fIsTrimmedVideo)
            End If
        End Function

        Public ReadOnly Property HasTranscript As Boolean
            Get
                Return Transcript IsNot Nothing AndAlso Util.Ne(Transcript.Lines).Count > 0
            End Get
        End Property

		''' <summary>
		''' Builds the group name and the meeting type name joined by a hyphen, for example
		''' "Council-Regular". Media with only an event gets an empty description.
		''' </summary>
		Private ReadOnly Property Description As String Implements IMediaLite.Description
			Get
				If Meeting IsNot Nothing Then
					Return Meeting.MeetingGroup.Name & "-" & Meeting.Type.Name
				Else
					Return ""
				End If

			End Get
		End Property

        Private ReadOnly Property IMediaLite_Encoder As Lookup Implements IMediaLite.Encoder
            Get
                Return Encoder
            End Get
        End Property

        Private ReadOnly Property DownloadURLs As MediaURL() Implements IMediaWithUrls.DownloadURLs
            Get
                Return URLInfo.DownloadURLS.ToArray
            End Get
        End Property

        Private ReadOnly Property DownloadFiles As DataFileModel() Implements IMediaWithUrls.DownloadFiles
            Get
                Return URLInfo.DownloadFiles.ToArray
            End Get
        End Property

        ''' <summary>
        ''' CInt throws OverflowException if the Long ID is outside the Integer range.
        ''' </summary>
        Private ReadOnly Property ID_Integer As Integer Implements IMediaLite.ID
            Get
                Return CInt(ID)
            End Get
        End Property

        ''' <summary>
        ''' Reports the meeting; event media with no meeting reports its event. With neither set, meeting 0.
        ''' </summary>
        Private ReadOnly Property MeetingOrEvent As TypedLookup Implements IMediaLite.MeetingOrEvent
            Get
                Return New TypedLookup() With {
                    .ID = If(MeetingID = 0 AndAlso MediaEventID <> 0, MediaEventID, MeetingID),
                    .TableType = If(MeetingID = 0 AndAlso MediaEventID <> 0, MinuteTraqMisc.Enums.M2Table.MediaEvent, MinuteTraqMisc.Enums.M2Table.Meeting)
                }
            End Get
        End Property

        Private ReadOnly Property StreamURLs As MediaURL() Implements IMediaWithUrls.StreamURLs
            Get
                Return URLInfo.StreamURLs.ToArray
            End Get
        End Property

        Public Class QualityComparer
            Implements IComparer(Of MediaURL)

            ''' <summary>
            ''' Sorts ascending by Quality. At equal quality an mp4 rendition compares greater than
            ''' any other format, so it sorts after it, and two different non-mp4 formats count as
            ''' equal. Format must not be Nothing when qualities tie, because ToLower is called on
            ''' it.
            ''' </summary>
            Public Function Compare(x As MediaURL, y As MediaURL) As Integer Implements IComparer(Of MediaURL).Compare
                Dim rv = x.Quality.CompareTo(y.Quality)
                If rv <> 0 Then
                    Return rv
                ElseIf x.Format.ToLower = y.Format.ToLower Then
                    Return 0
                ElseIf x.Format.ToLower = "mp4" Then
                    Return 1
                ElseIf y.Format.ToLower = "mp4" Then
                    Return -1
                Else
                    Return 0
                End If
            End Function
        End Class


        Public ReadOnly Property RoutingDiagnosticInfo As String
            Get
                Return URLInfo.RoutingInfo
            End Get
        End Property

        ''' <summary>
        ''' The meeting title takes precedence, so media linked to both a meeting and an event shows
        ''' the meeting's title.
        ''' </summary>
        Public Function GetMediaTitle() As String
            If Me.MeetingID <> 0 Then
                Return Me.Meeting.GetTitle
            ElseIf Me.MediaEventID <> 0 Then
                Return Me.Event.GetTitle
            Else
                Return ""
            End If
        End Function

		Public ReadOnly Property IsViewable As Boolean
			Get
				Return URLInfo.IsViewable
			End Get
		End Property

		Public ReadOnly Property OnDemandFileFormat As String
            Get
                If Util.IsNullOrEmpty(FileFormat) Then
                    Return String.Empty
                ElseIf Status >= MinuteTraqMisc.Enums.MediaStatus.OnDemandProcessingComplete AndAlso Util.EqualsIgnoreCase(FileFormat, "ismv") Then
                    Return "mp4"
                Else
                    Return FileFormat
                End If
            End Get
        End Property

	End Class

	''' <summary>
	''' Immutable result of a position lookup. ClosestTranscriptLineType tells callers which kind of
	''' transcript line anchored the estimate, and Unrecognized is used when no transcript was
	''' available.
	''' </summary>
	Public Class MediaPositionEstimate
		Private miPositionEstimate As Decimal?
		Private miClosestTranscriptTypeID As M2Common.TranscriptLineType
		Public ReadOnly Property PositionEstimate As Decimal?
			Get
				Return miPositionEstimate
			End Get
		End Property
		Public ReadOnly Property ClosestTranscriptLineType As M2Common.TranscriptLineType
			Get
				Return miClosestTranscriptTypeID
			End Get
		End Property

        Public Sub New(iEstimate As Decimal?, iType As M2Common.TranscriptLineType)
            miPositionEstimate = iEstimate
            miClosestTranscriptTypeID = iType
        End Sub
    End Class

    Public Class MediaPostStartTimeView
        Public Property MediaStartTime As DateTime
        Public Property MediaStartDelta As Integer
    End Class

    Public Class MediaURL
        ''' <summary>
        ''' Defaults to True and is read only in URLForIOS's Wowza branch, where it chooses https or
        ''' http for a rewritten RTMP address. mDVREnabled, read in the same branch, adds "?DVR" to
        ''' the playlist URL.
        ''' </summary>
        Private mUseHTTPS As Boolean = True
        Private mDVREnabled As Boolean = False

        Public Shared ReadOnly Property CEncodingDotComFixDate As DateTime
            Get
                Return New DateTime(2014, 10, 1)
            End Get
        End Property

        Public Property MediaID As Integer
        Public Property Created As DateTime
        Public Property AspectWidth As Short?
        Public Property AspectHeight As Short?
        Public Property URL As String
        Public Property Filename As String
        Public Property Format As String
        Public Property Quality As Integer
        Public Property DisplayName As String
        Public Property URLType As MediaURLType
        Public Property EncoderEventID As Long
        Public Property UseTallerioStreamingEngine As Boolean

        ''' <summary>
        ''' Inserts "_" and MediaID just before a trailing ".stream", compared case-insensitively,
        ''' whenever id is nonzero. Example: ".../live.stream" with MediaID 42 becomes
        ''' ".../live_42.stream". Other URLs pass through unchanged.
        ''' </summary>
        Private Function FixMeetingEventUrl(ByVal URL As String, ByVal id As Integer) As String
            Dim CStream As String = ".stream"
            If id <> 0 Then
                If Not String.IsNullOrEmpty(URL) AndAlso URL.ToLower.EndsWith(CStream) Then
                    Dim i As Integer = URL.Length - CStream.Length
                    URL = URL.Substring(0, i) & "_" & MediaID.ToString & URL.Substring(i)
                End If
            End If
            Return URL
        End Function
        ''' <summary>
        ''' Returns the index of the colon that ends the scheme, 4 for "rtmp:" and 5 for "rtmps:",
        ''' and 0 otherwise. Callers keep everything from that colon on and put a new scheme in
        ''' front of it.
        ''' </summary>
        Private Function IsRTMPUrl(url As String) As Integer
            Dim result As Integer = 0
            If Not String.IsNullOrEmpty(url) Then
                Dim urlTrimmed = url.Trim
                If urlTrimmed.StartsWith("rtmp:") Then
                    result = 4
                ElseIf urlTrimmed.StartsWith("rtmps:") Then
                    result = 5
                End If
            End If
            Return result
        End Function

        Public Property UseHTTPS As Boolean
            Get
                Return mUseHTTPS
            End Get
            Set(value As Boolean)
                mUseHTTPS = value
            End Set
        End Property
        Public Property DVREnabled As Boolean
            Get
                Return mDVREnabled
            End Get
            Set(value As Boolean)
                mDVREnabled = value
            End Set
        End Property

        Public ReadOnly Property URLForSilverlight As String
            Get
                Dim url As String = Me.URL
                If Util.IsNullOrEmpty(url) Then
                    url = String.Empty
                End If
                If url.EndsWith(".isml") OrElse url.EndsWith(".ism") Then
                    url = url & "/manifest"
                ElseIf url.EndsWith(".stream") Then
                    url = FixMeetingEventUrl(url, MediaID)
                    url = url & "/Manifest"
                ElseIf UseTallerioStreamingEngine Then
                    If Not url.EndsWith(".m3u8") Then
                        url = url & "/playlist.m3u8"
                    End If
                End If
                Dim iRTMPIndex As Integer = IsRTMPUrl(url)
                If iRTMPIndex > 0 Then
                    url = "https" & url.Substring(iRTMPIndex).Replace(":80", "")
                End If
                Return url
            End Get
        End Property

        ''' <summary>
        ''' Builds an HLS playlist address for iOS players and returns an empty string when URL is
        ''' empty. The branches are separate Ifs, but each rewrite changes the ending, so a URL ends
        ''' up matched by only one of the server-type rules.
        ''' </summary>
        Public ReadOnly Property URLForIOS As String
            Get
                If Util.IsNullOrEmpty(URL) Then
                    Return String.Empty
                Else
                    Dim url As String = Me.URL
                    Dim suffix As String = ""
                    ' Media-specific URLs point at the event for that media, for example
                    ' "/Events(42)". Otherwise the encoder's continuous event is used, for example
                    ' EncoderEventID 7 gives "/Events(7-24x7)".
                    If MediaID <> 0 Then
                        suffix = "/Events(" & MediaID & ")"
                    Else
                        suffix = "/Events(" & EncoderEventID & "-24x7)"
                    End If

                    'Windows Media Services 2008
                    If url.EndsWith(".isml") Then
                        ' Example: ".../x.isml" becomes
                        ' ".../x.isml/Events(42)/manifest(format=m3u8-aapl).m3u8", which no longer
                        ' ends in ".ism", so the next rule does not apply.
                        url = url & suffix & "/manifest(format=m3u8-aapl).m3u8"
                    End If
                    ' Replace acts on every ".ism" in the string. For ".../x.ism" the result is
                    ' ".../x-m3u8-aapl.ism/Events(42)/manifest(format=m3u8-aapl).m3u8".
                    If url.EndsWith(".ism") Then
                        url = url.Replace(".ism", "-m3u8-aapl.ism" & suffix & "/manifest(format=m3u8-aapl).m3u8")
                    End If

                    'Wowza
                    If url.EndsWith(".stream") Then
                        ' In the Wowza form, the MediaID is inserted before "/playlist.m3u8" is
                        ' appended, and then "?DVR" is appended when DVR is enabled.
                        url = FixMeetingEventUrl(url, MediaID)
                        Dim i As Integer = url.LastIndexOf("/")
                        If i > -1 Then
                            i += 1
                            url = url.Substring(0, i) & url.Substring(i)
                        End If
                        url = url & "/playlist.m3u8"
                        If mDVREnabled Then
                            url = url & "?DVR"
                        End If
                        ' Unlike the other RTMP rewrites, the http choice keeps any ":80" port,
                        ' and only the https choice strips it.
                        Dim iRTMPIndex As Integer = IsRTMPUrl(url)
                        If iRTMPIndex > 0 Then
                            If mUseHTTPS Then
                                url = "https" & url.Substring(iRTMPIndex).Replace(":80", "")
                            Else
                                url = "http" & url.Substring(iRTMPIndex)
                            End If
                        End If
                    End If

                    'Cargo
                    If UseTallerioStreamingEngine Then
                        ' This also runs after the Wowza branch. The suffix tests stop
                        ' "/playlist.m3u8" from being appended a second time to a URL that already
                        ' ends in ".m3u8" or "/playlist.m3u8?DVR".
                        If Not url.EndsWith(".m3u8") AndAlso Not url.EndsWith("/playlist.m3u8?DVR") Then
                            url = url & "/playlist.m3u8"
                        End If
                        Dim iRTMPIndex As Integer = IsRTMPUrl(url)
                        If iRTMPIndex > 0 Then
                            url = "https" & url.Substring(iRTMPIndex).Replace(":80", "")
                        End If
                    End If

                    Return url
                End If
            End Get
        End Property
        Public ReadOnly Property IsHD As Boolean
            Get
                ' Only an exact 16:9 counts as HD. AspectHeight must have a value whenever
                ' AspectWidth is 16, because .Value throws InvalidOperationException on an empty
                ' Nullable.
                If AspectWidth.HasValue AndAlso AspectWidth.Value = 16 AndAlso AspectHeight.Value = 9 Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property Ratio As String
            Get
                If AspectWidth.HasValue Then
                    ' Gives text such as "16:9" and is empty when no width is set. A missing
                    ' height leaves the text as "16:".
                    Return "" & AspectWidth & ":" & AspectHeight
                Else
                    Return ""
                End If
            End Get
        End Property
        Public ReadOnly Property AspectRatioDouble As Double?
            Get
                ' Returns Nothing when either side is missing or zero, so there is never a
                ' division by zero. For example, 16 and 9 give about 1.778.
                If AspectWidth.HasValue AndAlso AspectHeight.HasValue AndAlso AspectWidth <> 0 AndAlso AspectHeight <> 0 Then
                    Return CType(AspectWidth.Value, Double) / CType(AspectHeight.Value, Double)
                Else
                    Return Nothing
                End If
            End Get
        End Property
        Public ReadOnly Property DisplayNameShort As String
            Get
                If Util.IsNullOrEmpty(DisplayName) Then
                    Return String.Empty
                ElseIf DisplayName.Contains("(") Then
                    ' Drops a parenthesised qualifier and any trailing space, so "Live (HD)"
                    ' becomes "Live".
                    Return DisplayName.Substring(0, DisplayName.IndexOf("(")).Trim
                Else
                    Return DisplayName
                End If
            End Get
        End Property

        Public Overrides Function ToString() As String
            If AspectWidth.HasValue Then
                Return AspectWidth.ToString & ":" & AspectHeight.ToString & "->" & URL
            Else
                Return URL
            End If
        End Function

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameter shadows the URLType property. Examples: Transcode at HD quality 1080 gives
        ''' "HD 1080 (High Res)", at HD quality 480 gives "HD 480 (Low Res)", and at SD quality 360
        ''' gives "SD 360". Archived "mpeg4" at HD quality 720 gives "HD 720", and "wmv" at quality
        ''' 0 gives "WMV".
        ''' </summary>
        Private Function CalcDisplayName(ByVal URLType As MediaURLType) As String
            Select Case URLType
                Case MediaURLType.Live
                    Return "Live" & Util.IifT(IsHD, " (HD)", "")
                Case MediaURLType.DVR
                    Return "DVR" & Util.IifT(IsHD, " (HD)", "")
                Case MediaURLType.Transcode
                    If IsHD Then
                        Return "HD " & Quality & Util.IifT(Quality >= 720, " (High Res)", " (Low Res)")
                    ElseIf Quality > 0 Then
                        Return "SD " & Quality
                    Else
                        Return "SD"
                    End If
                Case MediaURLType.Archived
                    Dim QualityPrefix As String = ""
                    ' "mpeg4" counts as mp4 here, because GetSourceFormatFromFile maps it first.
                    ' Only mp4 sources get the HD/SD prefix, and any other format uses its own
                    ' name in upper case.
                    If Util.EqualsIgnoreCase(GetSourceFormatFromFile(Me.Format), "mp4") Then
                        If IsHD Then
                            QualityPrefix = "HD"
                        Else
                            QualityPrefix = "SD"
                        End If
                    Else
                        QualityPrefix = GetSourceFormatFromFile(Me.Format).ToUpper
                    End If
                    If Quality > 0 Then
                        Return QualityPrefix & " " & Quality
                    Else
                        Return QualityPrefix
                    End If
                Case Else
                    Return GetSourceFormatFromFile(Me.Format).ToUpper
            End Select
        End Function

        Public Function GetPopupJavascript(ByVal MediaPage As String, ByVal MeetingID As Integer, ByVal MeetingFormat As String, ByVal MinutesItemID As Integer) As String 'optional minutes item ID
            Return GetPopupJavascriptString(MediaPage, MeetingID, MeetingFormat, MinutesItemID)
        End Function
        Public Shared Function GetPopupJavascriptString(ByVal MediaPage As String, ByVal MeetingID As Integer, ByVal MeetingFormat As String, ByVal MinutesItemID As Integer) As String 'optional minutes item ID
            ' MediaPage is used as given and "MeetingID=" is attached directly, so it must already
            ' end with "?" or "&". Example:
            ' OpenWindow("media.aspx?MeetingID=5&MinutesItemID=9&Format=mp4"); and the
            ' MinutesItemID part is left out when it is 0.
            Dim rv As String = "OpenWindow(""" & MediaPage & "MeetingID=" & MeetingID
            If MinutesItemID <> 0 Then
                rv &= "&MinutesItemID=" & MinutesItemID
            End If
            rv &= ("&Format=" & MeetingFormat & """);")
            Return rv
        End Function
        Public Function CanBeStreamedBy(ByVal UserAgent As LM.Auth.Models.UserAgent, ByVal TranscodedByEncodingDotCom As Boolean) As Boolean
            ' A transcoded rendition can be streamed only if its source is mp4, with "mpeg4"
            ' counted as mp4.
            If Me.URLType = MediaURLType.Transcode AndAlso Not Util.EqualsIgnoreCase(GetSourceFormatFromFile(Me.Format), "mp4") Then
                Return False
            End If
            'As a configuration option, cargo could be switched to serve different sources
            'to different browsers. The availability of different original source formats 
            'might suggest some logic here to use the auto-translated wmv, etc.
            'So the UserAgent and TranscodedByEncodingDotCom parameters are here as a placeholder
            'in case such config logic is ever implemented.  
            'For now, we disqualify based on the format and quality.
            If Util.EqualsIgnoreCase(Me.Format, "ismv") Then
                ' An ismv rendition can be streamed only as a live or DVR stream. Every other
                ' format that passes the first check is allowed.
                Return Me.URLType = MediaURLType.Live Or Me.URLType = MediaURLType.DVR
            End If
            Return True
        End Function

        Public Function CanBeDownloadedBy(ByVal UserAgent As LM.Auth.Models.UserAgent) As Boolean
            If Util.EqualsIgnoreCase(Me.Format, "ismv") Then
                'don't allow ismv downloads
                Return False
            End If
            Return True
        End Function

        Public Function GetFTPURL(agency As MinuteTraqAgencyModel) As String
            Dim OutputURLBuilder = New System.Text.StringBuilder
            OutputURLBuilder.Append("ftp://")
            ' Only the user name and the password are percent-escaped, and Nothing becomes empty.
            ' The server and folder are appended exactly as given, so the folder must supply its
            ' own leading and trailing slashes.
            OutputURLBuilder.Append(Uri.EscapeDataString(If(agency.MediaFtpUserName, ""))).Append(":").Append(Uri.EscapeDataString(If(agency.MediaFtpPassword, "")))
            OutputURLBuilder.Append("@").Append(agency.MediaFtpServer)
            OutputURLBuilder.Append(agency.MediaFtpFolder)
            ' With no URL and quality 0, the file name is built as MediaID.Format, for example
            ' "42.mp4". Otherwise it is the last segment of URL, for example "x_720.mp4". If URL
            ' is Nothing but the quality is nonzero, Path.GetFileName returns Nothing, so no file
            ' name is appended.
            If Me.URL Is Nothing AndAlso Me.Quality = 0 Then
                OutputURLBuilder.Append(Me.MediaID & "." & Me.Format)
            Else
                OutputURLBuilder.Append(System.IO.Path.GetFileName(Me.URL))
            End If
            Return OutputURLBuilder.ToString
        End Function
        ''' <summary>
        ''' Only "mpeg4", in any letter case, is normalised to "mp4". Every other value, including
        ''' Nothing, is returned unchanged with its case kept.
        ''' </summary>
        Public Shared Function GetSourceFormatFromFile(mediaSourceFormat As String) As String
            If Util.EqualsIgnoreCase(mediaSourceFormat, "mpeg4") Then
                Return "mp4"
            Else
                Return mediaSourceFormat
            End If
        End Function

    End Class

End Namespace
