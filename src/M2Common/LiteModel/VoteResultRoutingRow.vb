' Represents one vote result routing record that tracks edits to its ID and name against stored
' originals. Setters update the originals only while TrackChanges is off. AcceptChanges adopts the
' current values as the baseline. Option Compare Text governs how the name pair is compared.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class VoteResultRoutingRow
    Inherits LiteRow

    Private mVoteResultRoutingID As Byte
    Private mVoteResultRoutingID_Original As Byte
    Private mVoteResultRoutingName As String
    Private mVoteResultRoutingName_Original As String


    ''' <summary>
    ''' The assignment goes through the tracked setter, so with tracking on the row becomes dirty
    ''' after it receives its ID.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.VoteResultRoutingID = oPool.GetNextFreeNewRecordID(Of VoteResultRoutingRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mVoteResultRoutingID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mVoteResultRoutingID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mVoteResultRoutingID <> mVoteResultRoutingID_Original Then Return True
        ' The names are compared as text: a case-only difference, or Nothing against "", is not
        ' reported as a change.
        If mVoteResultRoutingName <> mVoteResultRoutingName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mVoteResultRoutingID_Original = mVoteResultRoutingID
      mVoteResultRoutingName_Original = mVoteResultRoutingName
    End Sub


    Public Property VoteResultRoutingID() As Byte
      Get
        Return mVoteResultRoutingID
      End Get
      Set(ByVal Value As Byte)
        mVoteResultRoutingID = Value
        ' The original is refreshed only when tracking is off.
        If Not Me.TrackChanges Then mVoteResultRoutingID_Original = Value
      End Set
    End Property
    Public Property VoteResultRoutingName() As String
      Get
        Return mVoteResultRoutingName
      End Get
      Set(ByVal Value As String)
        mVoteResultRoutingName = Value
        If Not Me.TrackChanges Then mVoteResultRoutingName_Original = Value
      End Set
    End Property


  End Class

End Namespace
