' Pairs a template-set document type ID with a template type ID, both Bytes, and tracks edits to
' each with a current value and an original snapshot. The row has no ID of its own: SetNewID
' assigns nothing, and IDNumber and IDString return the same constants for every instance. Values
' set with TrackChanges off become the baseline, HasChangesEX spots tracked edits, and
' AcceptChanges resets the baseline.
Namespace LiteModel
  <Serializable>
  Public Class TemplateSetTypeUsageRow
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
        ' Constant for every instance, so this ID cannot tell rows apart.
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
        ' Two Byte comparisons, and the first difference returns True. For example, with
        ' TrackChanges on, moving TemplateTypeID from 2 to 3 returns True until AcceptChanges.
        If mTemplateSetDocTypeID <> mTemplateSetDocTypeID_Original Then
          Return True

        ElseIf mTemplateTypeID <> mTemplateTypeID_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies both current values to the snapshots, which clears the changed state.
      mTemplateSetDocTypeID_Original = mTemplateSetDocTypeID
      mTemplateTypeID_Original = mTemplateTypeID

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTemplateSetDocTypeID As Byte
    Private mTemplateSetDocTypeID_Original As Byte
    Public Property TemplateSetDocTypeID() As Byte
      Get
        Return mTemplateSetDocTypeID

      End Get
      Set(ByVal Value As Byte)
        mTemplateSetDocTypeID = Value
        ' With TrackChanges off the value also becomes the snapshot, so loading a row does not
        ' count as an edit.
        If Not (TrackChanges) Then
          mTemplateSetDocTypeID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateTypeID As Byte
    Private mTemplateTypeID_Original As Byte
    Public Property TemplateTypeID() As Byte
      Get
        Return mTemplateTypeID

      End Get
      Set(ByVal Value As Byte)
        mTemplateTypeID = Value
        If Not (TrackChanges) Then
          mTemplateTypeID_Original = Value
        End If
      End Set
    End Property

#End Region

  End Class

End Namespace
