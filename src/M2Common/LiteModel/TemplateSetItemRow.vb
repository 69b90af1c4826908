' Holds one template-set item record as pairs of fields: each value has a current copy and an
' _Original snapshot. A setter always writes the current copy, and it also writes the snapshot
' while TrackChanges is off, so values loaded that way form the baseline. HasChangesEX compares
' each pair, and AcceptChanges copies every current value over its snapshot to start a new
' baseline. SetNewID gets the ID from the DataPool through the same setter. Option Compare Text
' makes the FileFormat comparison ignore case.
Option Compare Text

Namespace LiteModel
  ''' <summary>
  ''' With Serializable, runtime serialization copies the fields declared here, the _Original
  ''' snapshots included, so a copied row keeps its pending edits.
  ''' </summary>
  <Serializable>
  Public Class TemplateSetItemRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      ' Every field starts at its type default, 0 or Nothing, on both copies, so a new row reports
      ' no change until a setter runs with TrackChanges on.
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' Assigns through the TemplateSetItemID setter. With TrackChanges on, the new ID differs
      ' from the stored original and HasChangesEX reports True; with it off, the ID joins the
      ' baseline.
      TemplateSetItemID = oPool.GetNextFreeNewRecordID(Of LiteModel.TemplateSetItemRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTemplateSetItemID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr gives plain digits, e.g. ID 1042 returns "1042"; a row that never got an ID returns
        ' "0".
        Return CStr(mTemplateSetItemID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' Returns True at the first pair that differs, so the order of tests changes only how many
        ' are read, not the result. Nullable fields use Nullable.Equals: Nothing against Nothing
        ' is equal, and Nothing against 5 is a change.
        If mTemplateSetItemID <> mTemplateSetItemID_Original Then
          Return True

        ElseIf mTemplateSetID <> mTemplateSetID_Original Then
          Return True

        ElseIf mTemplateTypeID <> mTemplateTypeID_Original Then
          Return True

        ElseIf mTemplateSetDocTypeID <> mTemplateSetDocTypeID_Original Then
          Return True

        ElseIf Not Nullable.Equals(mLegiFileTypeID, mLegiFileTypeID_Original) Then
          Return True

        ElseIf Not Nullable.Equals(mTemplateID, mTemplateID_Original) Then
          Return True

        ElseIf mFileFormat <> mFileFormat_Original Then
          Return True

        ElseIf Not Nullable.Equals(mFileUpdated, mFileUpdated_Original) Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all eight current values over their snapshots, so HasChangesEX returns False
      ' afterwards. A field added to the class needs a line here and a test in HasChangesEX, or
      ' its edits go unseen.
      mTemplateSetItemID_Original = mTemplateSetItemID
      mTemplateSetID_Original = mTemplateSetID
      mTemplateTypeID_Original = mTemplateTypeID
      mTemplateSetDocTypeID_Original = mTemplateSetDocTypeID
      mLegiFileTypeID_Original = mLegiFileTypeID
      mTemplateID_Original = mTemplateID
      mFileFormat_Original = mFileFormat
      mFileUpdated_Original = mFileUpdated

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTemplateSetItemID As Long
    ''' <summary>
    ''' Snapshot of the ID at the last untracked set or AcceptChanges; it is only read by
    ''' HasChangesEX.
    ''' </summary>
    Private mTemplateSetItemID_Original As Long
    Public Property TemplateSetItemID() As Long
      Get
        Return mTemplateSetItemID

      End Get
      Set(ByVal Value As Long)
        mTemplateSetItemID = Value
        ' With TrackChanges off, setting 5 puts 5 in both copies; with it on, setting 6 leaves the
        ' snapshot at 5, so HasChangesEX stays True until AcceptChanges.
        If Not (TrackChanges) Then
          mTemplateSetItemID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateSetID As Int32
    Private mTemplateSetID_Original As Int32
    Public Property TemplateSetID() As Int32
      Get
        Return mTemplateSetID

      End Get
      Set(ByVal Value As Int32)
        mTemplateSetID = Value
        If Not (TrackChanges) Then
          mTemplateSetID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateTypeID As Byte
    Private mTemplateTypeID_Original As Byte
    ''' <summary>
    ''' A Byte, so the value lies from 0 to 255.
    ''' </summary>
    Public Property TemplateTypeID() As Byte
      Get
        Return mTemplateTypeID

      End Get
      Set(ByVal Value As Byte)
        mTemplateTypeID = Value
        If Not (TrackChanges) Then
          mTemplateTypeID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateSetDocTypeID As Byte
    Private mTemplateSetDocTypeID_Original As Byte
    Public Property TemplateSetDocTypeID() As Byte
      Get
        Return mTemplateSetDocTypeID

      End Get
      Set(ByVal Value As Byte)
        mTemplateSetDocTypeID = Value
        If Not (TrackChanges) Then
          mTemplateSetDocTypeID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mLegiFileTypeID As Int16?
    Private mLegiFileTypeID_Original As Int16?
    Public Property LegiFileTypeID() As Int16?
      Get
        Return mLegiFileTypeID

      End Get
      Set(ByVal Value As Int16?)
        mLegiFileTypeID = Value
        If Not (TrackChanges) Then
          mLegiFileTypeID_Original = Value
        End If
      End Set
    End Property
    ''' <summary>
    ''' True only when LegiFileTypeID is Nothing; a stored 0 counts as a value.
    ''' </summary>
    Public ReadOnly Property IsLegiFileTypeIDNull() As Boolean
      Get
        Return Not (mLegiFileTypeID.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mTemplateID As Int32?
    Private mTemplateID_Original As Int32?
    Public Property TemplateID() As Int32?
      Get
        Return mTemplateID

      End Get
      Set(ByVal Value As Int32?)
        mTemplateID = Value
        If Not (TrackChanges) Then
          mTemplateID_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsTemplateIDNull() As Boolean
      Get
        Return Not (mTemplateID.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mFileFormat As String
    Private mFileFormat_Original As String
    Public Property FileFormat() As String
      Get
        Return mFileFormat

      End Get
      Set(ByVal Value As String)
        mFileFormat = Value
        If Not (TrackChanges) Then
          mFileFormat_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsFileFormatNull() As Boolean
      Get
        ' Tests for Nothing only, so an empty FileFormat is not null here, although HasChangesEX
        ' treats Nothing and "" as equal.
        Return (mFileFormat Is Nothing)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mFileUpdated As Date?
    Private mFileUpdated_Original As Date?
    Public Property FileUpdated() As Date?
      Get
        Return mFileUpdated

      End Get
      Set(ByVal Value As Date?)
        mFileUpdated = Value
        If Not (TrackChanges) Then
          mFileUpdated_Original = Value
        End If
      End Set
    End Property
    ''' <summary>
    ''' True only when FileUpdated is Nothing; HasChangesEX sees a move between Nothing and a date
    ''' as a change.
    ''' </summary>
    Public ReadOnly Property IsFileUpdatedNull() As Boolean
      Get
        Return Not (mFileUpdated.HasValue)

      End Get
    End Property
  
#End Region

  End Class

End Namespace
