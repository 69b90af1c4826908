' Holds one access log record as six typed values, each paired with an _Original copy that marks
' the last accepted state. While the inherited TrackChanges flag is off, every setter writes both
' copies, so loading a record leaves it unchanged. Once TrackChanges is on, setters touch only the
' current value. HasChangesEX compares the pairs, and AcceptChanges copies current into original,
' so a tracked edit followed by AcceptChanges reads as unchanged again.
Namespace LiteModel

<System.Serializable()> _
Public Class AccessLogRow
    Inherits LiteRow

#Region "Member fields"
    ''' <summary>
    ''' Each value has an _Original twin; the two differ only after a tracked set and until
    ''' AcceptChanges runs.
    ''' </summary>
    Private mRecordTypeID As Byte
    Private mRecordTypeID_Original As Byte
    Private mID As Long
    Private mID_Original As Long
    Private mUserID As Integer
    Private mUserID_Original As Integer
    Private mTimesOpened As Short
    Private mTimesOpened_Original As Short
    Private mFirstAccess As Date
    Private mFirstAccess_Original As Date
    Private mLastAccess As Date
    Private mLastAccess_Original As Date
#End Region


    ''' <summary>
    ''' Left empty, so no record ID is taken from the pool here, and _ID keeps whatever value it was
    ''' last set to.
    ''' </summary>
    Public Overrides Sub SetNewID(oPool As DataPool)

    End Sub

    ''' <summary>
    ''' Both identity members return constants, so every AccessLogRow reports IDNumber 0 and an
    ''' empty IDString whatever _ID holds.
    ''' </summary>
    Public Overrides ReadOnly Property IDNumber() As Long
        Get
            Return 0
        End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Stops at the first pair that differs. For example, TimesOpened set from 3 to 4 with tracking
    ''' on returns True even though every other field still matches.
    ''' </summary>
    Protected Overrides ReadOnly Property HasChangesEX As Boolean
        Get
            If mRecordTypeID <> mRecordTypeID_Original Then Return True
            If mID <> mID_Original Then Return True
            If mUserID <> mUserID_Original Then Return True
            If mTimesOpened <> mTimesOpened_Original Then Return True
            If mFirstAccess <> mFirstAccess_Original Then Return True
            If mLastAccess <> mLastAccess_Original Then Return True
            Return False

        End Get
    End Property

    ''' <summary>
    ''' Resets every pair, after which HasChangesEX is False until the next tracked set.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        mRecordTypeID_Original = mRecordTypeID
        mID_Original = mID
        mUserID_Original = mUserID
        mTimesOpened_Original = mTimesOpened
        mFirstAccess_Original = mFirstAccess
        mLastAccess_Original = mLastAccess
    End Sub

    Public Property RecordTypeID() As Byte
        Get
            Return mRecordTypeID
        End Get
        Set(ByVal Value As Byte)
            mRecordTypeID = Value
            If Not TrackChanges Then mRecordTypeID_Original = Value
        End Set
    End Property

    Public Property _ID() As Long
        Get
            Return mID
        End Get
        Set(ByVal Value As Long)
            mID = Value
            If Not TrackChanges Then mID_Original = Value
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return mUserID
        End Get
        Set(ByVal Value As Integer)
            mUserID = Value
            If Not TrackChanges Then mUserID_Original = Value
        End Set
    End Property

    ''' <summary>
    ''' As a Short this count holds at most 32,767.
    ''' </summary>
    Public Property TimesOpened() As Short
        Get
            Return mTimesOpened
        End Get
        Set(ByVal Value As Short)
            mTimesOpened = Value
            If Not TrackChanges Then mTimesOpened_Original = Value
        End Set
    End Property

    Public Property FirstAccess() As Date
        Get
            Return mFirstAccess
        End Get
        Set(ByVal Value As Date)
            mFirstAccess = Value
            If Not TrackChanges Then mFirstAccess_Original = Value
        End Set
    End Property

    Public Property LastAccess() As Date
        Get
            Return mLastAccess
        End Get
        Set(ByVal Value As Date)
            mLastAccess = Value
            If Not TrackChanges Then mLastAccess_Original = Value
        End Set
    End Property

End Class
End Namespace
