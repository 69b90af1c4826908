' Input for recording changes to an application: a bounded comment, an optional stage to reset the
' workflow to, and which members to notify.
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.ApplicationModels
  Public Class TrackingChangesModel

    ''' <summary>
    ''' Comments longer than 5000 characters fail validation.
    ''' </summary>
    <StringLength(5000, ErrorMessageResourceName:="Must_Be_Less_Than",
                               ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
    Public Property Comment As String


    ''' <summary>
    ''' The desired stage to reset the application workflow
    ''' </summary>
    Public Property ResetWorkflowToStageNumber As Integer?

    Public Property NotifyMembers As Boolean

    Public Property NotifyMemberIDs As ICollection(Of Integer)
  End Class
End Namespace
