' Holds one workflow step as listed for an application, carrying both its position in the
' application and its stage in the workflow, with validation attributes on several properties and
' JSON converters that serialize the enums through their descriptions.
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports M2Common
Imports System.ComponentModel.DataAnnotations
Imports Newtonsoft.Json

Namespace Models.PresentationModels.WorkflowModels
    Public Class WorkflowApplicationListItemModel

        Public Property ApplicationWorkflowStepID As Integer
        ''' <summary>
        ''' Nullable, so a step with no WorkflowStepID can still be held and passed to the
        ''' ExistingWorkflowStep check.
        ''' </summary>
        <ExistingWorkflowStep>
        Public Property WorkflowStepID As Integer?
        ''' <summary>
        ''' The range starts at 1, so the default value 0 fails validation.
        ''' </summary>
        <Range(1, Int32.MaxValue)>
        Public Property StageNumberInApplication As Integer
        Public Property StageNumber As Integer
        Public Property Description As String
        Public Property Instructions As String
        <StatusChange>
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property Status As WorkflowStepStatus
        Public Property StatusUpdated As DateTime?
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property Action As WorkflowStepAction
        Public Property ReviewerUser As Lookup
        Public Property ReviewerDepartment As Lookup
        <JsonConverter(GetType(DescriptionEnumConverter))>
        Public Property ReviewerSpecialDestination As WorkflowSpecialDestination?
        <ApproversDepartmentRequired>
        Public Property ApproversDepartment As Lookup
        Public Property Comment As String

        ''' <summary>
        ''' The constructor is Friend, so code outside this assembly cannot create instances with
        ''' New.
        ''' </summary>
        Friend Sub New()

        End Sub
    End Class
End Namespace
