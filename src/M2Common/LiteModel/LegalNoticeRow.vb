' Holds one legal notice as a serializable row whose columns each pair a live field with an
' _Original snapshot. Setters copy the value into the snapshot while the inherited TrackChanges
' flag is False. HasChangesEX compares each pair, and AcceptChanges overwrites every snapshot with
' the live value. Option Compare Text makes the title, description and file format comparisons
' case-insensitive.
Option Compare Text

Namespace LiteModel
<Serializable()> _
Public Class LegalNoticeRow
  Inherits M2Common.LiteRow

#Region "Private/Protected vars"

  ''' <summary>
  ''' Each pair must appear in both HasChangesEX and AcceptChanges; a pair missing from either
  ''' leaves that column untracked or never reset.
  ''' </summary>
  Private mLegalNoticeID As Integer
  Private mLegalNoticeID_Original As Integer
  Private mLegalNoticeTypeID As Integer
  Private mLegalNoticeTypeID_Original As Integer
  Private mShortTitle As String
  Private mShortTitle_Original As String
  Private mDescription As String
  Private mDescription_Original As String
  Private mOriginResolutionID As System.Nullable(Of Integer)
  Private mOriginResolutionID_Original As System.Nullable(Of Integer)
  Private mPublish As Date
  Private mPublish_Original As Date
  Private mLegalNoticeStatusID As Byte
  Private mLegalNoticeStatusID_Original As Byte
  Private mFileFormat As String
  Private mFileFormat_Original As String
  Private mFileUpdated As System.Nullable(Of Date)
  Private mFileUpdated_Original As System.Nullable(Of Date)

#End Region

#Region "Public interfaces"

  'Sub: New
  Public Sub New()

  End Sub

  'Sub: SetNewID
  Public Overrides Sub SetNewID(oPool As M2Common.DataPool)
    ' Assigned through the LegalNoticeID setter, so with tracking on the new key marks the row as
    ' changed until AcceptChanges runs.
    Me.LegalNoticeID = oPool.GetNextFreeNewRecordID(Of LegalNoticeRow)()
  End Sub

  'Property: IDNumber
  Public Overrides ReadOnly Property IDNumber() As Long
    Get
      ' Widens the Integer key to Long, e.g. 1207 gives 1207L, while IDString gives "1207".
      Return Me.mLegalNoticeID
    End Get

  End Property

  'Property: IDString
  Public Overrides ReadOnly Property IDString() As String
    Get
      Return CStr(Me.mLegalNoticeID)
    End Get

  End Property


  Protected Overrides ReadOnly Property HasChangesEX As Boolean
    Get
      ' Returns True at the first differing pair, and False only when all nine pairs match.
      If Me.mLegalNoticeID <> Me.mLegalNoticeID_Original Then
        Return True
      End If
      If (Me.mLegalNoticeTypeID <> Me.mLegalNoticeTypeID_Original) Then
        Return True
      End If
      ' String tests ignore case under Option Compare Text, and VB treats Nothing as an empty
      ' string. So "pdf" against "PDF", or Nothing against "", is not a change; the same holds for
      ' Description and FileFormat.
      If (Me.mShortTitle <> Me.mShortTitle_Original) Then
        Return True
      End If
      If (Me.mDescription <> Me.mDescription_Original) Then
        Return True
      End If
      ' Nullable.Equals counts Nothing against Nothing as equal and Nothing against a value as
      ' different.
      If Not System.Nullable.Equals(Me.mOriginResolutionID, Me.mOriginResolutionID_Original) Then
        Return True
      End If
      ' Publish is a plain Date, so before assignment it holds Date.MinValue, and the comparison
      ' is exact to the tick.
      If (Me.mPublish <> Me.mPublish_Original) Then
        Return True
      End If
      If (Me.mLegalNoticeStatusID <> Me.mLegalNoticeStatusID_Original) Then
        Return True
      End If
      If (Me.mFileFormat <> Me.mFileFormat_Original) Then
        Return True
      End If
      ' When both nullable Dates are set they compare exactly, e.g. two times one tick apart
      ' differ.
      If Not System.Nullable.Equals(Me.mFileUpdated, Me.mFileUpdated_Original) Then
        Return True
      End If
      Return False
    End Get
  End Property

  'Sub: AcceptChanges
  Public Overrides Sub AcceptChanges()
    ' After this runs, HasChangesEX returns False until a setter changes a value while tracking is
    ' on.
    Me.mLegalNoticeID_Original = Me.mLegalNoticeID
    Me.mLegalNoticeTypeID_Original = Me.mLegalNoticeTypeID
    Me.mShortTitle_Original = Me.mShortTitle
    Me.mDescription_Original = Me.mDescription
    Me.mOriginResolutionID_Original = Me.mOriginResolutionID
    Me.mPublish_Original = Me.mPublish
    Me.mLegalNoticeStatusID_Original = Me.mLegalNoticeStatusID
    Me.mFileFormat_Original = Me.mFileFormat
    Me.mFileUpdated_Original = Me.mFileUpdated
  End Sub


  'Das Feld LegalNoticeID
  Public Property LegalNoticeID() As Integer
    Get
      Return Me.mLegalNoticeID
    End Get
    Set(Value As Integer)
      Me.mLegalNoticeID = Value
      ' With TrackChanges False the snapshot follows the value, so the assignment does not count
      ' as an edit. Every setter here applies this rule.
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeID_Original = Value
      End If
    End Set
  End Property

  'Das Feld LegalNoticeTypeID
  Public Property LegalNoticeTypeID() As Integer
    Get
      Return Me.mLegalNoticeTypeID
    End Get
    Set(Value As Integer)
      Me.mLegalNoticeTypeID = Value
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeTypeID_Original = Value
      End If
    End Set
  End Property

  'Das Feld ShortTitle
  Public Property ShortTitle() As String
    Get
      Return Me.mShortTitle
    End Get
    Set(Value As String)
      Me.mShortTitle = Value
      If Not (Me.TrackChanges) Then
        Me.mShortTitle_Original = Value
      End If
    End Set
  End Property

  'Das Feld Description
  Public Property Description() As String
    Get
      Return Me.mDescription
    End Get
    Set(Value As String)
      Me.mDescription = Value
      If Not (Me.TrackChanges) Then
        Me.mDescription_Original = Value
      End If
    End Set
  End Property

  'Das Feld OriginResolutionID
  Public Property OriginResolutionID() As System.Nullable(Of Integer)
    Get
      Return Me.mOriginResolutionID
    End Get
    Set(Value As System.Nullable(Of Integer))
      Me.mOriginResolutionID = Value
      If Not (Me.TrackChanges) Then
        Me.mOriginResolutionID_Original = Value
      End If
    End Set
  End Property

  'Property: IsOriginResolutionIDNull
  Public ReadOnly Property IsOriginResolutionIDNull() As Boolean
    Get
      Return Me.mOriginResolutionID Is Nothing
    End Get
  End Property

  'Das Feld Publish
  Public Property Publish() As Date
    Get
      Return Me.mPublish
    End Get
    Set(Value As Date)
      Me.mPublish = Value
      If Not (Me.TrackChanges) Then
        Me.mPublish_Original = Value
      End If
    End Set
  End Property

  'Das Feld LegalNoticeStatusID
  Public Property LegalNoticeStatusID() As Byte
    Get
      Return Me.mLegalNoticeStatusID
    End Get
    Set(Value As Byte)
      Me.mLegalNoticeStatusID = Value
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeStatusID_Original = Value
      End If
    End Set
  End Property

  'Das Feld FileFormat
  Public Property FileFormat() As String
    Get
      Return Me.mFileFormat
    End Get
    Set(Value As String)
      Me.mFileFormat = Value
      If Not (Me.TrackChanges) Then
        Me.mFileFormat_Original = Value
      End If
    End Set
  End Property

  'Das Feld FileUpdated
  Public Property FileUpdated() As System.Nullable(Of Date)
    Get
      Return Me.mFileUpdated
    End Get
    Set(Value As System.Nullable(Of Date))
      Me.mFileUpdated = Value
      If Not (Me.TrackChanges) Then
        Me.mFileUpdated_Original = Value
      End If
    End Set
  End Property

  'Property: IsFileUpdatedNull
  Public ReadOnly Property IsFileUpdatedNull() As Boolean
    Get
      ' True only when FileUpdated holds no value; a set Date, even Date.MinValue, gives False.
      Return Me.mFileUpdated Is Nothing
    End Get
  End Property

#End Region

End Class
End Namespace
