' Holds one vote result record with per-field change detection across fifteen fields. These
' include two nullable ones (LegiFileTypeID and StatusUpdate) and two strings. Each setter stores
' the value and, while TrackChanges is off, also stores it as the baseline. HasChangesEX reports
' True on the first field that differs from its baseline. AcceptChanges copies all fifteen current
' values into their baselines. The Is...Null properties let callers test the nullable fields
' before reading them.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class VoteResultRow
    Inherits LiteRow

    Private mVoteResultID As Short
    Private mVoteResultID_Original As Short
    Private mMinutesItemTypeID As Byte
    Private mMinutesItemTypeID_Original As Byte
    Private mLegiFileTypeID As Nullable(Of Short)
    Private mLegiFileTypeID_Original As Nullable(Of Short)
    Private mVoteResultName As String
    Private mVoteResultName_Original As String
    Private mMotionName As String
    Private mMotionName_Original As String
    Private mVoteResultRoutingID As Byte
    Private mVoteResultRoutingID_Original As Byte
    Private mRequireVoteInfo As Boolean
    Private mRequireVoteInfo_Original As Boolean
    Private mSuccessful As Boolean
    Private mSuccessful_Original As Boolean
    Private mCancelled As Boolean
    Private mCancelled_Original As Boolean
    Private mAssignNumber As Boolean
    Private mAssignNumber_Original As Boolean
    Private mControllingGroupOnly As Boolean
    Private mControllingGroupOnly_Original As Boolean
    Private mStatusUpdate As Nullable(Of Byte)
    Private mStatusUpdate_Original As Nullable(Of Byte)
    Private mSort As Byte
    Private mSort_Original As Byte
    Private mDefaultResult As Boolean
    Private mDefaultResult_Original As Boolean
    Private mInactive As Boolean
    Private mInactive_Original As Boolean


    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' The new ID is held in a Short, so the pool's value must lie in the Short range. Because it
      ' goes through the tracked setter, it counts as a change when tracking is on.
      Me.VoteResultID = oPool.GetNextFreeNewRecordID(Of VoteResultRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        ' The Short ID widens to Long with its sign kept, for example -3 stays -3.
        Return mVoteResultID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mVoteResultID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' The checks stop at the first difference, so field order affects only how many
        ' comparisons run, never the result.
        If mVoteResultID <> mVoteResultID_Original Then Return True
        If mMinutesItemTypeID <> mMinutesItemTypeID_Original Then Return True
        ' Nullable.Equals is used because the <> operator on two Nullable values yields Nothing
        ' when either side has no value. If treats that Nothing as False, so an edit from no value
        ' to 4 would be missed. Nullable.Equals gives False for that pair, and Not turns it into
        ' True. Two empty values count as equal.
        If Not Nullable.Equals(mLegiFileTypeID, mLegiFileTypeID_Original) Then Return True
        ' Under Option Compare Text this check, like the MotionName one below, ignores case
        ' differences. It also treats Nothing and "" as the same, so neither counts as an edit.
        If mVoteResultName <> mVoteResultName_Original Then Return True
        If mMotionName <> mMotionName_Original Then Return True
        If mVoteResultRoutingID <> mVoteResultRoutingID_Original Then Return True
        If mRequireVoteInfo <> mRequireVoteInfo_Original Then Return True
        If mSuccessful <> mSuccessful_Original Then Return True
        If mCancelled <> mCancelled_Original Then Return True
        If mAssignNumber <> mAssignNumber_Original Then Return True
        If mControllingGroupOnly <> mControllingGroupOnly_Original Then Return True
        ' StatusUpdate is nullable as well, so it needs Nullable.Equals for the same reason as
        ' LegiFileTypeID.
        If Not Nullable.Equals(mStatusUpdate, mStatusUpdate_Original) Then Return True
        If mSort <> mSort_Original Then Return True
        If mDefaultResult <> mDefaultResult_Original Then Return True
        If mInactive <> mInactive_Original Then Return True
        Return False
      End Get
    End Property
    ''' <summary>
    ''' Each of the fifteen fields checked in HasChangesEX is copied here, so the row reads as
    ''' unchanged right afterwards. A field added to one list must be added to the other as well.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
      mVoteResultID_Original = mVoteResultID
      mMinutesItemTypeID_Original = mMinutesItemTypeID
      mLegiFileTypeID_Original = mLegiFileTypeID
      mVoteResultName_Original = mVoteResultName
      mMotionName_Original = mMotionName
      mVoteResultRoutingID_Original = mVoteResultRoutingID
      mRequireVoteInfo_Original = mRequireVoteInfo
      mSuccessful_Original = mSuccessful
      mCancelled_Original = mCancelled
      mAssignNumber_Original = mAssignNumber
      mControllingGroupOnly_Original = mControllingGroupOnly
      mStatusUpdate_Original = mStatusUpdate
      mSort_Original = mSort
      mDefaultResult_Original = mDefaultResult
      mInactive_Original = mInactive
    End Sub


    Public Property VoteResultID() As Short
      Get
        Return mVoteResultID
      End Get
      Set(ByVal Value As Short)
        mVoteResultID = Value
        ' With tracking off, the baseline is set to the same value, so data written before
        ' tracking starts never counts as an edit.
        If Not Me.TrackChanges Then mVoteResultID_Original = Value
      End Set
    End Property
    Public Property MinutesItemTypeID() As Byte
      Get
        Return mMinutesItemTypeID
      End Get
      Set(ByVal Value As Byte)
        mMinutesItemTypeID = Value
        If Not Me.TrackChanges Then mMinutesItemTypeID_Original = Value
      End Set
    End Property
    ''' <summary>
    ''' Setting this to Nothing clears the value. That is detected as a change when tracking is on
    ''' and a value existed before.
    ''' </summary>
    Public Property LegiFileTypeID() As Nullable(Of Short)
      Get
        Return mLegiFileTypeID
      End Get
      Set(ByVal Value As Nullable(Of Short))
        mLegiFileTypeID = Value
        If Not Me.TrackChanges Then mLegiFileTypeID_Original = Value
      End Set
    End Property
    ''' <summary>
    ''' Returns True when LegiFileTypeID holds no value. Check it before reading .Value on the
    ''' property.
    ''' </summary>
    Public ReadOnly Property IsLegiFileTypeIDNull() As Boolean
      Get
        Return (mLegiFileTypeID Is Nothing)
      End Get
    End Property
    Public Property VoteResultName() As String
      Get
        Return mVoteResultName
      End Get
      Set(ByVal Value As String)
        mVoteResultName = Value
        If Not Me.TrackChanges Then mVoteResultName_Original = Value
      End Set
    End Property
    Public Property MotionName() As String
      Get
        Return mMotionName
      End Get
      Set(ByVal Value As String)
        mMotionName = Value
        If Not Me.TrackChanges Then mMotionName_Original = Value
      End Set
    End Property
    Public Property VoteResultRoutingID() As Byte
      Get
        Return mVoteResultRoutingID
      End Get
      Set(ByVal Value As Byte)
        mVoteResultRoutingID = Value
        If Not Me.TrackChanges Then mVoteResultRoutingID_Original = Value
      End Set
    End Property
    Public Property RequireVoteInfo() As Boolean
      Get
        Return mRequireVoteInfo
      End Get
      Set(ByVal Value As Boolean)
        mRequireVoteInfo = Value
        If Not Me.TrackChanges Then mRequireVoteInfo_Original = Value
      End Set
    End Property
    Public Property Successful() As Boolean
      Get
        Return mSuccessful
      End Get
      Set(ByVal Value As Boolean)
        mSuccessful = Value
        If Not Me.TrackChanges Then mSuccessful_Original = Value
      End Set
    End Property
    Public Property Cancelled() As Boolean
      Get
        Return mCancelled
      End Get
      Set(ByVal Value As Boolean)
        mCancelled = Value
        If Not Me.TrackChanges Then mCancelled_Original = Value
      End Set
    End Property
    Public Property AssignNumber() As Boolean
      Get
        Return mAssignNumber
      End Get
      Set(ByVal Value As Boolean)
        mAssignNumber = Value
        If Not Me.TrackChanges Then mAssignNumber_Original = Value
      End Set
    End Property
    Public Property ControllingGroupOnly() As Boolean
      Get
        Return mControllingGroupOnly
      End Get
      Set(ByVal Value As Boolean)
        mControllingGroupOnly = Value
        If Not Me.TrackChanges Then mControllingGroupOnly_Original = Value
      End Set
    End Property
    ''' <summary>
    ''' Nullable like LegiFileTypeID, and compared with Nullable.Equals for the same reason.
    ''' </summary>
    Public Property StatusUpdate() As Nullable(Of Byte)
      Get
        Return mStatusUpdate
      End Get
      Set(ByVal Value As Nullable(Of Byte))
        mStatusUpdate = Value
        If Not Me.TrackChanges Then mStatusUpdate_Original = Value
      End Set
    End Property
    ''' <summary>
    ''' True when StatusUpdate has no value.
    ''' </summary>
    Public ReadOnly Property IsStatusUpdateNull() As Boolean
      Get
        Return (mStatusUpdate Is Nothing)
      End Get
    End Property
    Public Property Sort() As Byte
      Get
        Return mSort
      End Get
      Set(ByVal Value As Byte)
        mSort = Value
        If Not Me.TrackChanges Then mSort_Original = Value
      End Set
    End Property
    Public Property DefaultResult() As Boolean
      Get
        Return mDefaultResult
      End Get
      Set(ByVal Value As Boolean)
        mDefaultResult = Value
        If Not Me.TrackChanges Then mDefaultResult_Original = Value
      End Set
    End Property
    Public Property Inactive() As Boolean
      Get
        Return mInactive
      End Get
      Set(ByVal Value As Boolean)
        mInactive = Value
        If Not Me.TrackChanges Then mInactive_Original = Value
      End Set
    End Property


  End Class

End Namespace
