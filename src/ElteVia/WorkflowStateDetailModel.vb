''' <summary>
''' Workflow email actions with implicit values, from Unknown = 0 up to Updated = 8.
''' </summary>
Public Enum WorkflowEmailNotificationAction
    Unknown
    Reviewed
    Reset
    Rejected
    Skipped
    Submitted
    Completed
    Pending
    Updated
End Enum

Namespace Models.PresentationModels.MeetingsModels.WorkflowStateModels
Partial Public Class WorkflowStateDetailModel

End Class
End Namespace
