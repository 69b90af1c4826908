' Exposes read-only data about one application: avatar, prefix, contact details, status,
' department recommendations, workflow steps and agenda item. Each property only returns its
' backing field. ReadOnly fields can be assigned only in a constructor of this class, so an
' instance's values cannot change after construction.
Namespace Models.PresentationModels.ApplicationModels
  Public Class ApplicationTooltipModel
    Private ReadOnly mID As Integer
    Private ReadOnly mAvatarUrl As String
    Private ReadOnly mPrefix As String
    Private ReadOnly mEmail As String
    Private ReadOnly mPhone As String
    Private ReadOnly mStatus As String
    Private ReadOnly mFullName As String
    Private ReadOnly mIntends As ICollection(Of VoteModels.DepartmentRecommendationModel)
    Private ReadOnly mWorkflows As ICollection(Of WorkflowModels.WorkflowApplicationListItemModel)
    ''' <summary>
    ''' Nullable, so it can hold no agenda item at all.
    ''' </summary>
    Private ReadOnly mAgendaItemID As Integer?

    ''' <summary>
    ''' Friend limits construction to this assembly, so no outside code can create an instance.
    ''' </summary>
    Friend Sub New()
    End Sub

    Public ReadOnly Property AvatarUrl As String
      Get
        Return mAvatarUrl
      End Get
    End Property
    Public ReadOnly Property ID As Integer
      Get
        Return mID
      End Get
    End Property
    Public ReadOnly Property Prefix As String
      Get
        Return mPrefix
      End Get
    End Property
    Public ReadOnly Property FullName As String
      Get
        Return mFullName
      End Get
    End Property
    Public ReadOnly Property Email As String
      Get
        Return mEmail
      End Get
    End Property
    Public ReadOnly Property Phone As String
      Get
        Return mPhone
      End Get
    End Property
    Public ReadOnly Property Status As String
      Get
        Return mStatus
      End Get
    End Property
    Public ReadOnly Property Intends As ICollection(Of VoteModels.DepartmentRecommendationModel)
      Get
        Return mIntends
      End Get
    End Property
    ''' <summary>
    ''' Exposed publicly as WorkflowSteps, while the backing field is mWorkflows.
    ''' </summary>
    Public ReadOnly Property WorkflowSteps As ICollection(Of WorkflowModels.WorkflowApplicationListItemModel)
      Get
        Return mWorkflows
      End Get
    End Property
    Public ReadOnly Property AgendaItemID As Integer?
      Get
        Return mAgendaItemID
      End Get
    End Property
  End Class
End Namespace
