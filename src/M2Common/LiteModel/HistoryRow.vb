' Holds one history entry as a serializable row in which every column pairs a live field with an
' _Original snapshot, and these pairs drive change detection. Property setters write the live
' value and, while the inherited TrackChanges flag is False, copy it into the snapshot as well, so
' assignments made with tracking off are not counted as edits. HasChangesEX compares every pair,
' and AcceptChanges copies live values into snapshots. A caller therefore edits with tracking on,
' checks for changes, then accepts. Option Compare Text makes the string comparisons in
' HasChangesEX case-insensitive.
Option Compare Text


Namespace LiteModel
<Serializable()> _
Public Class HistoryRow
  Inherits M2Common.LiteRow

#Region "Private/Protected vars"

  ''' <summary>
  ''' Each column is kept twice: the m-field is the live value and the _Original field is the last
  ''' accepted one. A new pair must be added to both HasChangesEX and AcceptChanges, or that column
  ''' will never report a change or never reset.
  ''' </summary>
  Private mHistoryID As Integer
  Private mHistoryID_Original As Integer
  Private mComment As String
  Private mComment_Original As String
  Private mRecordTypeID As Byte
  Private mRecordTypeID_Original As Byte
  Private mTemplateID As System.Nullable(Of Integer)
  Private mTemplateID_Original As System.Nullable(Of Integer)
  Private mAgendaID As System.Nullable(Of Integer)
  Private mAgendaID_Original As System.Nullable(Of Integer)
  Private mMinutesID As System.Nullable(Of Integer)
  Private mMinutesID_Original As System.Nullable(Of Integer)
  Private mMediaEncoderID As System.Nullable(Of Short)
  Private mMediaEncoderID_Original As System.Nullable(Of Short)
  Private mSeverityID As Byte
  Private mSeverityID_Original As Byte
  Private mCreatedUserID As Integer
  Private mCreatedUserID_Original As Integer
  Private mCreated As Date
  Private mCreated_Original As Date

#End Region

#Region "Public interfaces"

  'Sub: New
  Public Sub New()

  End Sub

  'Sub: SetNewID
  Public Overrides Sub SetNewID(oPool As M2Common.DataPool)
    ' Assigns through the HistoryID setter rather than the field. With tracking on, the new ID
    ' differs from its snapshot and HasChangesEX reports the row as changed. With tracking off,
    ' the ID is taken as unchanged.
    Me.HistoryID = oPool.GetNextFreeNewRecordID(Of HistoryRow)()
  End Sub

  'Property: IDNumber
  Public Overrides ReadOnly Property IDNumber() As Long
    Get
      Return Me.mHistoryID
    End Get

  End Property

  'Property: IDString
  Public Overrides ReadOnly Property IDString() As String
    Get
      ' CStr gives the decimal text of the key, e.g. 42 gives "42" and IDNumber gives 42L.
      Return CStr(Me.mHistoryID)
    End Get

  End Property


  ''' <summary>
  ''' Checks the pairs in declaration order and returns True at the first one that differs. False
  ''' means every live value equals its accepted snapshot.
  ''' </summary>
  Protected Overrides ReadOnly Property HasChangesEX As Boolean
    Get
      If Me.mHistoryID <> Me.mHistoryID_Original Then
        Return True
      End If
      ' Under Option Compare Text this test ignores case, so changing "abc" to "ABC" is not a
      ' change. VB also treats Nothing as an empty string here, so Nothing against "" is not a
      ' change either.
      If (Me.mComment <> Me.mComment_Original) Then
        Return True
      End If
      If (Me.mRecordTypeID <> Me.mRecordTypeID_Original) Then
        Return True
      End If
      ' Nullable.Equals treats two Nothing values as equal and Nothing against any value as
      ' different, e.g. Nothing to 7 reports a change.
      If Not System.Nullable.Equals(Me.mTemplateID, Me.mTemplateID_Original) Then
        Return True
      End If
      If Not System.Nullable.Equals(Me.mAgendaID, Me.mAgendaID_Original) Then
        Return True
      End If
      If Not System.Nullable.Equals(Me.mMinutesID, Me.mMinutesID_Original) Then
        Return True
      End If
      If Not System.Nullable.Equals(Me.mMediaEncoderID, Me.mMediaEncoderID_Original) Then
        Return True
      End If
      If (Me.mSeverityID <> Me.mSeverityID_Original) Then
        Return True
      End If
      If (Me.mCreatedUserID <> Me.mCreatedUserID_Original) Then
        Return True
      End If
      ' Date inequality compares exact ticks, so even a one-millisecond shift counts as a change.
      If (Me.mCreated <> Me.mCreated_Original) Then
        Return True
      End If
      Return False
    End Get
  End Property

  'Sub: AcceptChanges
  Public Overrides Sub AcceptChanges()
    ' Copying every live field into its snapshot makes HasChangesEX return False until a setter
    ' changes a value again while tracking is on.
    Me.mHistoryID_Original = Me.mHistoryID
    Me.mComment_Original = Me.mComment
    Me.mRecordTypeID_Original = Me.mRecordTypeID
    Me.mTemplateID_Original = Me.mTemplateID
    Me.mAgendaID_Original = Me.mAgendaID
    Me.mMinutesID_Original = Me.mMinutesID
    Me.mMediaEncoderID_Original = Me.mMediaEncoderID
    Me.mSeverityID_Original = Me.mSeverityID
    Me.mCreatedUserID_Original = Me.mCreatedUserID
    Me.mCreated_Original = Me.mCreated
  End Sub


  'Das Feld HistoryID
  Public Property HistoryID() As Integer
    Get
      Return Me.mHistoryID
    End Get
    Set(Value As Integer)
      Me.mHistoryID = Value
      ' While TrackChanges is False the snapshot is overwritten too, so the assignment leaves the
      ' row unchanged. Every setter in this class follows the same rule.
      If Not (Me.TrackChanges) Then
        Me.mHistoryID_Original = Value
      End If
    End Set
  End Property

  'Das Feld Comment
  Public Property Comment() As String
    Get
      Return Me.mComment
    End Get
    Set(Value As String)
      Me.mComment = Value
      If Not (Me.TrackChanges) Then
        Me.mComment_Original = Value
      End If
    End Set
  End Property

  'Property: IsCommentNull
  Public ReadOnly Property IsCommentNull() As Boolean
    Get
      ' True only for Nothing; an empty string is not reported as null.
      Return Me.mComment Is Nothing
    End Get
  End Property

  'Das Feld RecordTypeID
  Public Property RecordTypeID() As Byte
    Get
      Return Me.mRecordTypeID
    End Get
    Set(Value As Byte)
      Me.mRecordTypeID = Value
      If Not (Me.TrackChanges) Then
        Me.mRecordTypeID_Original = Value
      End If
    End Set
  End Property

  'Das Feld TemplateID
  Public Property TemplateID() As System.Nullable(Of Integer)
    Get
      Return Me.mTemplateID
    End Get
    Set(Value As System.Nullable(Of Integer))
      Me.mTemplateID = Value
      If Not (Me.TrackChanges) Then
        Me.mTemplateID_Original = Value
      End If
    End Set
  End Property

  'Property: IsTemplateIDNull
  Public ReadOnly Property IsTemplateIDNull() As Boolean
    Get
      ' True when the Nullable holds no value; the other Is...IDNull properties work the same way.
      Return Me.mTemplateID Is Nothing
    End Get
  End Property

  'Das Feld AgendaID
  Public Property AgendaID() As System.Nullable(Of Integer)
    Get
      Return Me.mAgendaID
    End Get
    Set(Value As System.Nullable(Of Integer))
      Me.mAgendaID = Value
      If Not (Me.TrackChanges) Then
        Me.mAgendaID_Original = Value
      End If
    End Set
  End Property

  'Property: IsAgendaIDNull
  Public ReadOnly Property IsAgendaIDNull() As Boolean
    Get
      Return Me.mAgendaID Is Nothing
    End Get
  End Property

  'Das Feld MinutesID
  Public Property MinutesID() As System.Nullable(Of Integer)
    Get
      Return Me.mMinutesID
    End Get
    Set(Value As System.Nullable(Of Integer))
      Me.mMinutesID = Value
      If Not (Me.TrackChanges) Then
        Me.mMinutesID_Original = Value
      End If
    End Set
  End Property

  'Property: IsMinutesIDNull
  Public ReadOnly Property IsMinutesIDNull() As Boolean
    Get
      Return Me.mMinutesID Is Nothing
    End Get
  End Property

  'Das Feld MediaEncoderID
  Public Property MediaEncoderID() As System.Nullable(Of Short)
    Get
      Return Me.mMediaEncoderID
    End Get
    Set(Value As System.Nullable(Of Short))
      Me.mMediaEncoderID = Value
      If Not (Me.TrackChanges) Then
        Me.mMediaEncoderID_Original = Value
      End If
    End Set
  End Property

  'Property: IsMediaEncoderIDNull
  Public ReadOnly Property IsMediaEncoderIDNull() As Boolean
    Get
      Return Me.mMediaEncoderID Is Nothing
    End Get
  End Property

  'Das Feld SeverityID
  Public Property SeverityID() As Byte
    Get
      Return Me.mSeverityID
    End Get
    Set(Value As Byte)
      Me.mSeverityID = Value
      If Not (Me.TrackChanges) Then
        Me.mSeverityID_Original = Value
      End If
    End Set
  End Property

  'Das Feld CreatedUserID
  Public Property CreatedUserID() As Integer
    Get
      Return Me.mCreatedUserID
    End Get
    Set(Value As Integer)
      Me.mCreatedUserID = Value
      If Not (Me.TrackChanges) Then
        Me.mCreatedUserID_Original = Value
      End If
    End Set
  End Property

  'Das Feld Created
  Public Property Created() As Date
    Get
      Return Me.mCreated
    End Get
    Set(Value As Date)
      Me.mCreated = Value
      If Not (Me.TrackChanges) Then
        Me.mCreated_Original = Value
      End If
    End Set
  End Property

#End Region

End Class
End Namespace
