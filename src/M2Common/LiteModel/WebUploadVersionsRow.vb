' Represents one web upload versions record. Its Byte key is the WebUploadVersions field, with a
' name beside it. Each field has an _Original copy so the row can tell whether it was edited while
' TrackChanges was on. AcceptChanges makes the current values the baseline. Option Compare Text
' applies to the name comparison.
Option Compare Text

Namespace LiteModel

  <Serializable()> _
  Partial Public Class WebUploadVersionsRow
    Inherits LiteRow

    Private mWebUploadVersions As Byte
    Private mWebUploadVersions_Original As Byte
    Private mWebUploadVersionsName As String
    Private mWebUploadVersionsName_Original As String


    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' The pool's value is stored in the WebUploadVersions key through its setter, so it must fit
      ' a Byte and is tracked as an edit when tracking is on.
      Me.WebUploadVersions = oPool.GetNextFreeNewRecordID(Of WebUploadVersionsRow)()
    End Sub

    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        ' The key widens from Byte to Long for callers that handle all row types alike.
        Return mWebUploadVersions
      End Get
    End Property
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return CStr(mWebUploadVersions)
      End Get
    End Property

    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        If mWebUploadVersions <> mWebUploadVersions_Original Then Return True
        ' A case-only rename is not a change under text comparison.
        If mWebUploadVersionsName <> mWebUploadVersionsName_Original Then Return True
        Return False
      End Get
    End Property
    Public Overrides Sub AcceptChanges()
      mWebUploadVersions_Original = mWebUploadVersions
      mWebUploadVersionsName_Original = mWebUploadVersionsName
    End Sub


    Public Property WebUploadVersions() As Byte
      Get
        Return mWebUploadVersions
      End Get
      Set(ByVal Value As Byte)
        mWebUploadVersions = Value
        ' With tracking off, the original is kept equal, so this write leaves the row clean.
        If Not Me.TrackChanges Then mWebUploadVersions_Original = Value
      End Set
    End Property
    Public Property WebUploadVersionsName() As String
      Get
        Return mWebUploadVersionsName
      End Get
      Set(ByVal Value As String)
        mWebUploadVersionsName = Value
        If Not Me.TrackChanges Then mWebUploadVersionsName_Original = Value
      End Set
    End Property


  End Class

End Namespace
