' Holds one agency's settings as a snapshot. These cover which product modules it has, its names,
' its database connection parts, data and media paths, web and media endpoints, media FTP
' settings, time zone, upgrade target and integration options. Every value sits in a ReadOnly
' field behind a get-only property, so it can only be set while the object is being constructed.
' Each field's type (strings, Booleans, Long, Integer?, an enum and Version) is immutable, so no
' caller can change what another caller reads.
Namespace Models.PresentationModels.AgencyModels
    Public Class MinuteTraqAgencyModel
        Private ReadOnly mAgencyId As Long
        ''' <summary>
        ''' Module flags are separate fields, and none is derived from another. For example,
        ''' HasMediaTraq and HasMediaTraqHD can each be True or False on its own.
        ''' </summary>
        Private ReadOnly mHasBoardTraq As Boolean
        Private ReadOnly mHasMinuteTraq As Boolean
        Private ReadOnly mHasEBoardroom As Boolean
        Private ReadOnly mHasMediaTraqHD As Boolean
        Private ReadOnly mHasMediaTraq As Boolean
        Private ReadOnly mHasESignatures As Boolean
        Private ReadOnly mAgencyName As String
        Private ReadOnly mAgencyFormalName As String
        ''' <summary>
        ''' Database connection settings are kept as separate strings rather than one connection
        ''' string, so a consumer must assemble them. SqlSecurity is plain text, not a Boolean, so
        ''' this model does not check its value.
        ''' </summary>
        Private ReadOnly mSQLServer As String
        Private ReadOnly mSqlDatabase As String
        Private ReadOnly mSqlSecurity As String
        Private ReadOnly mSQLUser As String
        Private ReadOnly mSQLPassword As String
        ''' <summary>
        ''' Data and media paths are stored apart and neither is built from the other.
        ''' </summary>
        Private ReadOnly mDataPath As String
        Private ReadOnly mMediaDataPath As String
        ''' <summary>
        ''' WebUrl and the media endpoints are independent strings. None is computed from
        ''' MediaServer or from another URL here, so changing one setting never updates the others.
        ''' </summary>
        Private ReadOnly mWebUrl As String
        Private ReadOnly mMediaServer As String
        Private ReadOnly mMediaURL As String
        Private ReadOnly mMediaURLHttp As String
        Private ReadOnly mMediaURLDownload As String
        Private ReadOnly mTimeZoneName As String
        ''' <summary>
        ''' System.Version is immutable, so returning this reference from TargetVersion does not let
        ''' a caller alter the model.
        ''' </summary>
        Private ReadOnly mTargetVersion As Version
        Private ReadOnly mAllowWebUserAccess As Boolean
        Private ReadOnly mFullTextLinkName As String
        ''' <summary>
        ''' The token is kept only in its encrypted form. Nothing here decrypts it, so a reader must
        ''' decrypt it before use.
        ''' </summary>
        Private ReadOnly mEncryptedESignatureAccessToken As String
        Private ReadOnly mUpgradeType As MinuteTraqMisc.Enums.AgencyUpgradeType
        ''' <summary>
        ''' FTP settings for media are held apart from the media URLs, and no server or folder is
        ''' derived from MediaServer or MediaDataPath.
        ''' </summary>
        Private ReadOnly mMediaFtpUserName As String
        Private ReadOnly mMediaFtpPassword As String
        Private ReadOnly mMediaFtpServer As String
        Private ReadOnly mMediaFtpFolder As String
        ''' <summary>
        ''' Nullable, so "no limit set" (Nothing) is distinct from a limit of 0. In VB, comparing
        ''' Nothing with a number yields Nothing, which If treats as False, so callers should test
        ''' HasValue first.
        ''' </summary>
        Private ReadOnly mMeetingGroupLimit As Integer?
        Private ReadOnly mTallerioPlatformIntegrationEnabled As Boolean
        Private ReadOnly mTallerioPlatformHost As String
        ''' <summary>
        ''' The key and its key type are two plain strings. Nothing here checks that one is set when
        ''' the other is.
        ''' </summary>
        Private ReadOnly mMemaPresharedKey As String
        Private ReadOnly mMemaPresharedKeyType As String
        Private ReadOnly mUseTallerioStreamingEngine As Boolean

        ''' <summary>
        ''' The FTP values are returned exactly as stored, with no defaults or trimming applied.
        ''' </summary>
        Public ReadOnly Property MediaFtpUserName As String
            Get
                Return mMediaFtpUserName
            End Get
        End Property
        Public ReadOnly Property MediaFtpPassword As String
            Get
                Return mMediaFtpPassword
            End Get
        End Property
        Public ReadOnly Property MediaFtpServer As String
            Get
                Return mMediaFtpServer
            End Get
        End Property
        Public ReadOnly Property MediaFtpFolder As String
            Get
                Return mMediaFtpFolder
            End Get
        End Property

        Public ReadOnly Property TargetVersion As Version
            Get
                Return mTargetVersion
            End Get
        End Property

        Public ReadOnly Property HasMediaTraq As Boolean
            Get
                Return mHasMediaTraq
            End Get
        End Property

        Public ReadOnly Property HasMediaTraqHD As Boolean
            Get
                Return mHasMediaTraqHD
            End Get
        End Property

        Public ReadOnly Property HasEBoardroom As Boolean
            Get
                Return mHasEBoardroom
            End Get
        End Property

        Public ReadOnly Property HasMinuteTraq As Boolean
            Get
                Return mHasMinuteTraq
            End Get
        End Property

        Public ReadOnly Property HasBoardTraq As Boolean
            Get
                Return mHasBoardTraq
            End Get
        End Property

        Public ReadOnly Property HasESignatures As Boolean
            Get
                Return mHasESignatures
            End Get
        End Property

        Public ReadOnly Property AgencyId As Long
            Get
                Return mAgencyId
            End Get
        End Property

        Public ReadOnly Property AgencyName As String
            Get
                Return mAgencyName
            End Get
        End Property

        Public ReadOnly Property FormalName As String
            Get
                Return mAgencyFormalName
            End Get
        End Property

        Public ReadOnly Property DataPath As String
            Get
                Return mDataPath
            End Get
        End Property

        Public ReadOnly Property MediaDataPath As String
            Get
                Return mMediaDataPath
            End Get
        End Property

        Public ReadOnly Property SqlDatabase As String
            Get
                Return mSqlDatabase
            End Get
        End Property

        ''' <summary>
        ''' The stored password is returned unchanged, in the same plain string form as the other
        ''' SQL parts.
        ''' </summary>
        Public ReadOnly Property SqlPassword As String
            Get
                Return mSQLPassword
            End Get
        End Property

        Public ReadOnly Property SqlSecurity As String
            Get
                Return mSqlSecurity
            End Get
        End Property

        Public ReadOnly Property SqlServer As String
            Get
                Return mSQLServer
            End Get
        End Property

        Public ReadOnly Property SqlUser As String
            Get
                Return mSQLUser
            End Get
        End Property

        Public ReadOnly Property WebUrl As String
            Get
                Return mWebUrl
            End Get
        End Property

        Public ReadOnly Property MediaServer As String
            Get
                Return mMediaServer
            End Get
        End Property

        Public ReadOnly Property MediaURL As String
            Get
                Return mMediaURL
            End Get
        End Property

        Public ReadOnly Property MediaURLHttp As String
            Get
                Return mMediaURLHttp
            End Get
        End Property

        Public ReadOnly Property MediaURLDownload As String
            Get
                Return mMediaURLDownload
            End Get
        End Property

        Public ReadOnly Property TimeZoneName As String
            Get
                Return mTimeZoneName
            End Get
        End Property

        Public ReadOnly Property AllowWebUserAccess As Boolean
            Get
                Return mAllowWebUserAccess
            End Get
        End Property

        Public ReadOnly Property FullTextLinkName As String
            Get
                Return mFullTextLinkName
            End Get
        End Property

        Public ReadOnly Property EncryptedESignatureAccessToken As String
            Get
                Return mEncryptedESignatureAccessToken
            End Get
        End Property

        ''' <summary>
        ''' The enum value is returned as stored. Any meaning given to the upgrade depends on the
        ''' AgencyUpgradeType members.
        ''' </summary>
        Public ReadOnly Property UpgradeType As MinuteTraqMisc.Enums.AgencyUpgradeType
            Get
                Return mUpgradeType
            End Get
        End Property
        ''' <summary>
        ''' This can return Nothing, so callers that need a number must handle that case first.
        ''' </summary>
        Public ReadOnly Property MeetingGroupLimit As Integer?
            Get
                Return mMeetingGroupLimit
            End Get
        End Property
        ''' <summary>
        ''' This flag, TallerioPlatformHost and UseTallerioStreamingEngine are stored separately. A
        ''' host can be present while integration is False, so read the flag rather than testing
        ''' whether the host is set.
        ''' </summary>
        Public ReadOnly Property TallerioPlatformIntegrationEnabled As Boolean
            Get
                Return mTallerioPlatformIntegrationEnabled
            End Get
        End Property
        Public ReadOnly Property MemaPresharedKey As String
            Get
                Return mMemaPresharedKey
            End Get
        End Property
        Public ReadOnly Property MemaPresharedKeyType As String
            Get
                Return mMemaPresharedKeyType
            End Get
        End Property
        ''' <summary>
        ''' The host is returned as stored, whether or not integration is enabled.
        ''' </summary>
        Public ReadOnly Property TallerioPlatformHost As String
            Get
                Return mTallerioPlatformHost
            End Get
        End Property
        ''' <summary>
        ''' This flag is stored separately from TallerioPlatformIntegrationEnabled, so it can be
        ''' True while integration is off. Check both flags when both matter.
        ''' </summary>
        Public ReadOnly Property UseTallerioStreamingEngine As Boolean
            Get
                Return mUseTallerioStreamingEngine
            End Get
        End Property
    End Class
End Namespace
