' Holds one media server record: an integer key, a name, a public URL and an inactive flag, each
' paired with an _Original copy. Option Compare Binary makes the string tests in HasChangesEX
' exact and case-sensitive, unlike the Text setting in the other row classes beside it. Setters
' update the copy too while TrackChanges is off, and AcceptChanges copies current values into the
' originals.
Option Compare Binary

Namespace LiteModel
<System.Serializable()> _
Public Class MediaServerRow
    Inherits LiteRow

#Region "Member fields"
    Private mMediaServerID As Integer
    Private mMediaServerID_Original As Integer
    Private mMediaServerName As String
    Private mMediaServerName_Original As String
    Private mPublicURL As String
    Private mPublicURL_Original As String
    Private mInactive As Boolean
    Private mInactive_Original As Boolean
#End Region

    ''' <summary>
    ''' Takes the next free MediaServerRow ID from the pool through the MediaServerID setter, so the
    ''' tracking rule covers the new key.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)
        MediaServerID = oPool.GetNextFreeNewRecordID(Of MediaServerRow)
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mMediaServerID
        End Get
    End Property
    ''' <summary>
    ''' Implicit Integer to String conversion, so key 7 yields "7".
    ''' </summary>
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mMediaServerID
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mMediaServerID <> mMediaServerID_Original Then Return True
            ' Renaming "Main" to "main" reports a change here because of the Binary compare.
            If mMediaServerName <> mMediaServerName_Original Then Return True
            ' Under Option Compare Binary, a URL edit that only changes letter case, in the host or
            ' the path, is reported as a change. Nothing and "" still compare equal.
            If mPublicURL <> mPublicURL_Original Then Return True
            If mInactive <> mInactive_Original Then Return True
            Return False

        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        mMediaServerID_Original = mMediaServerID
        mMediaServerName_Original = mMediaServerName
        mPublicURL_Original = mPublicURL
        mInactive_Original = mInactive
    End Sub

    Public Property MediaServerID() As Integer
        Get
            Return mMediaServerID
        End Get
        Set(ByVal Value As Integer)
            mMediaServerID = Value
            If Not TrackChanges Then mMediaServerID_Original = Value
        End Set
    End Property

    Public Property MediaServerName() As String
        Get
            Return mMediaServerName
        End Get
        Set(ByVal Value As String)
            mMediaServerName = Value
            If Not TrackChanges Then mMediaServerName_Original = Value
        End Set
    End Property

    Public Property PublicURL() As String
        Get
            Return mPublicURL
        End Get
        Set(ByVal Value As String)
            mPublicURL = Value
            If Not TrackChanges Then mPublicURL_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' Inactive compares as a plain Boolean, so flipping it and flipping it back before
    ''' AcceptChanges leaves no change.
    ''' </summary>
    Public Property Inactive() As Boolean
        Get
            Return mInactive
        End Get
        Set(ByVal Value As Boolean)
            mInactive = Value
            If Not TrackChanges Then mInactive_Original = Value
        End Set
    End Property

End Class
End Namespace
