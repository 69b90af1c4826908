' Plain data holders that describe media encoders at several levels of detail: a full detail
' record, a short summary, network endpoints, capability flags, lists of live media and channels,
' and two status views. The detail model is built from the network, abilities and routing objects,
' and creates each of them at construction so callers can fill in their members directly. Both
' status views have the same core members and the same legacy constructor, which reads a
' MediaEncoder element from an XML fragment. The enhanced view adds start, media, version and
' capability fields that the legacy path leaves at their initial values.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Namespace PresentationModels.MediaEncoderModels
''' <summary>
''' Exposes its key through IWithIDInt, so code written against that interface reads the same ID
''' property.
''' </summary>
Public Class EncoderDetailModel
    Implements IWithIDInt


    Property ID As Integer Implements IWithIDInt.ID
    Property Name As String
    ''' <summary>
    ''' Starts as an empty EncoderNetworkInfo, so callers can set its members without a null check;
    ''' it is Nothing only if something replaces it.
    ''' </summary>
    Property NetworkInfo As New EncoderNetworkInfo
    Property Status As MediaEncoderStatus
    Property StatusUpdated As DateTime
    ''' <summary>
    ''' Held as System.Version here, while EncoderSummaryView and EncoderStatusViewEnhanced hold the
    ''' version as a String, so copying a value between them needs a conversion such as ToString or
    ''' Version.Parse.
    ''' </summary>
    Property Version As Version
    Property Preset As MediaEncoderPreset
    Property DefaultVideoDevice As String
    Property DefaultAudioDevice As String
    Property NormalizeAudio As Boolean
    ''' <summary>
    ''' Nullable, so an unset gain level stays distinct from a gain of zero; SupportAlert below
    ''' works the same way.
    ''' </summary>
    Property AudioGainLevel As Decimal?
    Property SupportAlert As Integer?
    Property IsG2Encoder As Boolean
    Property AutoPublish As Boolean
    Property ChannelName As String
    ''' <summary>
    ''' Like NetworkInfo, Abilities and Routing start as empty instances, so Routing is an empty
    ''' list rather than Nothing.
    ''' </summary>
    Property Abilities As New EncoderAbilities
    Property Routing As New List(Of MediaRoutingDetail)
    Property Inactive As Boolean
    Property EncoderEventID As Long
    Property TeamViewerID As String

End Class

Public Class EncoderSummaryView
    Property ID As Integer
    Property Name As String
    Property Status As MediaEncoderStatus
    Property Preset As MediaEncoderPreset
    ''' <summary>
    ''' Unlike the detail model, this has no initializer and stays Nothing until it is assigned.
    ''' </summary>
    Property Abilities As EncoderAbilities
    Property EncoderEventID As Long
    Property Version As String
End Class

Public Class EncoderNetworkInfo
    Property PublicIP As String
    Property LocalURI As String
    Property NetworkName As String
    Property BroadcastPort As Integer
    Property BroadcastURL As String
    Property DirectURL As String
End Class

Public Class EncoderAbilities

    Property LiveStream As Boolean
    Property IsEncoder As Boolean
    Property IsReplicator As Boolean
    Property IsVault As Boolean
    Property CanStream24x7 As Boolean

End Class

''' <summary>
''' Both arrays are public fields with no initializer, so they are Nothing, not empty, until
''' assigned.
''' </summary>
Public Class EncoderLiveShortView
    Public Media() As EncoderLiveShortMediaView
    Public Channels() As EncoderLiveShortChannelView
End Class

Public Class EncoderLiveShortMediaView
    Public MediaDate As String
    Public Description As String
    Public WebCastUrl As String
End Class

Public Class EncoderLiveShortChannelView
    Public ChannelName As String
    Public WebCastUrl As String
End Class
''' <summary>
''' ID, Name, MeetingOrEvent and the two update dates are public fields, while the other values are
''' properties over private fields; the meeting and server times are kept as strings, so this class
''' does no date parsing.
''' </summary>
Public Class EncoderStatusView
    Public ID As Integer

    Public Name As String
    Private _Status As Enums.MediaEncoderStatus
    Private _MediaStatus As Enums.MediaStatus
    Public MeetingOrEvent As LookupModels.TypedLookup
    Public TranscriptUpdated As Date
    Public MediaUpdated As Date
    Private _EncoderEventID As Long
    Private _MtgStartTime As String
    Private _MtgCreatedTime As String
    Private _ServerTime As String
    Private _MtgStartDelta As Integer


    Public Property Status() As Enums.MediaEncoderStatus
        Get
            Return _Status
        End Get
        Set(ByVal value As Enums.MediaEncoderStatus)
            _Status = value
        End Set
    End Property

    Public Property MediaStatus() As Enums.MediaStatus
        Get
            Return _MediaStatus
        End Get
        Set(ByVal value As Enums.MediaStatus)
            _MediaStatus = value
        End Set
    End Property

    Public Property EncoderEventID() As Long
        Get
            Return _EncoderEventID
        End Get
        Set(ByVal value As Long)
            _EncoderEventID = value
        End Set
    End Property

    Public Property MtgStartTime() As String
        Get
            Return _MtgStartTime
        End Get
        Set(ByVal value As String)
            _MtgStartTime = value
        End Set
    End Property

    Public Property MtgCreatedTime() As String
        Get
            Return _MtgCreatedTime
        End Get
        Set(ByVal value As String)
            _MtgCreatedTime = value
        End Set
    End Property

    Public Property ServerTime() As String
        Get
            Return _ServerTime
        End Get
        Set(ByVal value As String)
            _ServerTime = value
        End Set
    End Property

    Public Property MtgStartDelta() As Integer
        Get
            Return _MtgStartDelta
        End Get
        Set(ByVal value As Integer)
            _MtgStartDelta = value
        End Set
    End Property

    Public Sub New()
        'Do Nothing
    End Sub

#Region "Legacy Functionality"

    ''' <summary>
    ''' Builds a placeholder that carries only the given ID and an Unknown status; every other
    ''' member keeps its type default, such as Nothing for Name.
    ''' </summary>
    Public Shared Function Unknown(ByVal ID As Integer) As EncoderStatusView
        Return New EncoderStatusView With {.ID = ID, .Status = MediaEncoderStatus.Unknown}
    End Function

    ''' <summary>
    ''' When Util.IsNullOrEmpty reports the input as empty, only Status is set, to Unknown, and ID
    ''' stays 0. Otherwise the text must be well-formed once it is wrapped, and it must contain a
    ''' MediaEncoder element that carries all five attributes read below. A missing element or
    ''' attribute yields Nothing, and the .Value access then throws NullReferenceException.
    ''' </summary>
    Public Sub New(ByVal LegacyXML As String)
        If Util.IsNullOrEmpty(LegacyXML) Then
            Status = MediaEncoderStatus.Unknown
        Else
            Dim doc As New Xml.XmlDocument
            ' LoadXml needs exactly one root element, so the fragment is wrapped in root. This
            ' lets the input be a bare MediaEncoder element, even one with siblings, and the XPath
            ' below then picks the first MediaEncoder child. Text that is not well-formed makes
            ' LoadXml throw XmlException.
            doc.LoadXml("<root>" & LegacyXML & "</root>")
            ' Each attribute goes through a Util parser that takes a fallback argument: Unknown
            ' for Status, 0 for ID and ReadyForMeeting for MediaStatus. The XPath query runs again
            ' for each attribute and returns the same first node each time.
            Status = Util.ParseEnum(doc.SelectSingleNode("root/MediaEncoder").Attributes("Status").Value, MediaEncoderStatus.Unknown)
            ID = Util.TryParseInteger(doc.SelectSingleNode("root/MediaEncoder").Attributes("ID").Value, 0)
            MediaStatus = Util.ParseEnum(doc.SelectSingleNode("root/MediaEncoder").Attributes("MediaStatus").Value, MediaStatus.ReadyForMeeting)
            ' Both dates pass #1/2/0001# as the fallback. That is January 2 of year 1, one day
            ' after the Date.MinValue that an unassigned Date field holds.
            TranscriptUpdated = Util.TryParseDate(doc.SelectSingleNode("root/MediaEncoder").Attributes("TranscriptUpdated").Value, #1/2/0001#)
            MediaUpdated = Util.TryParseDate(doc.SelectSingleNode("root/MediaEncoder").Attributes("MediaUpdated").Value, #1/2/0001#)
        End If
    End Sub

#End Region

End Class
''' <summary>
''' Repeats every member of EncoderStatusView instead of inheriting from it, so any change to the
''' members the two classes share must be made in both by hand.
''' </summary>
Public Class EncoderStatusViewEnhanced

    Public ID As Integer

    Public Name As String
    Private _Status As Enums.MediaEncoderStatus
    Private _MediaStatus As Enums.MediaStatus
    Public MeetingOrEvent As LookupModels.TypedLookup
    Public TranscriptUpdated As Date
    Public MediaUpdated As Date
    Private _EncoderEventID As Long
    Private _MtgStartTime As String
    Private _MtgCreatedTime As String
    Private _ServerTime As String
    Private _MtgStartDelta As Integer
    Private _IsG3Encoder As Boolean
    Private _StatusUpdated As Date
    ''' <summary>
    ''' Abilities and NetworkInfo start as empty instances, while the nullable preset, start date
    ''' and media ID start as Nothing.
    ''' </summary>
    Private _Abilities As New EncoderAbilities
    Private _NetworkInfo As New EncoderNetworkInfo
    Private _DefaultMediaEncoderPresetID As Enums.MediaEncoderPreset?
    Private _DateStarted As Date?
    Private _MediaId As Long?
    Private _Inactive As Boolean

    Private _Version As String


    Public Property Status() As Enums.MediaEncoderStatus
        Get
            Return _Status
        End Get
        Set(ByVal value As Enums.MediaEncoderStatus)
            _Status = value
        End Set
    End Property

    Public Property MediaStatus() As Enums.MediaStatus
        Get
            Return _MediaStatus
        End Get
        Set(ByVal value As Enums.MediaStatus)
            _MediaStatus = value
        End Set
    End Property

    Public Property EncoderEventID() As Long
        Get
            Return _EncoderEventID
        End Get
        Set(ByVal value As Long)
            _EncoderEventID = value
        End Set
    End Property

    Public Property MtgStartTime() As String
        Get
            Return _MtgStartTime
        End Get
        Set(ByVal value As String)
            _MtgStartTime = value
        End Set
    End Property

    Public Property MtgCreatedTime() As String
        Get
            Return _MtgCreatedTime
        End Get
        Set(ByVal value As String)
            _MtgCreatedTime = value
        End Set
    End Property

    Public Property ServerTime() As String
        Get
            Return _ServerTime
        End Get
        Set(ByVal value As String)
            _ServerTime = value
        End Set
    End Property

    Public Property MtgStartDelta() As Integer
        Get
            Return _MtgStartDelta
        End Get
        Set(ByVal value As Integer)
            _MtgStartDelta = value
        End Set
    End Property

    Public Property IsG3Encoder() As Boolean
        Get
            Return _IsG3Encoder
        End Get
        Set(ByVal value As Boolean)
            _IsG3Encoder = value
        End Set
    End Property

    Public Property StatusUpdated() As Date
        Get
            Return _StatusUpdated
        End Get
        Set(ByVal value As Date)
            _StatusUpdated = value
        End Set
    End Property

    Public Property Abilities() As EncoderAbilities
        Get
            Return _Abilities
        End Get
        Set(ByVal value As EncoderAbilities)
            _Abilities = value
        End Set
    End Property

    Public Property NetworkInfo() As EncoderNetworkInfo
        Get
            Return _NetworkInfo
        End Get
        Set(ByVal value As EncoderNetworkInfo)
            _NetworkInfo = value
        End Set
    End Property

    Public Property DefaultMediaEncoderPresetID() As Enums.MediaEncoderPreset?
        Get
            Return _DefaultMediaEncoderPresetID
        End Get
        Set(ByVal value As Enums.MediaEncoderPreset?)
            _DefaultMediaEncoderPresetID = value
        End Set
    End Property

    Public Property DateStarted() As Date?
        Get
            Return _DateStarted
        End Get
        Set(ByVal value As Date?)
            _DateStarted = value
        End Set
    End Property

    Public Property MediaId() As Long?
        Get
            Return _MediaId
        End Get
        Set(ByVal value As Long?)
            _MediaId = value
        End Set
    End Property

    Public Property Inactive() As Boolean
        Get
            Return _Inactive
        End Get
        Set(ByVal value As Boolean)
            _Inactive = value
        End Set
    End Property

    ''' <summary>
    ''' A plain string here, unlike the System.Version used by EncoderDetailModel.
    ''' </summary>
    Public Property Version As String
        Get
            Return _Version
        End Get
        Set(value As String)
            _Version = value
        End Set
    End Property

    Public Sub New()
        'Do Nothing
    End Sub

#Region "Legacy Functionality"

    ''' <summary>
    ''' Builds the same placeholder as EncoderStatusView.Unknown, and Abilities and NetworkInfo
    ''' still get their empty instances from the field initializers.
    ''' </summary>
    Public Shared Function Unknown(ByVal ID As Integer) As EncoderStatusViewEnhanced
        Return New EncoderStatusViewEnhanced With {.ID = ID, .Status = MediaEncoderStatus.Unknown}
    End Function

    ''' <summary>
    ''' Reads the same five attributes as the EncoderStatusView constructor, with the same fallbacks
    ''' and the same failures on missing nodes. IsG3Encoder, StatusUpdated, Version and the other
    ''' added members are not read from the XML and keep their initial values.
    ''' </summary>
    Public Sub New(ByVal LegacyXML As String)
        If Util.IsNullOrEmpty(LegacyXML) Then
            Status = MediaEncoderStatus.Unknown
        Else
            Dim doc As New Xml.XmlDocument
            doc.LoadXml("<root>" & LegacyXML & "</root>")
            Status = Util.ParseEnum(doc.SelectSingleNode("root/MediaEncoder").Attributes("Status").Value, MediaEncoderStatus.Unknown)
            ID = Util.TryParseInteger(doc.SelectSingleNode("root/MediaEncoder").Attributes("ID").Value, 0)
            MediaStatus = Util.ParseEnum(doc.SelectSingleNode("root/MediaEncoder").Attributes("MediaStatus").Value, MediaStatus.ReadyForMeeting)
            TranscriptUpdated = Util.TryParseDate(doc.SelectSingleNode("root/MediaEncoder").Attributes("TranscriptUpdated").Value, #1/2/0001#)
            MediaUpdated = Util.TryParseDate(doc.SelectSingleNode("root/MediaEncoder").Attributes("MediaUpdated").Value, #1/2/0001#)
        End If
    End Sub

#End Region

End Class
End Namespace
