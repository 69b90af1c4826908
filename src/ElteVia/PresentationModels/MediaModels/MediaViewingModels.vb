' Defines the view models that carry media records through viewing, search, status, creation,
' upload, transcoding and transcript upload, plus an extension that picks one URL from a set. The
' progress views turn separate meeting and event IDs into one typed lookup, with the meeting
' taking precedence. The upload view derives its finished state, fraction and message from two
' byte counts. The transcode request derives its source format from the source URI when none is
' stored.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc

Namespace PresentationModels.MediaModels

    Public Module MediaURLExtensions

        <System.Runtime.CompilerServices.Extension()>
        Public Function BestQuality(ByVal urls As IEnumerable(Of PresentationModels.MediaModels.MediaURL)) As PresentationModels.MediaModels.MediaURL
            ' Empty input yields Nothing rather than a URL, so callers must check the result.
            If M2Common.Util.IsEmpty(urls) Then Return Nothing
            ' Each URL scores Quality times ten, plus one if its source format, lowercased, is
            ' mp4. For whole-number qualities, quality always outranks format: quality 3 webm
            ' scores 30 and quality 2 mp4 scores 21, while quality 3 mp4 scores 31 and wins the
            ' tie.
            Return M2Common.MaxElement(urls, Function(u) (u.Quality * 10) + If(MediaURL.GetSourceFormatFromFile(u.Format).ToLower = "mp4", 1, 0))
        End Function

    End Module

    ''' <summary>
    ''' Carries the URLs and files found for one media record, together with whether it was
    ''' transcoded and whether it is viewable.
    ''' </summary>
    Public Class MediaURLInfo

        Public Property ID As Integer
        Public Property SourceFormat As String
        Public Property StreamURLs As New List(Of MediaURL)
        Public Property DownloadURLS As New List(Of MediaURL)
        Public Property DownloadFiles As New List(Of Documentmodels.DataFileModel)
        Public Property WasTranscoded As Boolean
        ''' <summary>
        ''' Debugging information on how this media was retrieved/routed
        ''' </summary>
        Public Property RoutingInfo As String
        Public Property IsViewable As Boolean

    End Class

    ''' <summary>
    ''' Minimal status row pairing a media ID with its file format.
    ''' </summary>
    Public Class MediaStatusView

        Public Property ID As Integer
        Public Property FileFormat As String
        Public Property Status As MinuteTraqMisc.Enums.MediaStatus

    End Class

End Namespace

Namespace PresentationModels.MediaModels

    ''' <summary>
    ''' Represents a shortened version of the media record (used for things like search results)
    ''' </summary>
    Public Class MediaShortModel
        Implements IWithIDInt
        ''' <summary>
        ''' ID doubles as the IWithIDInt key.
        ''' </summary>
        Public Property ID As Integer Implements IWithIDInt.ID

        Public Property FileFormat As String
        Public Property StreamURLs As MediaURL()
        Public Property StreamURL As String
        Public Property DownloadURLs As MediaURL()
        ''' <summary>
        ''' Represents the Transcoder or Capture System that created the media
        ''' </summary>
        Public Property Encoder As MinuteTraqMisc.LookupModels.Lookup

        ''' <summary>
        ''' Returns the status of the media
        ''' </summary>
        Public Property Status As MinuteTraqMisc.Enums.MediaStatus
        Public Property MtgEvtStart As String
        ''' <summary>
        ''' only present on the transcodeProgress page
        ''' </summary>
        Public Property ServerTime As String

    End Class

End Namespace

Namespace PresentationModels.MediaModels
    ''' <summary>
    ''' Tracks a transcode of one media record: target format and preset, whether a new record is
    ''' made, and completion and duration once they are known.
    ''' </summary>
    Public Class MediaTranscodeProgressView

        Public ID As Integer
        Public Property MeetingOrEvent As LookupModels.TypedLookup

        <FileFormatValidation(False)>
        Public Property FileFormat As String

        Public Property EncodingPreset As Enums.MediaEncoderPreset
        Public Property CreateNewMediaRecord As Boolean

        Public Property Encoder As LookupModels.Lookup

        Public Property FinishedTranscoding As Boolean
        ''' <summary>
        ''' Nullable, so an unknown duration stays distinct from zero.
        ''' </summary>
        Public Property MediaDuration As Integer?

        ''' <summary>
        ''' Leaves every member at its default, so MeetingOrEvent and Encoder stay Nothing.
        ''' </summary>
        Public Sub New()

        End Sub

        Public Sub New(mediaID As Integer, meetingID As Integer, mediaEventID As Integer, EncoderID As Integer, Preset As Enums.MediaEncoderPreset)

            Me.ID = mediaID
            Me.EncodingPreset = Preset

            ' A positive meeting ID wins over the event ID: meetingID 12 with mediaEventID 7 gives
            ' a Meeting lookup with ID 12. The event is used only when meetingID is zero or less,
            ' and if neither is positive MeetingOrEvent stays Nothing.
            If meetingID > 0 Then
                Me.MeetingOrEvent = New LookupModels.TypedLookup With {.ID = meetingID, .TableType = Enums.M2Table.Meeting}
            ElseIf mediaEventID > 0 Then
                Me.MeetingOrEvent = New LookupModels.TypedLookup With {.ID = mediaEventID, .TableType = Enums.M2Table.MediaEvent}
            End If

            ' Encoder is a lookup with only its ID filled, even when EncoderID is zero.
            Me.Encoder = New LookupModels.Lookup With {.ID = EncoderID}

        End Sub

        Public Sub New(Media As PresentationModels.MediaModels.MediaRecordingView, EncoderID As Integer,
                       TranscodingPreset As MinuteTraqMisc.Enums.MediaEncoderPreset)
            ' Chains to the ID-based constructor after converting the view's ID with ToInt, then
            ' copies the file format, which the chained constructor does not set.
            Me.New(M2Common.CommonUtil.CommonUtilMod.ToInt(Media.ID), Media.MeetingID, Media.MediaEventID, EncoderID, TranscodingPreset)

            Me.FileFormat = Media.FileFormat
        End Sub

        Public Sub New(Media As M2Common.Media, EncoderID As Integer, TranscodingPreset As MinuteTraqMisc.Enums.MediaEncoderPreset)
            Me.New(Media.ID, Media.MeetingID, Media.MediaEventID, EncoderID, TranscodingPreset)

            ' FileFormat is set only when a media row is loaded; otherwise it stays Nothing.
            If Media.MediaRow IsNot Nothing Then
                Me.FileFormat = M2Common.Ne(Media.MediaRow.SourceFormat, "")
            End If
        End Sub

    End Class

    ''' <summary>
    ''' Reports upload progress for one media file in bytes and builds the status text shown while
    ''' the upload runs.
    ''' </summary>
    Public Class MediaUploadProgressView
        Public Property ID As Integer
        Public Property MeetingOrEvent As LookupModels.TypedLookup

        <FileFormatValidation(False)>
        Public Property FileFormat As String

        Public Property Encoding As PresentationModels.MediaEncoderModels.EncodingSettingsView

        Public Property BytesUploaded As Int64
        Public Property BytesTotal As Int64

        Public Property Encoder As LookupModels.Lookup

        Public ReadOnly Property IsMP4 As Boolean
            Get
                ' The comparison ignores case, so MP4 and mp4 both count.
                Return M2Common.EqualsIgnoreCase(M2Common.Ne(Me.FileFormat, ""), "mp4")
            End Get
        End Property

        Public ReadOnly Property UploadFinished As Boolean
            Get
                ' True when the uploaded count meets or passes the total, which includes the case
                ' where both are still zero.
                Return (Me.BytesUploaded >= Me.BytesTotal)
            End Get
        End Property

        Public ReadOnly Property UploadPercent As Double
            Get
                ' A zero total returns 0 instead of dividing, which would give NaN or infinity.
                If Me.BytesTotal = 0 Then Return 0
                ' The result is a fraction from 0 to 1, not a percent: 512 of 2048 bytes gives
                ' 0.25.
                Return Me.BytesUploaded / Me.BytesTotal
            End Get
        End Property

        Public ReadOnly Property ProgressMessage As String
            Get

                ' This branch reads Encoding.Bitrate, so Encoding must be set while BytesUploaded
                ' is below BytesTotal. The percent is the fraction times 100 with two decimals, so
                ' 512 of 2048 bytes shows 25.00.
                If Me.BytesUploaded < Me.BytesTotal Then

                    Return String.Format("Uploading {0}_{1} : {2} of {3} bytes uploaded ({4}%)",
                                         Me.Encoding.Bitrate, Me.FileFormat,
                                         Me.BytesUploaded, Me.BytesTotal,
                                         (Me.UploadPercent * 100.0).ToString("0.00"))

                Else

                    ' Once the upload is finished, only the total is reported.
                    Return "Uploaded (" & Me.BytesTotal & " bytes)"

                End If

            End Get
        End Property

        Public Sub New()

        End Sub


        ''' <summary>
        ''' Uses the same meeting-before-event rule as the transcode progress view, but takes the
        ''' encoder from the recording view instead of building one from an ID. FileFormat and
        ''' Encoding are left unset.
        ''' </summary>
        Public Sub New(media As MediaModels.MediaRecordingView)
            Me.ID = M2Common.CommonUtil.CommonUtilMod.ToInt(media.ID)

            If media.MeetingID > 0 Then
                Me.MeetingOrEvent = New LookupModels.TypedLookup With {.ID = media.MeetingID, .TableType = Enums.M2Table.Meeting}
            ElseIf media.MediaEventID > 0 Then
                Me.MeetingOrEvent = New LookupModels.TypedLookup With {.ID = media.MediaEventID, .TableType = Enums.M2Table.MediaEvent}
            End If

            Me.Encoder = media.Encoder
        End Sub

    End Class

End Namespace

Namespace PresentationModels.MediaModels
    Public Class MediaCreateView

        ''' <summary>
        ''' Required makes validation reject a create request that has no meeting or event.
        ''' </summary>
        <Required>
        Public Property MeetingOrEvent As LookupModels.TypedLookup
        ''' <summary>
        ''' Nullable, so the publish date may be omitted.
        ''' </summary>
        Public Property PublishDate As Date?

    End Class

    Public Class MediaSummaryView

        ''' <summary>
        ''' ID of the media record
        ''' </summary>
        Public Property ID As Integer
        Public Property Status As Enums.MediaStatus

    End Class

    Public Class MediaTranscodeRequestView

        ''' <summary>
        ''' New requests default to web upload and not paused until a caller changes them.
        ''' </summary>
        Public Sub New()
            mIsWebUpload = True
            Me.StartedPaused = False
        End Sub

        Public Property SourceFileURI As String
        Public Property Preset As Enums.MediaEncoderPreset
        Public Property StartedPaused As Boolean

        Public Property FileName As String

        Public Property SourceFormat As String
            Get
                ' When the stored format is missing or only whitespace, the getter derives one
                ' from SourceFileURI on every read, so a later URI change moves the result. A set
                ' value takes over once it has visible characters.
                If M2Common.IsNullOrEmptyOrWhitespace(mSourceFormat) Then
                    Return M2Common.GetFileFormat(Me.SourceFileURI)
                End If
                Return mSourceFormat
            End Get
            Set(value As String)
                ' Stores the value as given; a blank value makes the getter fall back to the URI
                ' again.
                mSourceFormat = value
            End Set
        End Property
        Private mSourceFormat As String

        Public Property IsWebUpload As Boolean
            Get
                Return mIsWebUpload
            End Get
            Set(value As Boolean)
                mIsWebUpload = value
            End Set
        End Property
        Private mIsWebUpload As Boolean

    End Class

    Public Class MediaTranscodeResponseView

        ''' <summary>
        ''' Int64 job ID, returned together with the job's status after a transcode is requested.
        ''' </summary>
        Public Property TranscodeJobID As Int64
        Public Property TranscodeStatus As Enums.TranscodeStatus

    End Class

    ''' <summary>
    ''' Carries a transcript as a URI, raw bytes and a file format.
    ''' </summary>
    Public Class MediaTranscriptUploadView

        Public TranscriptURI As String
        Public TranscriptContents As Byte()
        Public TranscriptFileFormat As String

    End Class

    ''' <summary>
    ''' Holds temporary S3 credential parts. The expiration is nullable, so a set without a known
    ''' expiry can be represented.
    ''' </summary>
    Public Class S3Credentials

        Public Property _accessKeyId As String
        Public Property _expiration As Date?
        Public Property _secretAccessKey As String
        Public Property _sessionToken As String

    End Class
End Namespace
