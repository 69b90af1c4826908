' Holds one legal notice type as a serializable row; each of its four columns keeps a live value
' and an _Original snapshot. Setters copy into the snapshot while the inherited TrackChanges flag
' is False, and HasChangesEX detects any difference. AcceptChanges makes the snapshots match
' again, so the row reads as unchanged right after untracked assignment or acceptance.
Option Compare Text

Namespace LiteModel
<Serializable()> _
Public Class LegalNoticeTypeRow
  Inherits M2Common.LiteRow

#Region "Private/Protected vars"

  Private mLegalNoticeTypeID As Integer
  Private mLegalNoticeTypeID_Original As Integer
  Private mLegalNoticeTypeName As String
  Private mLegalNoticeTypeName_Original As String
  Private mDistributionListID As System.Nullable(Of Integer)
  Private mDistributionListID_Original As System.Nullable(Of Integer)
  Private mInactive As Boolean
  Private mInactive_Original As Boolean

#End Region

#Region "Public interfaces"

  'Sub: New
  Public Sub New()

  End Sub

  'Sub: SetNewID
  Public Overrides Sub SetNewID(oPool As M2Common.DataPool)
    ' Uses the setter, so when tracking is on the fresh key differs from its snapshot and the row
    ' reports changes.
    Me.LegalNoticeTypeID = oPool.GetNextFreeNewRecordID(Of LegalNoticeTypeRow)()
  End Sub

  'Property: IDNumber
  Public Overrides ReadOnly Property IDNumber() As Long
    Get
      Return Me.mLegalNoticeTypeID
    End Get

  End Property

  'Property: IDString
  Public Overrides ReadOnly Property IDString() As String
    Get
      ' CStr yields the decimal key text, e.g. 15 gives "15".
      Return CStr(Me.mLegalNoticeTypeID)
    End Get

  End Property


  Protected Overrides ReadOnly Property HasChangesEX As Boolean
    Get
      If Me.mLegalNoticeTypeID <> Me.mLegalNoticeTypeID_Original Then
        Return True
      End If
      ' Case-only edits of the name, such as "Notice" to "NOTICE", are not changes under Option
      ' Compare Text; Nothing against "" is not one either.
      If (Me.mLegalNoticeTypeName <> Me.mLegalNoticeTypeName_Original) Then
        Return True
      End If
      ' Under Nullable.Equals, Nothing against Nothing is unchanged and Nothing against 4 is
      ' changed.
      If Not System.Nullable.Equals(Me.mDistributionListID, Me.mDistributionListID_Original) Then
        Return True
      End If
      If (Me.mInactive <> Me.mInactive_Original) Then
        Return True
      End If
      Return False
    End Get
  End Property

  'Sub: AcceptChanges
  Public Overrides Sub AcceptChanges()
    ' Copies all four live values, so HasChangesEX returns False afterwards.
    Me.mLegalNoticeTypeID_Original = Me.mLegalNoticeTypeID
    Me.mLegalNoticeTypeName_Original = Me.mLegalNoticeTypeName
    Me.mDistributionListID_Original = Me.mDistributionListID
    Me.mInactive_Original = Me.mInactive
  End Sub


  'Das Feld LegalNoticeTypeID
  Public Property LegalNoticeTypeID() As Integer
    Get
      Return Me.mLegalNoticeTypeID
    End Get
    Set(Value As Integer)
      Me.mLegalNoticeTypeID = Value
      ' While TrackChanges is False the snapshot is kept equal to the value; each setter here does
      ' the same.
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeTypeID_Original = Value
      End If
    End Set
  End Property

  'Das Feld LegalNoticeTypeName
  Public Property LegalNoticeTypeName() As String
    Get
      Return Me.mLegalNoticeTypeName
    End Get
    Set(Value As String)
      Me.mLegalNoticeTypeName = Value
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeTypeName_Original = Value
      End If
    End Set
  End Property

  'Das Feld DistributionListID
  Public Property DistributionListID() As System.Nullable(Of Integer)
    Get
      Return Me.mDistributionListID
    End Get
    Set(Value As System.Nullable(Of Integer))
      Me.mDistributionListID = Value
      If Not (Me.TrackChanges) Then
        Me.mDistributionListID_Original = Value
      End If
    End Set
  End Property

  'Property: IsDistributionListIDNull
  Public ReadOnly Property IsDistributionListIDNull() As Boolean
    Get
      ' True only while DistributionListID holds no value.
      Return Me.mDistributionListID Is Nothing
    End Get
  End Property

  'Das Feld Inactive
  Public Property Inactive() As Boolean
    Get
      Return Me.mInactive
    End Get
    Set(Value As Boolean)
      Me.mInactive = Value
      If Not (Me.TrackChanges) Then
        Me.mInactive_Original = Value
      End If
    End Set
  End Property

#End Region

End Class
End Namespace
