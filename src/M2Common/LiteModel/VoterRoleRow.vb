' Holds one voter role record whose ID and name are each paired with a baseline copy. HasChangesEX
' compares the pairs, and AcceptChanges resets them. Setters move the baseline as well while
' TrackChanges is off, so values loaded before tracking begins are never treated as edits. Option
' Compare Text applies to the name check.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class VoterRoleRow
    Inherits LiteRow

    Private mVoterRoleID As Byte
    Private mVoterRoleID_Original As Byte
    Private mVoterRoleName As String
    Private mVoterRoleName_Original As String


    ''' <summary>
    ''' The next free ID from the pool is assigned through the tracked Byte property.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.VoterRoleID = oPool.GetNextFreeNewRecordID(Of VoterRoleRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mVoterRoleID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr turns the Byte ID into plain digits, for example 12 becomes "12".
        Return CStr(mVoterRoleID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mVoterRoleID <> mVoterRoleID_Original Then Return True
        ' Text comparison ignores case, so "x" against "X" is no change.
        If mVoterRoleName <> mVoterRoleName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mVoterRoleID_Original = mVoterRoleID
      mVoterRoleName_Original = mVoterRoleName
    End Sub


    Public Property VoterRoleID() As Byte
      Get
        Return mVoterRoleID
      End Get
      Set(ByVal Value As Byte)
        mVoterRoleID = Value
        ' The baseline is refreshed here only when tracking is off.
        If Not Me.TrackChanges Then mVoterRoleID_Original = Value
      End Set
    End Property
    Public Property VoterRoleName() As String
      Get
        Return mVoterRoleName
      End Get
      Set(ByVal Value As String)
        mVoterRoleName = Value
        If Not Me.TrackChanges Then mVoterRoleName_Original = Value
      End Set
    End Property


  End Class

End Namespace
