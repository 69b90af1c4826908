' Holds one user account: an integer key, password and email strings, and an admin flag, each
' paired with an _Original copy. While TrackChanges is off, setters write both copies. Once it is
' on, HasChangesEX compares the pairs and AcceptChanges makes them equal again. New rows take
' their key from the DataPool through SetNewID.
Option Compare Text

Namespace LiteModel

''' <summary>
''' User information for users that can submit to the instrumentation server
''' </summary>
<System.Serializable()> _
Public Class ServiceUserAccountRow
    Inherits LiteRow

#Region "Member fields"
    Private mUserID As Integer
    Private mUserID_Original As Integer
    Private mPassword As String
    Private mPassword_Original As String
    Private mEmail As String
    Private mEmail_Original As String
    Private mIsAdmin As Boolean
    Private mIsAdmin_Original As Boolean
#End Region


    ''' <summary>
    ''' Goes through the UserID setter, so with tracking on a newly assigned key counts as a change.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)
        UserID = oPool.GetNextFreeNewRecordID(Of ServiceUserAccountRow)
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return mUserID
        End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return mUserID
        End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mUserID <> mUserID_Original Then Return True
            ' Under Option Compare Text, a Password or Email edit that only changes letter case,
            ' such as "abc" to "ABC", leaves this check False.
            If mPassword <> mPassword_Original Then Return True
            If mEmail <> mEmail_Original Then Return True
            ' IsAdmin compares as a Boolean, so granting and then revoking it before AcceptChanges
            ' leaves no change.
            If mIsAdmin <> mIsAdmin_Original Then Return True
            Return False

        End Get
    End Property

    Public Overrides Sub AcceptChanges()
        mUserID_Original = mUserID
        mPassword_Original = mPassword
        mEmail_Original = mEmail
        mIsAdmin_Original = mIsAdmin
    End Sub

    Public Property UserID() As Integer
        Get
            Return mUserID
        End Get
        Set(ByVal Value As Integer)
            mUserID = Value
            If Not TrackChanges Then mUserID_Original = Value
        End Set
    End Property

    Public Property Password() As String
        Get
            Return mPassword
        End Get
        Set(ByVal Value As String)
            mPassword = Value
            If Not TrackChanges Then mPassword_Original = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return mEmail
        End Get
        Set(ByVal Value As String)
            mEmail = Value
            If Not TrackChanges Then mEmail_Original = Value
        End Set
    End Property

    Public Property IsAdmin() As Boolean
        Get
            Return mIsAdmin
        End Get
        Set(ByVal Value As Boolean)
            mIsAdmin = Value
            If Not TrackChanges Then mIsAdmin_Original = Value
        End Set
    End Property

End Class
End Namespace
