' Keeps a template-set setting, made of a set ID, a name and a value, as pairs of current values
' and original snapshots for change tracking. The row has no ID of its own: SetNewID leaves it
' untouched, and IDNumber and IDString return the same constants for every instance. Values set
' while TrackChanges is off form the baseline, tracked edits differ from it, and AcceptChanges
' makes them the new baseline.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TemplateSetSettingRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        ' Every setting row returns 0 and SetNewID assigns nothing, so this value never tells two
        ' rows apart.
        Return 0

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        Return ""

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' Three pairs are compared and none is an ID. Under Option Compare Text the name and value
        ' tests ignore case and treat Nothing as "", so renaming "Color" to "COLOR" is not a
        ' change.
        If mTemplateSetID <> mTemplateSetID_Original Then
          Return True

        ElseIf mSettingName <> mSettingName_Original Then
          Return True

        ElseIf mSettingValue <> mSettingValue_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all three current values over their snapshots, so HasChangesEX returns False until
      ' a later tracked edit.
      mTemplateSetID_Original = mTemplateSetID
      mSettingName_Original = mSettingName
      mSettingValue_Original = mSettingValue

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTemplateSetID As Int32
    Private mTemplateSetID_Original As Int32
    Public Property TemplateSetID() As Int32
      Get
        Return mTemplateSetID

      End Get
      Set(ByVal Value As Int32)
        mTemplateSetID = Value
        ' With TrackChanges on, only the current value moves: TemplateSetID 3 set to 4 leaves the
        ' snapshot at 3 and HasChangesEX True.
        If Not (TrackChanges) Then
          mTemplateSetID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mSettingName As String
    Private mSettingName_Original As String
    Public Property SettingName() As String
      Get
        Return mSettingName

      End Get
      Set(ByVal Value As String)
        mSettingName = Value
        If Not (TrackChanges) Then
          mSettingName_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mSettingValue As String
    Private mSettingValue_Original As String
    Public Property SettingValue() As String
      Get
        Return mSettingValue

      End Get
      Set(ByVal Value As String)
        mSettingValue = Value
        If Not (TrackChanges) Then
          mSettingValue_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsSettingValueNull() As Boolean
      Get
        ' Tests for Nothing only; an empty SettingValue is not null here.
        Return (mSettingValue Is Nothing)

      End Get
    End Property
  
#End Region

  End Class

End Namespace
