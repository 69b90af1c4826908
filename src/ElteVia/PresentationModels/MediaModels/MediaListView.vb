' Presentation row for one media item in a list. It also implements IWithIDInt and IMediaWithUrls,
' so the media extension helpers can filter and inspect it. Private explicit implementations map
' the interface members onto the public properties. The stream URLs, download URLs and download
' files are handed out as new arrays built with ToArray.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels.DocumentModels

Namespace PresentationModels.MediaModels
Public Class MediaListView
    Implements IWithIDInt
    Implements IMediaWithUrls

    Private mRoutingDiagnosticInfo As String

    Public Property ID As Integer Implements IWithIDInt.ID
    Public Property SourceFormat As String
    Public Property MeetingOrEvent As TypedLookup
    Public Property [Date] As DateTime
    Public Property DateFormat As String
    Public Property [Type] As String
    Public Property Description As String
    Public Property LocalVaultStatus As Enums.MediaVaultStatus
    Public Property Status As Enums.MediaStatus Implements IMediaLite.Status
    Public Property StatusMessage As String
    Public Property DurationSeconds As Integer
    Public Property Preset As Enums.MediaEncoderPreset?
    Public Property Published As DateTime?
    Public Property StreamURLs As List(Of MediaURL)
    Public Property DownloadURLS As List(Of MediaURL)
    Public Property DownloadFiles As List(Of DataFileModel)
    Public Property G1TranscodeStatus As Enums.TranscodeStatus?
    Public Property Encoder As Lookup

    ''' <summary>
    ''' Both URL lists start empty, so IsMediaViewable and the URL interface getters never call into
    ''' Nothing. DownloadFiles gets no list here, so it must be assigned before the interface
    ''' DownloadFiles getter calls ToArray on it.
    ''' </summary>
    Public Sub New()
        Me.StreamURLs = New List(Of MediaURL)
        Me.DownloadURLS = New List(Of MediaURL)
    End Sub

    ''' <summary>
    ''' An item is viewable when either list holds a URL. Status plays no part, unlike the
    ''' live-unavailable test in the extensions.
    ''' </summary>
    Public Function IsMediaViewable() As Boolean
        Return Not M2Common.Util.IsEmpty(StreamURLs) OrElse Not M2Common.Util.IsEmpty(DownloadURLS)
    End Function

    Public ReadOnly Property IsPublished() As Boolean
        Get
            ' With no Published date the item is never published. Otherwise it becomes published
            ' once local time reaches that date, so a date of tomorrow gives False today.
            Return Published.HasValue AndAlso DateTime.Now >= Published.Value
        End Get
    End Property

    Private ReadOnly Property IMediaLite_Description() As String Implements IMediaLite.Description
        Get
            Return Description
        End Get
    End Property

    Private ReadOnly Property IMediaLite_Encoder() As Lookup Implements IMediaLite.Encoder
        Get
            Return Encoder
        End Get
    End Property

    Private ReadOnly Property IMediaWithUrls_DownloadFiles() As DataFileModel() Implements IMediaWithUrls.DownloadFiles
        Get
            ' Each read copies the list into a new array, so changes made to the returned array do
            ' not reach DownloadFiles.
            Return DownloadFiles.ToArray()
        End Get
    End Property

    Private ReadOnly Property IMediaWithUrls_DownloadURLs() As MediaURL() Implements IMediaWithUrls.DownloadURLs
        Get
            Return DownloadURLS.ToArray()
        End Get
    End Property

    Private ReadOnly Property IMediaLite_ID() As Integer Implements IMediaLite.ID
        Get
            Return ID
        End Get
    End Property

    Private ReadOnly Property IMediaLite_MeetingOrEvent() As LookupModels.TypedLookup Implements IMediaLite.MeetingOrEvent
        Get
            Return MeetingOrEvent
        End Get
    End Property

    Private ReadOnly Property IMediaWithUrls_StreamURLs() As MediaURL() Implements IMediaWithUrls.StreamURLs
        Get
            Return StreamURLs.ToArray()
        End Get
    End Property

    Public ReadOnly Property RoutingDiagnosticInfo() As String
        Get
            Return mRoutingDiagnosticInfo
        End Get
    End Property

End Class
End Namespace
