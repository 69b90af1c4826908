' Links a template to a report name and an optional template type, keeping each field as a current
' value and an original snapshot. SetNewID takes an Int32 ID from the DataPool through the tracked
' setter. HasChangesEX compares the pairs, and AcceptChanges makes the current values the
' baseline. TemplateTypeID is a nullable Byte, so it is compared with Nullable.Equals, while
' ReportName is compared under Option Compare Text.
Option Compare Text

Namespace LiteModel
  <Serializable>
  Public Class TemplateUsageRow
    Inherits LiteRow

    '----------------------------------------------------------------
    Public Sub New()
      MyBase.New()

    End Sub
    
    '----------------------------------------------------------------
    Public Overrides Sub SetNewID(ByVal oPool As DataPool)
      ' Goes through the setter, so with TrackChanges on the new ID makes HasChangesEX True until
      ' AcceptChanges.
      TemplateUsageID = oPool.GetNextFreeNewRecordID(Of LiteModel.TemplateUsageRow)()

    End Sub

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDNumber() As Long
      Get
        Return mTemplateUsageID

      End Get

    End Property

    '----------------------------------------------------------------
    Public Overrides ReadOnly Property IDString() As String
      Get
        ' CStr of the Int32 ID, e.g. 318 gives "318".
        Return CStr(mTemplateUsageID)

      End Get

    End Property

    '----------------------------------------------------------------
    Protected Overrides ReadOnly Property HasChangesEX() As Boolean
      Get
        ' The first difference returns True. For the nullable TemplateTypeID, Nothing against
        ' Nothing is equal but Nothing against 0 is a change. ReportName ignores case and treats
        ' Nothing as "".
        If mTemplateUsageID <> mTemplateUsageID_Original Then
          Return True

        ElseIf mTemplateID <> mTemplateID_Original Then
          Return True

        ElseIf Not Nullable.Equals(mTemplateTypeID, mTemplateTypeID_Original) Then
          Return True

        ElseIf mReportName <> mReportName_Original Then
          Return True

        Else
          Return False
        End If
      End Get
    End Property
    
    '----------------------------------------------------------------
    Public Overrides Sub AcceptChanges()
      ' Copies all four current values to their snapshots, clearing the changed state.
      mTemplateUsageID_Original = mTemplateUsageID
      mTemplateID_Original = mTemplateID
      mTemplateTypeID_Original = mTemplateTypeID
      mReportName_Original = mReportName

    End Sub

#Region " Field Definitions "
    
    '----------------------------------------------------------------
    Private mTemplateUsageID As Int32
    Private mTemplateUsageID_Original As Int32
    Public Property TemplateUsageID() As Int32
      Get
        Return mTemplateUsageID

      End Get
      Set(ByVal Value As Int32)
        mTemplateUsageID = Value
        ' With TrackChanges off the snapshot is overwritten too, so the assignment does not count
        ' as an edit.
        If Not (TrackChanges) Then
          mTemplateUsageID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateID As Int32
    Private mTemplateID_Original As Int32
    ''' <summary>
    ''' TemplateID is a plain Int32 here, so an unset value reads 0, not Nothing.
    ''' </summary>
    Public Property TemplateID() As Int32
      Get
        Return mTemplateID

      End Get
      Set(ByVal Value As Int32)
        mTemplateID = Value
        If Not (TrackChanges) Then
          mTemplateID_Original = Value
        End If
      End Set
    End Property

    '----------------------------------------------------------------
    Private mTemplateTypeID As Byte?
    Private mTemplateTypeID_Original As Byte?
    Public Property TemplateTypeID() As Byte?
      Get
        Return mTemplateTypeID

      End Get
      Set(ByVal Value As Byte?)
        mTemplateTypeID = Value
        If Not (TrackChanges) Then
          mTemplateTypeID_Original = Value
        End If
      End Set
    End Property
    ''' <summary>
    ''' True only when TemplateTypeID is Nothing; a stored 0 is a value.
    ''' </summary>
    Public ReadOnly Property IsTemplateTypeIDNull() As Boolean
      Get
        Return Not (mTemplateTypeID.HasValue)

      End Get
    End Property
  
    '----------------------------------------------------------------
    Private mReportName As String
    Private mReportName_Original As String
    Public Property ReportName() As String
      Get
        Return mReportName

      End Get
      Set(ByVal Value As String)
        mReportName = Value
        If Not (TrackChanges) Then
          mReportName_Original = Value
        End If
      End Set
    End Property
    Public ReadOnly Property IsReportNameNull() As Boolean
      Get
        ' Tests for Nothing only; an empty ReportName is not null here.
        Return (mReportName Is Nothing)

      End Get
    End Property
  
#End Region

  End Class

End Namespace
