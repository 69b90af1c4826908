' Holds one view type record with its own change tracking. Every field has an _Original twin.
' Setters refresh that twin only while the inherited TrackChanges flag is off. HasChangesEX
' compares each pair, and AcceptChanges makes the current values the new baseline. Option Compare
' Text makes the name comparison case-insensitive.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class ViewTypeRow
    Inherits LiteRow

    Private mViewTypeID As Byte
    Private mViewTypeID_Original As Byte
    Private mViewTypeName As String
    Private mViewTypeName_Original As String


    ''' <summary>
    ''' This assigns through the ViewTypeID setter, so when tracking is on the new ID differs from
    ''' its original and the row then reports a change.
    ''' </summary>
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      Me.ViewTypeID = oPool.GetNextFreeNewRecordID(Of ViewTypeRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mViewTypeID
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mViewTypeID)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mViewTypeID <> mViewTypeID_Original Then Return True
        ' Under text comparison, a rename from "abc" to "ABC" does not count as a change, and VB
        ' treats Nothing and "" as equal here.
        If mViewTypeName <> mViewTypeName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mViewTypeID_Original = mViewTypeID
      mViewTypeName_Original = mViewTypeName
    End Sub


    Public Property ViewTypeID() As Byte
      Get
        Return mViewTypeID
      End Get
      Set(ByVal Value As Byte)
        mViewTypeID = Value
        If Not Me.TrackChanges Then mViewTypeID_Original = Value
      End Set
    End Property
    Public Property ViewTypeName() As String
      Get
        Return mViewTypeName
      End Get
      Set(ByVal Value As String)
        mViewTypeName = Value
        If Not Me.TrackChanges Then mViewTypeName_Original = Value
      End Set
    End Property


  End Class

End Namespace
