' Stores one transcript line: its ID, the owning transcript ID, a media position, an optional
' earlier position, a line type, text and an optional time, each with an original snapshot.
' Setters keep the snapshot equal to the value while TrackChanges is off. With it on, edits move
' only the current value until AcceptChanges copies it across. SetNewID fills the Long line ID
' from the DataPool through the same tracked setter, and HasChangesEX reports any field that
' differs from its snapshot.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TranscriptLineRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' Assigned through the setter, so with TrackChanges on a freshly numbered line reads as
      ' changed until AcceptChanges.
      TranscriptLineID = oPool.GetNextFreeNewRecordID(Of LiteModel.TranscriptLineRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTranscriptLineID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr of the Long ID, e.g. 90210 gives "90210".
        Return CStr(mTranscriptLineID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' The first difference returns True. MediaPosition compares Decimals by value, so 12.5 to
        ' 12.50 is not a change. Text compares with a binary StrComp, so a case-only edit is
        ' reported, and Nothing equals "". OriginalMediaPosition and Time are nullable and use
        ' Nullable.Equals, so a change to or from null is still caught.
        If mTranscriptLineID <> mTranscriptLineID_Original Then
          Return True

        ElseIf mTranscriptID <> mTranscriptID_Original Then
          Return True

        ElseIf mMediaPosition <> mMediaPosition_Original Then
          Return True

        ElseIf Not Nullable.Equals(mOriginalMediaPosition, mOriginalMediaPosition_Original) Then
          Return True

        ElseIf mTranscriptLineTypeID <> mTranscriptLineTypeID_Original Then
          Return True

        ElseIf StrComp(mText, mText_Original, CompareMethod.Binary) <> 0 Then
          Return True

        ElseIf Not Nullable.Equals(mTime, mTime_Original) Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all seven current values to their snapshots, after which HasChangesEX returns
      ' False.
      mTranscriptLineID_Original = mTranscriptLineID
      mTranscriptID_Original = mTranscriptID
      mMediaPosition_Original = mMediaPosition
      mOriginalMediaPosition_Original = mOriginalMediaPosition
      mTranscriptLineTypeID_Original = mTranscriptLineTypeID
      mText_Original = mText
      mTime_Original = mTime

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTranscriptLineID As Long
    ''' <summary>
    ''' Snapshot of the line ID from the last untracked set or AcceptChanges.
    ''' </summary>
    Private mTranscriptLineID_Original As Long
    Public Property TranscriptLineID() As Long
      Get
        Return mTranscriptLineID

      End Get
      Set(ByVal Value As Long)
        mTranscriptLineID = Value
        ' With TrackChanges off both copies take the value, so loading does not mark the line as
        ' edited.
        If Not (TrackChanges) Then
          mTranscriptLineID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTranscriptID As Int32
    Private mTranscriptID_Original As Int32
    Public Property TranscriptID() As Int32
      Get
        Return mTranscriptID

      End Get
      Set(ByVal Value As Int32)
        mTranscriptID = Value
        If Not (TrackChanges) Then
          mTranscriptID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mMediaPosition As Decimal
    Private mMediaPosition_Original As Decimal
    Public Property MediaPosition() As Decimal
      Get
        Return mMediaPosition

      End Get
      Set(ByVal Value As Decimal)
        mMediaPosition = Value
        ' With TrackChanges on, moving the line from 30.0 to 31.5 leaves the snapshot at 30.0, so
        ' HasChangesEX is True until AcceptChanges.
        If Not (TrackChanges) Then
          mMediaPosition_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mOriginalMediaPosition As Decimal?
    Private mOriginalMediaPosition_Original As Decimal?
    Public Property OriginalMediaPosition() As Decimal?
      Get
        Return mOriginalMediaPosition

      End Get
      Set(ByVal Value As Decimal?)
        mOriginalMediaPosition = Value
        If Not (TrackChanges) Then
          mOriginalMediaPosition_Original = Value
        End If
      End Set
    End Property
    ''' <summary>
    ''' True only when OriginalMediaPosition is Nothing; a stored 0 counts as a value.
    ''' </summary>
    Public ReadOnly Property IsOriginalMediaPositionNull() As Boolean
      Get
        Return Not (mOriginalMediaPosition.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mTranscriptLineTypeID As Byte
    Private mTranscriptLineTypeID_Original As Byte
    Public Property TranscriptLineTypeID() As Byte
      Get
        Return mTranscriptLineTypeID

      End Get
      Set(ByVal Value As Byte)
        mTranscriptLineTypeID = Value
        If Not (TrackChanges) Then
          ' A Byte, so the line type lies from 0 to 255; this setter follows the same tracking
          ' rule as the others.
          mTranscriptLineTypeID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mText As String
    Private mText_Original As String
    Public Property Text() As String
      Get
        Return mText

      End Get
      Set(ByVal Value As String)
        mText = Value
        If Not (TrackChanges) Then
          mText_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTime As Date?
    Private mTime_Original As Date?
    Public Property Time() As Date?
      Get
        Return mTime

      End Get
      Set(ByVal Value As Date?)
        mTime = Value
        If Not (TrackChanges) Then
          mTime_Original = Value
        End If
      End Set
    End Property
    ''' <summary>
    ''' True only when Time is Nothing; moving between Nothing and a time is a change for
    ''' HasChangesEX.
    ''' </summary>
    Public ReadOnly Property IsTimeNull() As Boolean
      Get
        Return Not (mTime.HasValue)

      End Get
    End Property
  
#End Region

  End Class

End Namespace
