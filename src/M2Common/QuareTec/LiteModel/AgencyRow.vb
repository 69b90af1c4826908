' Carries one agency record of 34 fields as a serializable LiteRow whose edits can be detected.
' Each field has a current value and an _Original copy. Setters write the current value, and while
' TrackChanges is False they write the copy as well, so data set before tracking starts counts as
' unchanged. HasChangesEX compares every pair, and AcceptChanges copies every current value into
' its copy, which returns the row to an unchanged state. SetNewID draws the key from a DataPool,
' and IDNumber and IDString expose that key.
Option Compare Binary

Imports M2Common
Namespace Global.M2Common.LiteModel
    ''' <summary>
    ''' Serializable covers every instance field, the _Original copies included, so a deserialized
    ''' row reports the same pending changes as the row it came from.
    ''' </summary>
    <Serializable()>
    Public Class AgencyRow
        Inherits LiteRow

#Region "Constructors"

        ''' <summary>
        ''' Adds no setup. Numeric fields start at 0, Booleans at False, and strings and the two
        ''' Int16? fields at Nothing. Each _Original starts at the same default, so a new row has no
        ''' changes until a tracked setter moves a value.
        ''' </summary>
        Public Sub New()

        End Sub

#End Region

#Region "Pool Methods"

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)

            ' Goes through the AgencyID setter rather than the field, so the TrackChanges rule
            ' applies. With tracking on, the original keeps its old value (0 on a new row) and
            ' HasChangesEX turns True. With tracking off, both copies take the new ID.
            AgencyID = oPool.GetNextFreeNewRecordID(Of AgencyRow)()
        End Sub
#End Region

#Region "Dereferencing Row IDs"

        Public Overrides ReadOnly Property IDNumber() As Long
            Get
                ' Widens the Int32 key to Long without loss; for example, 1502 returns 1502. A row
                ' that never got an ID returns 0.
                Return mAgencyID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString() As String
            Get
                ' Text form of the same field IDNumber reads, so 1502 gives "1502" and the two
                ' properties always describe one value.
                Return CStr(mAgencyID)
            End Get
        End Property
#End Region

#Region "Change Tracking"

        ''' <summary>
        ''' The first differing pair returns True, so the order of checks affects only speed, not
        ''' the result. Option Compare Binary at the top of the file makes every string &lt;&gt; here
        ''' a case-sensitive binary comparison, so changing "Main" to "MAIN" is a change. VB's
        ''' string &lt;&gt; still treats Nothing and "" as equal, so replacing Nothing with "" is not
        ''' a change.
        ''' </summary>
        Protected Overrides ReadOnly Property HasChangesEX() As Boolean
            Get
                ' The key is compared like any data field, so an ID assigned through SetNewID
                ' while tracking is on is itself reported as a change.
                If mAgencyID <> mAgencyID_Original Then Return True
                If mAgencyName <> mAgencyName_Original Then Return True
                If mFormalName <> mFormalName_Original Then Return True
                If mAccountName <> mAccountName_Original Then Return True
                If mSQLServer <> mSQLServer_Original Then Return True
                If mSQLDatabase <> mSQLDatabase_Original Then Return True
                If mSQLSecurity <> mSQLSecurity_Original Then Return True
                If mSQLUser <> mSQLUser_Original Then Return True
                If mSQLPassword <> mSQLPassword_Original Then Return True
                If mDataPath <> mDataPath_Original Then Return True
                If mFullTextLinkName <> mFullTextLinkName_Original Then Return True
                ' Boolean pairs differ only when one is True and the other False. Toggling Offline
                ' twice under tracking leaves no change, because only values are compared, never a
                ' count of edits.
                If mOffline <> mOffline_Original Then Return True
                If mOfflineMessage <> mOfflineMessage_Original Then Return True
                If mPleaseContact <> mPleaseContact_Original Then Return True
                If mConcurrentUsers <> mConcurrentUsers_Original Then Return True
                If mAllowWebUserAccess <> mAllowWebUserAccess_Original Then Return True
                ' Nullable.Equals is needed because <> on two Int16? values yields Nothing when
                ' either side has no value, and If treats Nothing as False. A plain <> would
                ' therefore miss a change from Nothing to 5 or from 5 to Nothing. Here Nothing
                ' against Nothing is equal, and Nothing against 0 differs.
                If Not Nullable.Equals(mTimeZoneID, mTimeZoneID_Original) Then Return True
                If mTimeZoneName <> mTimeZoneName_Original Then Return True
                If mMediaDataPath <> mMediaDataPath_Original Then Return True
                If mMediaFTPServer <> mMediaFTPServer_Original Then Return True
                If mMediaFTPUsername <> mMediaFTPUsername_Original Then Return True
                If mMediaFTPPassword <> mMediaFTPPassword_Original Then Return True
                If mMediaFTPFolder <> mMediaFTPFolder_Original Then Return True
                If mMediaServer <> mMediaServer_Original Then Return True
                If mMediaURL <> mMediaURL_Original Then Return True
                If mMediaURLHttp <> mMediaURLHttp_Original Then Return True
                If mMediaURLDownload <> mMediaURLDownload_Original Then Return True
                ' MediaLimit is an Int16? like TimeZoneID, so it needs the same Nullable.Equals
                ' test. Any nullable field added to this list needs it as well.
                If Not Nullable.Equals(mMediaLimit, mMediaLimit_Original) Then Return True
                If mWebURL <> mWebURL_Original Then Return True
                ' EnvironmentID and UpgradeTypeID are plain Int16, so <> always yields True or
                ' False and needs no Nullable handling.
                If mEnvironmentID <> mEnvironmentID_Original Then Return True
                If mUpgradeTypeID <> mUpgradeTypeID_Original Then Return True
                If mHasMinuteTraq <> mHasMinuteTraq_Original Then Return True
                If mHasMediaTraq <> mHasMediaTraq_Original Then Return True
                If mHasEBoardroom <> mHasEBoardroom_Original Then Return True
                ' Reached only when all 34 pairs match. A new field must get a check here and a
                ' line in AcceptChanges; otherwise edits to it are never reported and never
                ' accepted.
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Copies each of the 34 current values into its _Original, after which HasChangesEX
        ''' returns False until a tracked setter moves a value away. It leaves TrackChanges as it
        ''' is. Strings are immutable, so sharing one reference between the two fields is enough.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mAgencyID_Original = mAgencyID
            mAgencyName_Original = mAgencyName
            mFormalName_Original = mFormalName
            mAccountName_Original = mAccountName
            mSQLServer_Original = mSQLServer
            mSQLDatabase_Original = mSQLDatabase
            mSQLSecurity_Original = mSQLSecurity
            mSQLUser_Original = mSQLUser
            mSQLPassword_Original = mSQLPassword
            mDataPath_Original = mDataPath
            mFullTextLinkName_Original = mFullTextLinkName
            mOffline_Original = mOffline
            mOfflineMessage_Original = mOfflineMessage
            mPleaseContact_Original = mPleaseContact
            mConcurrentUsers_Original = mConcurrentUsers
            mAllowWebUserAccess_Original = mAllowWebUserAccess
            ' Assigning a nullable carries its no-value state across, so a TimeZoneID of Nothing
            ' is accepted as Nothing, not as 0.
            mTimeZoneID_Original = mTimeZoneID
            mTimeZoneName_Original = mTimeZoneName
            mMediaDataPath_Original = mMediaDataPath
            mMediaFTPServer_Original = mMediaFTPServer
            mMediaFTPUsername_Original = mMediaFTPUsername
            mMediaFTPPassword_Original = mMediaFTPPassword
            mMediaFTPFolder_Original = mMediaFTPFolder
            mMediaServer_Original = mMediaServer
            mMediaURL_Original = mMediaURL
            mMediaURLHttp_Original = mMediaURLHttp
            mMediaURLDownload_Original = mMediaURLDownload
            mMediaLimit_Original = mMediaLimit
            mWebURL_Original = mWebURL
            mEnvironmentID_Original = mEnvironmentID
            mUpgradeTypeID_Original = mUpgradeTypeID
            mHasMinuteTraq_Original = mHasMinuteTraq
            mHasMediaTraq_Original = mHasMediaTraq
            mHasEBoardroom_Original = mHasEBoardroom
        End Sub

#End Region

#Region "Data Fields"

        ''' <summary>
        ''' The key that IDNumber and IDString read and SetNewID writes.
        ''' </summary>
        Private mAgencyID As Int32
        Private mAgencyID_Original As Int32

        ''' <summary>
        ''' Every property below follows this shape. The getter returns the field; the setter always
        ''' writes the current field, then writes the original only when TrackChanges is False. Sets
        ''' made before tracking is switched on therefore become the baseline, while later sets stay
        ''' pending until AcceptChanges. No setter validates or rejects a value.
        ''' </summary>
        Public Property AgencyID() As Int32
            Get
                Return mAgencyID
            End Get
            Set(ByVal value As Int32)
                mAgencyID = value

                ' Checked after the current value is stored, so the getter returns the new value
                ' at once either way; only the baseline depends on TrackChanges.
                If TrackChanges = False Then
                    mAgencyID_Original = value
                End If
            End Set
        End Property

        Private mAgencyName As String
        Private mAgencyName_Original As String

        ''' <summary>
        ''' Setting the baseline text again while tracking is on clears an earlier difference. For
        ''' example, with original "A", setting "B" and then "A" leaves HasChangesEX False for this
        ''' field.
        ''' </summary>
        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal value As String)
                mAgencyName = value

                If TrackChanges = False Then
                    mAgencyName_Original = value
                End If
            End Set
        End Property

        Private mFormalName As String
        Private mFormalName_Original As String

        Public Property FormalName() As String
            Get
                Return mFormalName
            End Get
            Set(ByVal value As String)
                mFormalName = value

                If TrackChanges = False Then
                    mFormalName_Original = value
                End If
            End Set
        End Property

        Private mAccountName As String
        Private mAccountName_Original As String

        Public Property AccountName() As String
            Get
                Return mAccountName
            End Get
            Set(ByVal value As String)
                mAccountName = value

                If TrackChanges = False Then
                    mAccountName_Original = value
                End If
            End Set
        End Property

        Private mSQLServer As String
        Private mSQLServer_Original As String

        ''' <summary>
        ''' Each of these setters stores its value on its own without looking at the others, so
        ''' SQLServer, SQLDatabase, SQLSecurity and SQLUser can sit in any mix of filled and
        ''' Nothing.
        ''' </summary>
        Public Property SQLServer() As String
            Get
                Return mSQLServer
            End Get
            Set(ByVal value As String)
                mSQLServer = value

                If TrackChanges = False Then
                    mSQLServer_Original = value
                End If
            End Set
        End Property

        Private mSQLDatabase As String
        Private mSQLDatabase_Original As String

        Public Property SQLDatabase() As String
            Get
                Return mSQLDatabase
            End Get
            Set(ByVal value As String)
                mSQLDatabase = value

                If TrackChanges = False Then
                    mSQLDatabase_Original = value
                End If
            End Set
        End Property

        Private mSQLSecurity As String
        Private mSQLSecurity_Original As String

        Public Property SQLSecurity() As String
            Get
                Return mSQLSecurity
            End Get
            Set(ByVal value As String)
                mSQLSecurity = value

                If TrackChanges = False Then
                    mSQLSecurity_Original = value
                End If
            End Set
        End Property

        Private mSQLUser As String
        Private mSQLUser_Original As String

        Public Property SQLUser() As String
            Get
                Return mSQLUser
            End Get
            Set(ByVal value As String)
                mSQLUser = value

                If TrackChanges = False Then
                    mSQLUser_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' This is compared like any other string, case-sensitively, so a password edit that
        ''' changes only letter case makes HasChangesEX True.
        ''' </summary>
        Private mSQLPassword As String
        Private mSQLPassword_Original As String

        Public Property SQLPassword() As String
            Get
                Return mSQLPassword
            End Get
            Set(ByVal value As String)
                mSQLPassword = value

                If TrackChanges = False Then
                    mSQLPassword_Original = value
                End If
            End Set
        End Property

        Private mDataPath As String
        Private mDataPath_Original As String

        ''' <summary>
        ''' Stored exactly as given, with no path normalization, so "C:\Data" and "C:\Data\" count
        ''' as different values under the binary comparison.
        ''' </summary>
        Public Property DataPath() As String
            Get
                Return mDataPath
            End Get
            Set(ByVal value As String)
                mDataPath = value

                If TrackChanges = False Then
                    mDataPath_Original = value
                End If
            End Set
        End Property

        Private mFullTextLinkName As String
        Private mFullTextLinkName_Original As String

        Public Property FullTextLinkName() As String
            Get
                Return mFullTextLinkName
            End Get
            Set(ByVal value As String)
                mFullTextLinkName = value

                If TrackChanges = False Then
                    mFullTextLinkName_Original = value
                End If
            End Set
        End Property

        Private mOffline As Boolean
        Private mOffline_Original As Boolean

        ''' <summary>
        ''' Offline and OfflineMessage are separate pairs. Setting one never touches the other, so
        ''' the message can change while Offline stays False.
        ''' </summary>
        Public Property Offline() As Boolean
            Get
                Return mOffline
            End Get
            Set(ByVal value As Boolean)
                mOffline = value

                If TrackChanges = False Then
                    mOffline_Original = value
                End If
            End Set
        End Property

        Private mOfflineMessage As String
        Private mOfflineMessage_Original As String

        Public Property OfflineMessage() As String
            Get
                Return mOfflineMessage
            End Get
            Set(ByVal value As String)
                mOfflineMessage = value

                If TrackChanges = False Then
                    mOfflineMessage_Original = value
                End If
            End Set
        End Property

        Private mPleaseContact As String
        Private mPleaseContact_Original As String

        ''' <summary>
        ''' A string like the others: setting Nothing where the original was "" is not reported,
        ''' because VB's string &lt;&gt; treats the two as equal.
        ''' </summary>
        Public Property PleaseContact() As String
            Get
                Return mPleaseContact
            End Get
            Set(ByVal value As String)
                mPleaseContact = value

                If TrackChanges = False Then
                    mPleaseContact_Original = value
                End If
            End Set
        End Property

        Private mConcurrentUsers As Int16
        Private mConcurrentUsers_Original As Int16

        ''' <summary>
        ''' Int16, so it holds -32768 to 32767. The setter accepts 0 and negative numbers as readily
        ''' as positive ones.
        ''' </summary>
        Public Property ConcurrentUsers() As Int16
            Get
                Return mConcurrentUsers
            End Get
            Set(ByVal value As Int16)
                mConcurrentUsers = value

                If TrackChanges = False Then
                    mConcurrentUsers_Original = value
                End If
            End Set
        End Property

        Private mAllowWebUserAccess As Boolean
        Private mAllowWebUserAccess_Original As Boolean

        Public Property AllowWebUserAccess() As Boolean
            Get
                Return mAllowWebUserAccess
            End Get
            Set(ByVal value As Boolean)
                mAllowWebUserAccess = value

                If TrackChanges = False Then
                    mAllowWebUserAccess_Original = value
                End If
            End Set
        End Property

        Private mTimeZoneID As Int16?
        Private mTimeZoneID_Original As Int16?

        ''' <summary>
        ''' Nullable, so an unset value stays distinct from 0. With tracking on, changing Nothing to
        ''' 0 is reported through Nullable.Equals.
        ''' </summary>
        Public Property TimeZoneID() As Int16?
            Get
                Return mTimeZoneID
            End Get
            Set(ByVal value As Int16?)
                mTimeZoneID = value

                If TrackChanges = False Then
                    mTimeZoneID_Original = value
                End If
            End Set
        End Property

        Private mTimeZoneName As String
        Private mTimeZoneName_Original As String

        ''' <summary>
        ''' Set independently of TimeZoneID; neither setter updates the other, so the name and the
        ''' ID can disagree.
        ''' </summary>
        Public Property TimeZoneName() As String
            Get
                Return mTimeZoneName
            End Get
            Set(ByVal value As String)
                mTimeZoneName = value

                If TrackChanges = False Then
                    mTimeZoneName_Original = value
                End If
            End Set
        End Property

        Private mMediaDataPath As String
        Private mMediaDataPath_Original As String

        Public Property MediaDataPath() As String
            Get
                Return mMediaDataPath
            End Get
            Set(ByVal value As String)
                mMediaDataPath = value

                If TrackChanges = False Then
                    mMediaDataPath_Original = value
                End If
            End Set
        End Property

        Private mMediaFTPServer As String
        Private mMediaFTPServer_Original As String

        ''' <summary>
        ''' MediaFTPServer, MediaFTPUsername, MediaFTPPassword and MediaFTPFolder are separate
        ''' pairs, so any one of them can be changed and accepted without the others.
        ''' </summary>
        Public Property MediaFTPServer() As String
            Get
                Return mMediaFTPServer
            End Get
            Set(ByVal value As String)
                mMediaFTPServer = value

                If TrackChanges = False Then
                    mMediaFTPServer_Original = value
                End If
            End Set
        End Property

        Private mMediaFTPUsername As String
        Private mMediaFTPUsername_Original As String

        Public Property MediaFTPUsername() As String
            Get
                Return mMediaFTPUsername
            End Get
            Set(ByVal value As String)
                mMediaFTPUsername = value

                If TrackChanges = False Then
                    mMediaFTPUsername_Original = value
                End If
            End Set
        End Property

        ''' <summary>
        ''' Like SQLPassword, this compares case-sensitively, so a change of letter case alone is
        ''' a change.
        ''' </summary>
        Private mMediaFTPPassword As String
        Private mMediaFTPPassword_Original As String

        Public Property MediaFTPPassword() As String
            Get
                Return mMediaFTPPassword
            End Get
            Set(ByVal value As String)
                mMediaFTPPassword = value

                If TrackChanges = False Then
                    mMediaFTPPassword_Original = value
                End If
            End Set
        End Property

        Private mMediaFTPFolder As String
        Private mMediaFTPFolder_Original As String

        Public Property MediaFTPFolder() As String
            Get
                Return mMediaFTPFolder
            End Get
            Set(ByVal value As String)
                mMediaFTPFolder = value

                If TrackChanges = False Then
                    mMediaFTPFolder_Original = value
                End If
            End Set
        End Property

        Private mMediaServer As String
        Private mMediaServer_Original As String

        Public Property MediaServer() As String
            Get
                Return mMediaServer
            End Get
            Set(ByVal value As String)
                mMediaServer = value

                If TrackChanges = False Then
                    mMediaServer_Original = value
                End If
            End Set
        End Property

        Private mMediaURL As String
        Private mMediaURL_Original As String

        ''' <summary>
        ''' MediaURL, MediaURLHttp and MediaURLDownload are compared as exact binary strings, so a
        ''' URL that differs only by a trailing slash counts as changed.
        ''' </summary>
        Public Property MediaURL() As String
            Get
                Return mMediaURL
            End Get
            Set(ByVal value As String)
                mMediaURL = value

                If TrackChanges = False Then
                    mMediaURL_Original = value
                End If
            End Set
        End Property

        Private mMediaURLHttp As String
        Private mMediaURLHttp_Original As String

        Public Property MediaURLHttp() As String
            Get
                Return mMediaURLHttp
            End Get
            Set(ByVal value As String)
                mMediaURLHttp = value

                If TrackChanges = False Then
                    mMediaURLHttp_Original = value
                End If
            End Set
        End Property

        Private mMediaURLDownload As String
        Private mMediaURLDownload_Original As String

        Public Property MediaURLDownload() As String
            Get
                Return mMediaURLDownload
            End Get
            Set(ByVal value As String)
                mMediaURLDownload = value

                If TrackChanges = False Then
                    mMediaURLDownload_Original = value
                End If
            End Set
        End Property

        Private mMediaLimit As Int16?
        Private mMediaLimit_Original As Int16?

        ''' <summary>
        ''' Nothing and 0 are different values here, so writing 0 over an unset MediaLimit is
        ''' reported as a change.
        ''' </summary>
        Public Property MediaLimit() As Int16?
            Get
                Return mMediaLimit
            End Get
            Set(ByVal value As Int16?)
                mMediaLimit = value

                If TrackChanges = False Then
                    mMediaLimit_Original = value
                End If
            End Set
        End Property

        Private mWebURL As String
        Private mWebURL_Original As String

        Public Property WebURL() As String
            Get
                Return mWebURL
            End Get
            Set(ByVal value As String)
                mWebURL = value

                If TrackChanges = False Then
                    mWebURL_Original = value
                End If
            End Set
        End Property

        Private mEnvironmentID As Int16
        Private mEnvironmentID_Original As Int16

        ''' <summary>
        ''' Same Int16 type as the key of EnvironmentRow, but the setter accepts any Int16 without
        ''' checking that a matching row exists.
        ''' </summary>
        Public Property EnvironmentID() As Int16
            Get
                Return mEnvironmentID
            End Get
            Set(ByVal value As Int16)
                mEnvironmentID = value

                If TrackChanges = False Then
                    mEnvironmentID_Original = value
                End If
            End Set
        End Property

        Private mUpgradeTypeID As Int16
        Private mUpgradeTypeID_Original As Int16

        ''' <summary>
        ''' Plain Int16 defaulting to 0, tracked like the other fields; the setter accepts any
        ''' value.
        ''' </summary>
        Public Property UpgradeTypeID() As Int16
            Get
                Return mUpgradeTypeID
            End Get
            Set(ByVal value As Int16)
                mUpgradeTypeID = value

                If TrackChanges = False Then
                    mUpgradeTypeID_Original = value
                End If
            End Set
        End Property

        Private mHasMinuteTraq As Boolean
        Private mHasMinuteTraq_Original As Boolean

        ''' <summary>
        ''' HasMinuteTraq, HasMediaTraq and HasEBoardroom default to False, and each is tracked
        ''' through its own pair.
        ''' </summary>
        Public Property HasMinuteTraq() As Boolean
            Get
                Return mHasMinuteTraq
            End Get
            Set(ByVal value As Boolean)
                mHasMinuteTraq = value

                If TrackChanges = False Then
                    mHasMinuteTraq_Original = value
                End If
            End Set
        End Property

        Private mHasMediaTraq As Boolean
        Private mHasMediaTraq_Original As Boolean

        Public Property HasMediaTraq() As Boolean
            Get
                Return mHasMediaTraq
            End Get
            Set(ByVal value As Boolean)
                mHasMediaTraq = value

                If TrackChanges = False Then
                    mHasMediaTraq_Original = value
                End If
            End Set
        End Property

        Private mHasEBoardroom As Boolean
        Private mHasEBoardroom_Original As Boolean

        ''' <summary>
        ''' Last of the 34 fields. Its check and its AcceptChanges line also come last, so all three
        ''' lists follow the same field order.
        ''' </summary>
        Public Property HasEBoardroom() As Boolean
            Get
                Return mHasEBoardroom
            End Get
            Set(ByVal value As Boolean)
                mHasEBoardroom = value

                If TrackChanges = False Then
                    mHasEBoardroom_Original = value
                End If
            End Set
        End Property

#End Region

    End Class

End Namespace
