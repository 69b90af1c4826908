' Holds one legal notice status as a serializable row with four columns, each paired with an
' _Original snapshot. Setters update the snapshot while TrackChanges is False, HasChangesEX
' compares the pairs, and AcceptChanges resets them. Its key is a Byte, unlike the Integer keys of
' the other rows.
Option Compare Text

Namespace LiteModel
<Serializable()> _
Public Class LegalNoticeStatusRow
  Inherits M2Common.LiteRow

#Region "Private/Protected vars"

  Private mLegalNoticeStatusID As Byte
  Private mLegalNoticeStatusID_Original As Byte
  Private mLegalNoticeStatusName As String
  Private mLegalNoticeStatusName_Original As String
  Private mSort As Byte
  Private mSort_Original As Byte
  Private mFinal As Boolean
  Private mFinal_Original As Boolean

#End Region

#Region "Public interfaces"

  'Sub: New
  Public Sub New()

  End Sub

  'Sub: SetNewID
  Public Overrides Sub SetNewID(oPool As M2Common.DataPool)
    ' CByte narrows the new ID to a Byte; a value outside 0 to 255 raises OverflowException before
    ' any field is set.
    Me.LegalNoticeStatusID = CByte(oPool.GetNextFreeNewRecordID(Of LegalNoticeStatusRow)())
  End Sub

  'Property: IDNumber
  Public Overrides ReadOnly Property IDNumber() As Long
    Get
      ' The Byte key widens to Long, e.g. 3 gives 3L, and IDString gives "3".
      Return Me.mLegalNoticeStatusID
    End Get

  End Property

  'Property: IDString
  Public Overrides ReadOnly Property IDString() As String
    Get
      Return CStr(Me.mLegalNoticeStatusID)
    End Get

  End Property


  ''' <summary>
  ''' Returns True at the first of the four pairs that differs. The name comparison ignores case
  ''' under Option Compare Text and treats Nothing as "".
  ''' </summary>
  Protected Overrides ReadOnly Property HasChangesEX As Boolean
    Get
      If Me.mLegalNoticeStatusID <> Me.mLegalNoticeStatusID_Original Then
        Return True
      End If
      If (Me.mLegalNoticeStatusName <> Me.mLegalNoticeStatusName_Original) Then
        Return True
      End If
      If (Me.mSort <> Me.mSort_Original) Then
        Return True
      End If
      If (Me.mFinal <> Me.mFinal_Original) Then
        Return True
      End If
      Return False
    End Get
  End Property

  'Sub: AcceptChanges
  Public Overrides Sub AcceptChanges()
    ' Resets all four snapshots, so HasChangesEX then reports False.
    Me.mLegalNoticeStatusID_Original = Me.mLegalNoticeStatusID
    Me.mLegalNoticeStatusName_Original = Me.mLegalNoticeStatusName
    Me.mSort_Original = Me.mSort
    Me.mFinal_Original = Me.mFinal
  End Sub


  'Das Feld LegalNoticeStatusID
  Public Property LegalNoticeStatusID() As Byte
    Get
      Return Me.mLegalNoticeStatusID
    End Get
    Set(Value As Byte)
      Me.mLegalNoticeStatusID = Value
      ' The snapshot follows the value while tracking is off, so the assignment does not mark the
      ' row as changed. Every setter in this class does the same.
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeStatusID_Original = Value
      End If
    End Set
  End Property

  'Das Feld LegalNoticeStatusName
  Public Property LegalNoticeStatusName() As String
    Get
      Return Me.mLegalNoticeStatusName
    End Get
    Set(Value As String)
      Me.mLegalNoticeStatusName = Value
      If Not (Me.TrackChanges) Then
        Me.mLegalNoticeStatusName_Original = Value
      End If
    End Set
  End Property

  'Das Feld Sort
  Public Property Sort() As Byte
    Get
      Return Me.mSort
    End Get
    Set(Value As Byte)
      Me.mSort = Value
      If Not (Me.TrackChanges) Then
        Me.mSort_Original = Value
      End If
    End Set
  End Property

  'Das Feld Final
  Public Property Final() As Boolean
    Get
      Return Me.mFinal
    End Get
    Set(Value As Boolean)
      Me.mFinal = Value
      If Not (Me.TrackChanges) Then
        Me.mFinal_Original = Value
      End If
    End Set
  End Property

#End Region

End Class
End Namespace
