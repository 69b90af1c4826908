' Holds data shapes the service exposes to clients: service settings, streaming upload
' configuration, a four-part version value and client update download information. Version wraps
' System.Version for parsing and ordering but stores plain integers for JSON. DownloadVersionInfo
' builds a download path from its root, pattern and latest version and writes it, with version
' numbers and date, into an XML update node.
Imports ElteVia.PresentationModels
Imports MinuteTraqMisc.Enums
Imports System.Xml.Serialization
Imports Newtonsoft.Json.Converters
Imports Newtonsoft.Json
Imports M2Common.Util

Namespace PresentationModels

    ''' <summary>
    ''' Viewable information about the Service
    ''' </summary>
    Partial Public Class ServiceSettings

        Public Property DefaultMediaTraqAudioDevices As String()
        Public Property DefaultMediaTraqVideoDevices As String()
        Public Property DefaultChannelName As String
        Public Property DefaultDVRDurationMinutes As Integer

        ''' <summary>
        ''' Starts as an empty dictionary, so callers can add to it without creating one first.
        ''' </summary>
        Public Property AllSettings As New Dictionary(Of String, String)

    End Class

    Public Class StreamingConfig
        Public MediaUploadAWSBucket As String
        Public MediaUploadAWSAccessKeyId As String
        Public MediaUploadAWSSecretAccessKeyEncrypted As String

        Public MediaUploadAWSArchiveBucket As String
        Public MediaUploadAWSArchiveAccessKeyId As String
        Public MediaUploadAWSArchiveSecretAccessKey As String

        Public MediaUploadAWSPostBucket As String
        Public MediaUploadAWSPostAccessKeyId As String
        Public MediaUploadAWSPostSecretAccessKey As String
    End Class

    Public Class StreamingConfigMeMa
        Public MediaUploadAWSBucket As String
        Public MediaUploadAWSAccessKeyId As String
        Public MediaUploadAWSSecretAccessKeyEncrypted As String
        Public SessionToken As String
    End Class


    Public Class Version
        Public Major, Minor, Build, Revision As Integer

        ''' <summary>
        ''' Kept out of JSON; true only when all four parts are zero, which is also what a failed
        ''' string parse leaves.
        ''' </summary>
        <JsonIgnore>
        Public ReadOnly Property IsEmpty As Boolean
            Get
                Return Me.Major = 0 AndAlso Me.Minor = 0 AndAlso Me.Build = 0 AndAlso Me.Revision = 0
            End Get
        End Property
        Public Sub New()

        End Sub

        Public Sub New(ByVal maj As Integer, ByVal min As Integer, ByVal bld As Integer, ByVal rev As Integer)
            Major = maj
            Minor = min
            Build = bld
            Revision = rev
        End Sub

        Public Sub New(ByVal version As String)
            Try
                ' A two- or three-part string parses, leaving the missing parts at -1 as
                ' System.Version reports them; for example "1.2" gives Build and Revision of -1.
                Dim oVersion As New System.Version(version)
                Major = oVersion.Major
                Minor = oVersion.Minor
                Build = oVersion.Build
                Revision = oVersion.Revision
            Catch
                ' Any string System.Version rejects, such as null, empty or non-numeric text,
                ' yields 0.0.0.0.
                Major = 0
                Minor = 0
                Build = 0
                Revision = 0
            End Try

        End Sub

        Public Sub New(ByVal systemVersion As System.Version)
            Major = systemVersion.Major
            Minor = systemVersion.Minor
            Build = systemVersion.Build
            Revision = systemVersion.Revision
        End Sub

        Public Function ToSystemVersion() As System.Version
            Return New System.Version(Me.Major, Me.Minor, Me.Build, Me.Revision)
        End Function

        Public Overrides Function ToString() As String
            Return Me.Major & "." & Me.Minor & "." & Me.Build & "." & Me.Revision
        End Function

        Public Function ToStringEx(sDelimiter As String) As String
            Return Me.Major & sDelimiter & Me.Minor & sDelimiter & Me.Build & sDelimiter & Me.Revision
        End Function

        Public Shared Operator <(ByVal v1 As Version, ByVal v2 As Version) As Boolean
            Return v1.ToSystemVersion < v2.ToSystemVersion
        End Operator

        Public Shared Operator >(ByVal v1 As Version, ByVal v2 As Version) As Boolean
            Return v1.ToSystemVersion > v2.ToSystemVersion
        End Operator
    End Class

    Public Class DownloadVersionInfo
        ''' <summary>
        ''' DownloadRoot and DownloadFilePattern are skipped by JSON, so code must assign them
        ''' before DownloadPath or ToXMLNode is used.
        ''' </summary>
        <JsonIgnore>
        Public Property DownloadRoot As String
        <JsonIgnore>
        Public Property DownloadFilePattern As String
        ''' <summary>
        ''' Written to JSON as the enum member's name rather than its number.
        ''' </summary>
        <JsonConverter(GetType(StringEnumConverter))>
        Public Property ClientType As ClientType
        Public Property LatestVersion As Version
        Public Property MinimumRequiredVersion As Version
        Public Property DownloadBytes As Integer
        Public Property VersionDate As DateTime

        Public ReadOnly Property DownloadPath As String
            Get
                Dim sFileName = Me.DownloadFilePattern.Replace("#", LatestVersion.ToStringEx("_"))
                Dim sPrefix = If(Me.LatestVersion.Revision > 0, Me.DownloadRoot & "Beta/", Me.DownloadRoot)
                Return sPrefix & sFileName
            End Get
        End Property

        Private ReadOnly Property ClientXMLNodeName As String
            Get
                ' Three client types have fixed node names; any other takes its enum name plus
                ' "Update", so a new member gets a name without a code change.
                Select Case Me.ClientType
                    Case ClientType.iPadApp
                        Return "iPadAppUpdate"
                    Case ClientType.MediaTraqG1
                        Return "EncoderUpdate"
                    Case ClientType.MediaTraqG2
                        Return "EncoderUpdateG2"
                    Case Else
                        Return Me.ClientType.ToString & "Update"
                End Select
            End Get
        End Property

        Public Function ToXMLNode() As Xml.XmlNode
            Dim dict As New Dictionary(Of String, String)
            dict.Add("VersionNum", Me.LatestVersion.ToStringEx("."))
            dict.Add("VersionDate", ToStandardDateFormat(Me.VersionDate))
            dict.Add("DownloadURL", Me.DownloadPath)
            dict.Add("DownloadSize", Me.DownloadBytes.ToString)
            dict.Add("MinimumVersionNum", Me.MinimumRequiredVersion.ToStringEx("."))
            Return DictionaryToXMLElement(ClientXMLNodeName, dict)
        End Function

    End Class

End Namespace
