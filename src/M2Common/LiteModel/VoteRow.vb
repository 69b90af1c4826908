' Represents one vote record with an ID and a name. Each is shadowed by an original value for
' change detection. Setters refresh the original only while TrackChanges is off, and AcceptChanges
' sets it from the current values. Option Compare Text makes the name check case-insensitive.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class VoteRow
    Inherits LiteRow

    Private mVoteID As Byte
    Private mVoteID_Original As Byte
    Private mVoteName As String
    Private mVoteName_Original As String


    ''' <summary>
    ''' The pool's ID passes through the tracked Byte property, so it must fit 0 to 255 and counts
    ''' as an edit when tracking is on.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.VoteID = oPool.GetNextFreeNewRecordID(Of VoteRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mVoteID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mVoteID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mVoteID <> mVoteID_Original Then Return True
        ' Names that differ only by letter case, or Nothing against "", compare equal here.
        If mVoteName <> mVoteName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mVoteID_Original = mVoteID
      mVoteName_Original = mVoteName
    End Sub


    Public Property VoteID() As Byte
      Get
        Return mVoteID
      End Get
      Set(ByVal Value As Byte)
        mVoteID = Value
        ' The original follows only when tracking is off.
        If Not Me.TrackChanges Then mVoteID_Original = Value
      End Set
    End Property
    Public Property VoteName() As String
      Get
        Return mVoteName
      End Get
      Set(ByVal Value As String)
        mVoteName = Value
        If Not Me.TrackChanges Then mVoteName_Original = Value
      End Set
    End Property


  End Class

End Namespace
