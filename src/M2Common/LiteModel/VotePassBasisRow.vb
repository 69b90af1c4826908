' Holds one vote pass basis record: a name, a pass percentage, a present-only flag and a member
' count. Each field has an original copy so edits can be detected. Setters keep the copy in step
' unless TrackChanges is on. HasChangesEX reports a difference in any field, and AcceptChanges
' resets every baseline. Option Compare Text makes the Name check ignore case.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class VotePassBasisRow
    Inherits LiteRow

    Private mVotePassBasisID As Integer
    Private mVotePassBasisID_Original As Integer
    Private mName As String
    Private mName_Original As String
    Private mCountPresentOnly As Boolean
    Private mCountPresentOnly_Original As Boolean
    Private mPassPercent As Decimal
    Private mPassPercent_Original As Decimal
    Private mCountMembers As Byte
    Private mCountMembers_Original As Byte


    ''' <summary>
    ''' The pool supplies the next free ID for this row type. It is stored as an Integer through the
    ''' tracked property.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.VotePassBasisID = oPool.GetNextFreeNewRecordID(Of VotePassBasisRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        ' The Integer ID widens to Long without loss, for example 42 becomes 42L.
        Return mVotePassBasisID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mVotePassBasisID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mVotePassBasisID <> mVotePassBasisID_Original Then Return True
        If mName <> mName_Original Then Return True
        If mCountPresentOnly <> mCountPresentOnly_Original Then Return True
        ' Decimal comparison is by value, so a change from 0.5 to 0.50 alone leaves the row
        ' unchanged.
        If mPassPercent <> mPassPercent_Original Then Return True
        If mCountMembers <> mCountMembers_Original Then Return True
        Return False
      End Get
    End Property
    ''' <summary>
    ''' Every field pair must be copied here. A field left out would keep HasChangesEX returning
    ''' True even after changes were accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
      mVotePassBasisID_Original = mVotePassBasisID
      mName_Original = mName
      mCountPresentOnly_Original = mCountPresentOnly
      mPassPercent_Original = mPassPercent
      mCountMembers_Original = mCountMembers
    End Sub


    Public Property VotePassBasisID() As Integer
      Get
        Return mVotePassBasisID
      End Get
      Set(ByVal Value As Integer)
        mVotePassBasisID = Value
        ' With tracking off, the original follows the new value, so this assignment does not mark
        ' the row dirty.
        If Not Me.TrackChanges Then mVotePassBasisID_Original = Value
      End Set
    End Property
    Public Property Name() As String
      Get
        Return mName
      End Get
      Set(ByVal Value As String)
        mName = Value
        If Not Me.TrackChanges Then mName_Original = Value
      End Set
    End Property
    Public Property CountPresentOnly() As Boolean
      Get
        Return mCountPresentOnly
      End Get
      Set(ByVal Value As Boolean)
        mCountPresentOnly = Value
        If Not Me.TrackChanges Then mCountPresentOnly_Original = Value
      End Set
    End Property
    Public Property PassPercent() As Decimal
      Get
        Return mPassPercent
      End Get
      Set(ByVal Value As Decimal)
        mPassPercent = Value
        If Not Me.TrackChanges Then mPassPercent_Original = Value
      End Set
    End Property
    Public Property CountMembers() As Byte
      Get
        Return mCountMembers
      End Get
      Set(ByVal Value As Byte)
        mCountMembers = Value
        If Not Me.TrackChanges Then mCountMembers_Original = Value
      End Set
    End Property


  End Class

End Namespace
