' Holds one user-connection record as pairs of fields: each value has a shadow copy ending in
' _Original. Every property setter writes the current field, and while TrackChanges is False it
' writes the shadow too, so a row filled that way shows no edits. HasChangesEX compares each pair
' to find pending edits, and AcceptChanges copies current values into the shadows to clear them.
' SetNewID takes the key from a DataPool, and IDNumber and IDString expose that key. Option
' Compare Text makes every string comparison in HasChangesEX ignore case.
Option Compare Text
Imports System

#If Config <= Debug Then    'Debug
Imports System.Diagnostics
#End If

Namespace LiteModel

    ''' <summary>
    ''' Being Serializable, the _Original shadows are serialized along with the current values, so
    ''' pending edits can still be detected after a serialization round trip.
    ''' </summary>
    <Serializable()>
    Public Class UserConnectionRow
        Inherits LiteRow

        ' Fields
        Private mUserConnectionID As Long
        ''' <summary>
        ''' Shadow of the key. A fresh row has 0 on both sides, so the key only counts as changed
        ''' once it is set while TrackChanges is True.
        ''' </summary>
        Private mUserConnectionID_Original As Long

        Private mUserID As Integer
        Private mUserID_Original As Integer

        Private mUserConnectionStatusID As Byte
        Private mUserConnectionStatusID_Original As Byte

        Private mIPAddress As String
        Private mIPAddress_Original As String

        Private mSourceAddress As String
        Private mSourceAddress_Original As String

        Private mCreated As DateTime
        Private mCreated_Original As DateTime

        Private mLastActivity As DateTime
        Private mLastActivity_Original As DateTime

        Private mClosed As Nullable(Of DateTime)
        ''' <summary>
        ''' Nothing here means no close time is recorded, which is what IsClosedNull reports.
        ''' </summary>
        Private mClosed_Original As Nullable(Of DateTime)

        ' Methods
        Public Sub New()
            ' Every pair starts at its type default (0, Nothing, DateTime.MinValue) with the same
            ' value on both sides, so a new row reports no changes.
            MyBase.New()
        End Sub

        Public Overrides Sub SetNewID(ByVal oPool As DataPool)
            ' The key is assigned through the UserConnectionID setter, so with TrackChanges True
            ' the new key differs from its 0 shadow and registers as a change.
            Me.UserConnectionID = oPool.GetNextFreeNewRecordID(Of UserConnectionRow)()
        End Sub

        ' Automatic Coding
        Public Overrides ReadOnly Property IDNumber As Long
            Get
                Return mUserConnectionID
            End Get
        End Property

        Public Overrides ReadOnly Property IDString As String
            Get
                ' CStr of the Long key gives plain digits, for example 1234 becomes "1234".
                Return CStr(mUserConnectionID)
            End Get
        End Property

        Protected Overrides ReadOnly Property HasChangesEX As Boolean
            Get
                ' Returns True at the first pair that differs; the order of the checks changes
                ' only how soon it returns, never the result.
                If mUserConnectionID <> mUserConnectionID_Original Then Return True
                If mUserID <> mUserID_Original Then Return True
                If mUserConnectionStatusID <> mUserConnectionStatusID_Original Then Return True
                ' Under Option Compare Text this test ignores case and treats Nothing and "" as
                ' equal, so a change from "ABC" to "abc", or from "" to Nothing, is not reported.
                If mIPAddress <> mIPAddress_Original Then Return True
                If mSourceAddress <> mSourceAddress_Original Then Return True
                ' DateTime equality compares ticks only, so a value that differs only in its Kind
                ' does not count as a change.
                If mCreated <> mCreated_Original Then Return True
                If mLastActivity <> mLastActivity_Original Then Return True
                ' Nullable.Equals is used instead of <> because <> with Nothing on either side
                ' yields Nothing, which If treats as False, so giving an open row a close time
                ' would be missed. Here Nothing vs Nothing is equal and Nothing vs a date differs.
                If Not Nullable.Equals(mClosed, mClosed_Original) Then Return True
                Return False
            End Get
        End Property

        ''' <summary>
        ''' After this call HasChangesEX returns False until a setter runs again with TrackChanges
        ''' True.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            mUserConnectionID_Original = mUserConnectionID
            mUserID_Original = mUserID
            mUserConnectionStatusID_Original = mUserConnectionStatusID
            mIPAddress_Original = mIPAddress
            mSourceAddress_Original = mSourceAddress
            mCreated_Original = mCreated
            mLastActivity_Original = mLastActivity
            mClosed_Original = mClosed
        End Sub

        Public Property UserConnectionID() As Long
            Get
                Return mUserConnectionID
            End Get

            Set(ByVal Value As Long)
                mUserConnectionID = Value
                ' With TrackChanges False the shadow follows the new value, so the assignment is
                ' not an edit. With it True the shadow keeps the old value, and HasChangesEX sees
                ' the difference.
                If TrackChanges = False Then
                    mUserConnectionID_Original = Value
                End If
            End Set
        End Property
        Public Property UserID() As Integer
            Get
                Return mUserID
            End Get

            Set(ByVal Value As Integer)
                mUserID = Value
                If TrackChanges = False Then
                    mUserID_Original = Value
                End If
            End Set
        End Property
        Public Property UserConnectionStatusID() As Byte
            Get
                Return mUserConnectionStatusID
            End Get

            Set(ByVal Value As Byte)
                mUserConnectionStatusID = Value
                If TrackChanges = False Then
                    mUserConnectionStatusID_Original = Value
                End If
            End Set
        End Property
        Public Property IPAddress() As String
            Get
                Return mIPAddress
            End Get

            Set(ByVal Value As String)
                mIPAddress = Value
                If TrackChanges = False Then
                    mIPAddress_Original = Value
                End If
            End Set
        End Property
        Public Property SourceAddress() As String
            Get
                Return mSourceAddress
            End Get

            Set(ByVal Value As String)
                mSourceAddress = Value
                If TrackChanges = False Then
                    mSourceAddress_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsSourceAddressNull() As Boolean
            Get
                ' True only for Nothing. An empty string gives False, even though HasChangesEX
                ' sees no difference between Nothing and "".
                Return (mSourceAddress Is Nothing)
            End Get
        End Property
        Public Property Created() As DateTime
            Get
                Return mCreated
            End Get

            Set(ByVal Value As DateTime)
                mCreated = Value
                If TrackChanges = False Then
                    mCreated_Original = Value
                End If
            End Set
        End Property
        Public Property LastActivity() As DateTime
            Get
                Return mLastActivity
            End Get

            Set(ByVal Value As DateTime)
                mLastActivity = Value
                If TrackChanges = False Then
                    mLastActivity_Original = Value
                End If
            End Set
        End Property
        Public Property Closed() As Nullable(Of DateTime)
            Get
                Return mClosed
            End Get

            Set(ByVal Value As Nullable(Of DateTime))
                mClosed = Value
                If TrackChanges = False Then
                    mClosed_Original = Value
                End If
            End Set
        End Property

        Public ReadOnly Property IsClosedNull() As Boolean
            Get
                ' Is Nothing on a Nullable tests for a missing value, so any recorded time,
                ' including DateTime.MinValue, gives False.
                Return mClosed Is Nothing
            End Get
        End Property

    End Class

End Namespace
