' Represents one visibility record that detects its own edits. Each value is paired with the value
' it had when tracking last started or changes were last accepted. Those pairs are compared field
' by field. Option Compare Text applies to the string pair.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class VisibilityRow
    Inherits LiteRow

    Private mVisibilityID As Byte
    Private mVisibilityID_Original As Byte
    Private mVisibilityName As String
    Private mVisibilityName_Original As String


    ''' <summary>
    ''' The pool's ID goes through the VisibilityID property, so it has to fit a Byte (0 to 255). It
    ''' is recorded as a pending change when tracking is on.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.VisibilityID = oPool.GetNextFreeNewRecordID(Of VisibilityRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mVisibilityID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mVisibilityID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mVisibilityID <> mVisibilityID_Original Then Return True
        ' A case-only edit of the name is not a change, because string comparison is textual under
        ' Option Compare Text.
        If mVisibilityName <> mVisibilityName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mVisibilityID_Original = mVisibilityID
      mVisibilityName_Original = mVisibilityName
    End Sub


    Public Property VisibilityID() As Byte
      Get
        Return mVisibilityID
      End Get
      Set(ByVal Value As Byte)
        mVisibilityID = Value
        ' While tracking is off, writes move the baseline too, so values loaded this way never
        ' show as changes.
        If Not Me.TrackChanges Then mVisibilityID_Original = Value
      End Set
    End Property
    Public Property VisibilityName() As String
      Get
        Return mVisibilityName
      End Get
      Set(ByVal Value As String)
        mVisibilityName = Value
        If Not Me.TrackChanges Then mVisibilityName_Original = Value
      End Set
    End Property


  End Class

End Namespace
