' Holds a transcript header: an ID, optional meeting and media event IDs, a viewable flag, an
' optional publish time, and the last update time and user, each kept as a current value plus an
' original snapshot. Setters refresh the snapshot while TrackChanges is off. With it on,
' HasChangesEX detects edits and AcceptChanges makes them the new baseline. SetNewID gets the
' Int32 ID from the DataPool through the tracked setter. No strings are compared, so string
' comparison rules play no part in change detection.
Namespace LiteModel
  ''' <summary>
  ''' With Serializable, runtime serialization copies the fields declared here, snapshots included,
  ''' so pending edits survive a copy.
  ''' </summary>
  <Serializable>
  Public Class TranscriptRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      ' Fields start at their defaults on both copies: 0, False, Nothing for the nullables, and
      ' the default Date for Updated.
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' Through the setter, so with TrackChanges on the new ID makes HasChangesEX True until
      ' AcceptChanges.
      TranscriptID = oPool.GetNextFreeNewRecordID(Of LiteModel.TranscriptRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTranscriptID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr of the Int32 ID, e.g. 812 gives "812".
        Return CStr(mTranscriptID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' The first difference returns True. The nullable IDs and Published use Nullable.Equals,
        ' so Nothing against Nothing is equal and Nothing against a value is a change. Updated is
        ' a plain Date compared with <>, so any difference in ticks counts.
        If mTranscriptID <> mTranscriptID_Original Then
          Return True

        ElseIf Not Nullable.Equals(mMeetingID, mMeetingID_Original) Then
          Return True

        ElseIf Not Nullable.Equals(mMediaEventID, mMediaEventID_Original) Then
          Return True

        ElseIf mIsViewable <> mIsViewable_Original Then
          Return True

        ElseIf Not Nullable.Equals(mPublished, mPublished_Original) Then
          Return True

        ElseIf mUpdated <> mUpdated_Original Then
          Return True

        ElseIf mUpdatedUserID <> mUpdatedUserID_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all seven current values to their snapshots, so HasChangesEX returns False until
      ' the next tracked edit.
      mTranscriptID_Original = mTranscriptID
      mMeetingID_Original = mMeetingID
      mMediaEventID_Original = mMediaEventID
      mIsViewable_Original = mIsViewable
      mPublished_Original = mPublished
      mUpdated_Original = mUpdated
      mUpdatedUserID_Original = mUpdatedUserID

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTranscriptID As Int32
    Private mTranscriptID_Original As Int32
    Public Property TranscriptID() As Int32
      Get
        Return mTranscriptID

      End Get
      Set(ByVal Value As Int32)
        mTranscriptID = Value
        ' With TrackChanges off the snapshot takes the value too, so loading does not count as an
        ' edit.
        If Not (TrackChanges) Then
          mTranscriptID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mMeetingID As Int32?
    Private mMeetingID_Original As Int32?
    Public Property MeetingID() As Int32?
      Get
        Return mMeetingID

      End Get
      Set(ByVal Value As Int32?)
        mMeetingID = Value
        If Not (TrackChanges) Then
          mMeetingID_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsMeetingIDNull() As Boolean
      Get
        ' True when no meeting is linked; a MeetingID of 0 still counts as a value.
        Return Not (mMeetingID.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mMediaEventID As Int32?
    Private mMediaEventID_Original As Int32?
    Public Property MediaEventID() As Int32?
      Get
        Return mMediaEventID

      End Get
      Set(ByVal Value As Int32?)
        mMediaEventID = Value
        If Not (TrackChanges) Then
          mMediaEventID_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsMediaEventIDNull() As Boolean
      Get
        ' True only when MediaEventID is Nothing.
        Return Not (mMediaEventID.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mIsViewable As Boolean
    Private mIsViewable_Original As Boolean
    Public Property IsViewable() As Boolean
      Get
        Return mIsViewable

      End Get
      Set(ByVal Value As Boolean)
        ' With tracking on, turning the flag from True to False is a change until AcceptChanges.
        mIsViewable = Value
        If Not (TrackChanges) Then
          mIsViewable_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mPublished As Date?
    Private mPublished_Original As Date?
    Public Property Published() As Date?
      Get
        Return mPublished

      End Get
      Set(ByVal Value As Date?)
        mPublished = Value
        If Not (TrackChanges) Then
          mPublished_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsPublishedNull() As Boolean
      Get
        ' True while Published is Nothing; setting a time under tracking turns HasChangesEX True.
        Return Not (mPublished.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mUpdated As Date
    Private mUpdated_Original As Date
    Public Property Updated() As Date
      Get
        Return mUpdated

      End Get
      Set(ByVal Value As Date)
        ' Updated is not nullable, so a row never given a value holds the default Date, not
        ' Nothing.
        mUpdated = Value
        If Not (TrackChanges) Then
          mUpdated_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mUpdatedUserID As Int32
    Private mUpdatedUserID_Original As Int32
    Public Property UpdatedUserID() As Int32
      Get
        Return mUpdatedUserID

      End Get
      Set(ByVal Value As Int32)
        ' Same tracking rule: under TrackChanges a new user ID differs from the snapshot until
        ' AcceptChanges.
        mUpdatedUserID = Value
        If Not (TrackChanges) Then
          mUpdatedUserID_Original = Value
        End If
      End Set
    End Property

#End Region

  End Class

End Namespace
