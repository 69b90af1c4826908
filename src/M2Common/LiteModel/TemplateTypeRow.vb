' Represents a template type: a Byte ID, a name, a description and a template-set label, each
' stored as a current value plus an original snapshot. SetNewID takes the next ID from the
' DataPool, and the setters keep each snapshot in step while TrackChanges is off. HasChangesEX
' reports any field that differs from its snapshot, and AcceptChanges resets the baseline. Option
' Compare Text makes every string comparison in HasChangesEX ignore case.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TemplateTypeRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' TemplateTypeID is a Byte, so the pool's next ID must lie from 0 to 255 to be stored. The
      ' value goes through the setter, so a tracked row sees the new ID as a change.
      TemplateTypeID = oPool.GetNextFreeNewRecordID(Of LiteModel.TemplateTypeRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTemplateTypeID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr gives the decimal digits, e.g. ID 12 returns "12".
        Return CStr(mTemplateTypeID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' Ends at the first differing pair. The name, description and label tests ignore case and
        ' treat Nothing as "", so "Agenda" to "AGENDA", or Nothing to "", is not reported.
        If mTemplateTypeID <> mTemplateTypeID_Original Then
          Return True

        ElseIf mTemplateTypeName <> mTemplateTypeName_Original Then
          Return True

        ElseIf mDescription <> mDescription_Original Then
          Return True

        ElseIf mTemplateSetLabel <> mTemplateSetLabel_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all four current values to their snapshots, after which HasChangesEX returns False.
      mTemplateTypeID_Original = mTemplateTypeID
      mTemplateTypeName_Original = mTemplateTypeName
      mDescription_Original = mDescription
      mTemplateSetLabel_Original = mTemplateSetLabel

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTemplateTypeID As Byte
    Private mTemplateTypeID_Original As Byte
    Public Property TemplateTypeID() As Byte
      Get
        Return mTemplateTypeID

      End Get
      Set(ByVal Value As Byte)
        mTemplateTypeID = Value
        ' Outside tracking the snapshot follows the value, so rows filled this way start
        ' unchanged.
        If Not (TrackChanges) Then
          mTemplateTypeID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateTypeName As String
    Private mTemplateTypeName_Original As String
    Public Property TemplateTypeName() As String
      Get
        Return mTemplateTypeName

      End Get
      Set(ByVal Value As String)
        mTemplateTypeName = Value
        If Not (TrackChanges) Then
          mTemplateTypeName_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mDescription As String
    Private mDescription_Original As String
    Public Property Description() As String
      Get
        Return mDescription

      End Get
      Set(ByVal Value As String)
        mDescription = Value
        If Not (TrackChanges) Then
          mDescription_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsDescriptionNull() As Boolean
      Get
        ' Tests for Nothing only, so "" counts as a value here even though HasChangesEX treats it
        ' as equal to Nothing.
        Return (mDescription Is Nothing)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mTemplateSetLabel As String
    Private mTemplateSetLabel_Original As String
    Public Property TemplateSetLabel() As String
      Get
        Return mTemplateSetLabel

      End Get
      Set(ByVal Value As String)
        mTemplateSetLabel = Value
        If Not (TrackChanges) Then
          mTemplateSetLabel_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsTemplateSetLabelNull() As Boolean
      Get
        ' Tests for Nothing only, so an empty label is not null here.
        Return (mTemplateSetLabel Is Nothing)

      End Get
    End Property
  
#End Region

  End Class

End Namespace
