' Represents one work item type record, with an ID and a name, that tracks its own edits. Each
' field has a baseline that setters refresh only while TrackChanges is off. HasChangesEX compares
' against the baselines, and AcceptChanges updates them. Option Compare Text makes the name check
' case-insensitive.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class WorkItemTypeRow
    Inherits LiteRow

    Private mWorkItemTypeID As Byte
    Private mWorkItemTypeID_Original As Byte
    Private mWorkItemTypeName As String
    Private mWorkItemTypeName_Original As String


    ''' <summary>
    ''' The pool's ID goes through the Byte-typed setter, so it must be between 0 and 255 and shows
    ''' as a change when tracking is on.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.WorkItemTypeID = oPool.GetNextFreeNewRecordID(Of WorkItemTypeRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mWorkItemTypeID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mWorkItemTypeID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mWorkItemTypeID <> mWorkItemTypeID_Original Then Return True
        ' Under text comparison, a name edited only in case, or set from Nothing to "", reports no
        ' change.
        If mWorkItemTypeName <> mWorkItemTypeName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mWorkItemTypeID_Original = mWorkItemTypeID
      mWorkItemTypeName_Original = mWorkItemTypeName
    End Sub


    Public Property WorkItemTypeID() As Byte
      Get
        Return mWorkItemTypeID
      End Get
      Set(ByVal Value As Byte)
        mWorkItemTypeID = Value
        ' The original is refreshed only when tracking is off.
        If Not Me.TrackChanges Then mWorkItemTypeID_Original = Value
      End Set
    End Property
    Public Property WorkItemTypeName() As String
      Get
        Return mWorkItemTypeName
      End Get
      Set(ByVal Value As String)
        mWorkItemTypeName = Value
        If Not Me.TrackChanges Then mWorkItemTypeName_Original = Value
      End Set
    End Property


  End Class

End Namespace
