' Holds one media item prepared for playback: its meeting or event, encoder, description, and
' lists of stream URLs, download URLs and download files. The mutable lists are exposed directly
' to class callers. Private explicit interface members give IMediaWithUrls and IMediaLite callers
' array copies of those lists and forward ID, encoder and description unchanged. Status,
' transcript and routing details are read-only views over private fields.
Imports MinuteTraqMisc

Namespace PresentationModels.MediaModels

    Public Class MediaViewingModel
        Implements IMediaWithUrls

        Public ID As Integer
        Public MeetingOrEvent As LookupModels.TypedLookup

        Public Encoder As LookupModels.Lookup
        Public Description As String

        ''' <summary>
        ''' The lists start empty so that the interface members' ToArray calls have a list to copy
        ''' on a fresh instance.
        ''' </summary>
        Public Property StreamURLs As New List(Of MediaURL)
        Public Property DownloadURLS As New List(Of MediaURL)
        Public Property DownloadFiles As New List(Of PresentationModels.DocumentModels.DataFileModel)

        Public Property Stream_archive_URL As String

        Private mHasTranscript As Boolean
        Private mStatus As MinuteTraqMisc.Enums.MediaStatus
        Private mRoutingDiagnosticInfo As String

        ''' <summary>
        ''' True only when both the stream and the download URL lists are empty by
        ''' M2Common.Util.IsEmpty; DownloadFiles is not checked, so a model with files but no URLs
        ''' still counts as empty.
        ''' </summary>
        Public Function IsEmpty() As Boolean
            Return M2Common.Util.IsEmpty(Me.StreamURLs) AndAlso M2Common.Util.IsEmpty(Me.DownloadURLS)
        End Function

        Public ReadOnly Property HasTranscript As Boolean
            Get
                Return mHasTranscript
            End Get
        End Property

        ''' <summary>
        ''' Explicit interface members are private, so callers reach them only through an IMediaLite
        ''' or IMediaWithUrls reference, and each one forwards to the matching public member.
        ''' </summary>
        Private ReadOnly Property IMediaLite_Description As String Implements IMediaLite.Description
            Get
                Return Me.Description
            End Get
        End Property

        Private ReadOnly Property IMediaLite_Encoder As LookupModels.Lookup Implements IMediaLite.Encoder
            Get
                Return Me.Encoder
            End Get
        End Property

        ''' <summary>
        ''' Unlike the others, Status is public and also satisfies IMediaLite.Status, so one member
        ''' serves both class and interface callers.
        ''' </summary>
        Public ReadOnly Property Status As MinuteTraqMisc.Enums.MediaStatus Implements IMediaLite.Status
            Get
                Return mStatus
            End Get
        End Property


        Private ReadOnly Property IMediaWithUrls_DownloadFiles As Documentmodels.DataFileModel() Implements IMediaWithUrls.DownloadFiles
            Get
                ' ToArray copies the list on every read, so interface callers get a snapshot, and
                ' changes to that array do not reach DownloadFiles.
                Return Me.DownloadFiles.ToArray()
            End Get
        End Property

        Private ReadOnly Property IMediaWithUrls_DownloadURLs As MediaURL() Implements IMediaWithUrls.DownloadURLs
            Get
                Return Me.DownloadURLS.ToArray()
            End Get
        End Property

        Private ReadOnly Property IMediaLite_ID As Integer Implements IMediaLite.ID
            Get
                Return ID
            End Get
        End Property

        Private ReadOnly Property IMediaLite_MeetingOrEvent As LookupModels.TypedLookup Implements IMediaLite.MeetingOrEvent
            Get
                Return MeetingOrEvent
            End Get
        End Property

        ''' <summary>
        ''' Same copy-on-read as the download members: items added to StreamURLs later are not seen
        ''' in an array already returned.
        ''' </summary>
        Private ReadOnly Property IMediaWithUrls_StreamURLs As MediaURL() Implements IMediaWithUrls.StreamURLs
            Get
                Return Me.StreamURLs.ToArray()
            End Get
        End Property

        ''' <summary>
        ''' Debugging information on how this media was retrieved/routed
        ''' </summary>
        Public ReadOnly Property RoutingDiagnosticInfo As String
            Get
                Return mRoutingDiagnosticInfo
            End Get
        End Property

    End Class

End Namespace
