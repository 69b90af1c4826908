' Holds one work item notice record linking a resolution approval ID and a user ID with a notify
' type. Each field is paired with an original value for change detection. Setters update the
' original only while TrackChanges is off. HasChangesEX reports any differing pair, and
' AcceptChanges adopts the current values as the baseline.
Namespace LiteModel

  <Serializable()> _
  Partial Public Class WorkItemNoticeRow
    Inherits LiteRow

    Private mWorkItemNoticeID As Long
    Private mWorkItemNoticeID_Original As Long
    Private mResolutionApprovalID As Long
    Private mResolutionApprovalID_Original As Long
    Private mUserID As Integer
    Private mUserID_Original As Integer
    Private mNotifyType As Byte
    Private mNotifyType_Original As Byte


    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' The ID is a Long here, so any value the pool returns fits. It is recorded as a change when
      ' tracking is on.
      Me.WorkItemNoticeID = oPool.GetNextFreeNewRecordID(Of WorkItemNoticeRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mWorkItemNoticeID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr gives the Long ID as plain digits, for example 123456789012 becomes "123456789012".
        Return CStr(mWorkItemNoticeID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' All four fields are numeric, so these are plain value comparisons with no string or null
        ' cases.
        If mWorkItemNoticeID <> mWorkItemNoticeID_Original Then Return True
        If mResolutionApprovalID <> mResolutionApprovalID_Original Then Return True
        If mUserID <> mUserID_Original Then Return True
        If mNotifyType <> mNotifyType_Original Then Return True
        Return False
      End Get
    End Property
    ''' <summary>
    ''' All four baselines are copied, so HasChangesEX returns False immediately afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
      mWorkItemNoticeID_Original = mWorkItemNoticeID
      mResolutionApprovalID_Original = mResolutionApprovalID
      mUserID_Original = mUserID
      mNotifyType_Original = mNotifyType
    End Sub


    Public Property WorkItemNoticeID() As Long
      Get
        Return mWorkItemNoticeID
      End Get
      Set(ByVal Value As Long)
        mWorkItemNoticeID = Value
        ' When tracking is off, the original moves with the value and no change is recorded.
        If Not Me.TrackChanges Then mWorkItemNoticeID_Original = Value
      End Set
    End Property
    Public Property ResolutionApprovalID() As Long
      Get
        Return mResolutionApprovalID
      End Get
      Set(ByVal Value As Long)
        mResolutionApprovalID = Value
        If Not Me.TrackChanges Then mResolutionApprovalID_Original = Value
      End Set
    End Property
    Public Property UserID() As Integer
      Get
        Return mUserID
      End Get
      Set(ByVal Value As Integer)
        mUserID = Value
        If Not Me.TrackChanges Then mUserID_Original = Value
      End Set
    End Property
    Public Property NotifyType() As Byte
      Get
        Return mNotifyType
      End Get
      Set(ByVal Value As Byte)
        mNotifyType = Value
        If Not Me.TrackChanges Then mNotifyType_Original = Value
      End Set
    End Property


  End Class

End Namespace
