' Models a resolution's workflow. ResolutionWorkflowModel holds the work steps and the designer
' items, and each ResolutionWorkStep keeps a reference back to its resolution. A step finds its
' designer item lazily through GetWorkflowDesignerItemOrDefault, which searches the resolution's
' list and appends a new item when none fits. The shared list can therefore grow as steps are
' resolved, and later steps then find the appended item. ESignatureWorkItemUpdateModel and
' InsertWorkItemResult pair a step with related data, and ApplicationWorkflowFilter carries filter
' criteria together with application workflow steps.
Imports MinuteTraqMisc.Enums
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json

Namespace Models.PresentationModels.WorkflowModels
    Public Class ResolutionWorkflowModel
        Public Property ID As Long
        Public Property Status As M2Common.ResolutionStatus
        Public Property WorkItems As List(Of ResolutionWorkStep)
        Public Property WorkflowDesignerItems As List(Of WorkflowDesignerItem)

        ''' <summary>
        ''' Returns the first ESignature step whose attachment ID, read through IDOrDefault(0),
        ''' equals attachmentID, or Nothing when none matches; WorkItems must not be Nothing.
        ''' </summary>
        Public Function GetESignatureWorkItem(attachmentID As Long) As ResolutionWorkStep
            Return WorkItems.FirstOrDefault(Function(i) i.WorkItemType = M2Common.WorkItemType.ESignature AndAlso i.Attachment.IDOrDefault(0) = attachmentID)
        End Function

        ''' <summary>
        ''' Takes the first ESignature designer item in list order, or Nothing; the step-level
        ''' lookup relies on this to reuse one shared item.
        ''' </summary>
        Public Function GetESignatureWorkflowDesignerItem() As WorkflowDesignerItem
            Return WorkflowDesignerItems.FirstOrDefault(Function(i) i.WorkItemType = M2Common.WorkItemType.ESignature)
        End Function
    End Class

    Public Class ESignatureWorkItemUpdateModel
        Public WorkItem As ResolutionWorkStep
        Public StageMappings As Dictionary(Of Long, Byte)
    End Class

    Public Class ResolutionWorkStep
        Implements IWithIDLong

        Public Property ID As Long Implements MinuteTraqMisc.IWithIDLong.ID

        Public StageNum As Byte
        Public WorkItemType As M2Common.WorkItemType
        Public IntendedApprover As TypedLookup
        Public Attachment As Lookup
        Public Meeting As Lookup
        Public WorkflowDesignerItem As WorkflowDesignerItem
        Public Resolution As ResolutionWorkflowModel
        Public Status As M2Common.ResolutionApprovalStatus
        Public StatusUpdated As DateTime
        Public Description As String
        Public Instructions As String
        Public OriginTargetMeeting As Boolean

        ''' <summary>
        ''' Builds a label such as "#3:ESignature Work Item  (attachment 12)" for StageNum 3 and
        ''' attachment 12. The double space comes from the trailing space of " Work Item " followed
        ''' by the leading space of the format.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim sb As New Text.StringBuilder
            sb.Append("#").Append(StageNum.ToString).Append(":")
            sb.Append(WorkItemType.ToString)
            sb.Append(" Work Item ")
            If Not Attachment.IsNullOrEmpty Then
                sb.AppendFormat(" (attachment {0})", Attachment.ID)
            End If
            Return sb.ToString
        End Function


        ''' <summary>
        ''' Returns the cached designer item when one is set. Otherwise it resolves an item, stores
        ''' it on the step and may add it to Resolution.WorkflowDesignerItems. Resolution must be
        ''' set whenever the item is still Nothing and the step is a target-meeting or ESignature
        ''' step.
        ''' </summary>
        Public Function GetWorkflowDesignerItemOrDefault() As WorkflowDesignerItem
            If Me.WorkflowDesignerItem IsNot Nothing Then
                Return Me.WorkflowDesignerItem
            End If

            ' OriginTargetMeeting is checked first, so an ESignature step that also has this flag
            ' gets the target-meeting item.
            If Me.OriginTargetMeeting Then
                ' When several TargetMeeting items exist, the one with the highest StageNum is used.
                Me.WorkflowDesignerItem = Resolution.WorkflowDesignerItems.OrderByDescending(Function(i) i.StageNum).FirstOrDefault(Function(i) i.SpecialDestination = WorkItemSpecialDestination.TargetMeeting)
                ' When no target-meeting item exists, one is created as an OutboundMail item
                ' pushed to the end, left with StageNum 0 and ID 0, and added to the shared list.
                If Me.WorkflowDesignerItem Is Nothing Then
                    Me.WorkflowDesignerItem = Resolution.WorkflowDesignerItems.AddItemAndReturn(New WorkflowDesignerItem With {
                                                                    .AlwaysPushToEnd = True,
                                                                    .WorkItemType = WorkItemType.OutboundMail,
                                                                    .SpecialDestination = WorkItemSpecialDestination.TargetMeeting
                                                                    })

                End If
            ElseIf Me.WorkItemType = WorkItemType.ESignature Then
                ' Reuses the resolution's first ESignature item, so every ESignature step without
                ' its own item shares that one.
                Me.WorkflowDesignerItem = Resolution.GetESignatureWorkflowDesignerItem
                If Me.WorkflowDesignerItem Is Nothing Then
                    Me.WorkflowDesignerItem = Resolution.WorkflowDesignerItems.AddItemAndReturn(New WorkflowDesignerItem With {
                                                                    .AlwaysPushToEnd = True,
                                                                    .WorkItemType = WorkItemType.ESignature,
                                                                    .SpecialDestination = WorkItemSpecialDestination.NextPendingItemWithSameIntendedApprover
                                                                    })

                End If
            End If

            ' Returns Nothing for steps that have no cached item, no OriginTargetMeeting flag and
            ' are not ESignature steps.
            Return Me.WorkflowDesignerItem
        End Function
    End Class


    Public Class WorkflowDesignerItem
        Implements IWithIDInt

        ''' <summary>
        ''' Backing field for ID; the property only reads and writes it.
        ''' </summary>
        Private _CategoryWorkItemID As Int32
        Public Property ID As Integer Implements IWithIDInt.ID
            Get
                Return _CategoryWorkItemID
            End Get
            Set(value As Integer)
                _CategoryWorkItemID = value
            End Set
        End Property

        Public WorkItemType As M2Common.WorkItemType
        Public SpecialDestination As WorkItemSpecialDestination
        Public StageNum As Byte
        Public AlwaysPushToEnd As Boolean

    End Class

    Public Class InsertWorkItemResult
        Public Resolution As ResolutionWorkflowModel
        Public InsertedStep As ResolutionWorkStep
    End Class

#Region "ApplicationWorkflow"

    ''' <summary>
    ''' Filter for application workflows; ApplicationType is serialized through its description, and
    ''' Steps holds the list items shown above.
    ''' </summary>
    Public Class ApplicationWorkflowFilter
        Public Property AssignedUserID As Int32
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property ApplicationType As ApplicationTypes
        Public Property IsInternal As Boolean
        Public Property Departments As ICollection(Of Integer)
        Public Property Steps As IEnumerable(Of WorkflowApplicationListItemModel)
    End Class

#End Region
End Namespace
