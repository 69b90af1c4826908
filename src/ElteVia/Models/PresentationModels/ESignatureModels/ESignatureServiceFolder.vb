' Defines the data shapes exchanged for e-signature folders. These are a folder with status,
' documents, reminder options and users, a status-update request, and response wrappers that pair
' a model with an IsValid flag. Most are marked Serializable, and all are plain property bags with
' no logic.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.ESignatureModels
    <Serializable()> Public Class ESignatureServiceFolder

        Public Property Id As String

        Public Property Status As FolderStatus

        Public Property Documents As ICollection(Of Document)

        Public Property Options As Options

        Public Property Users As IEnumerable(Of ESignatureUser)

    End Class

    <Serializable()> Public Class UpdateStatusModel
        Public Property Id As String
        Public Property Status As FolderStatus
    End Class

    <Serializable()> Public Class ESignatureUpdateStatusResponse
        Public Property Errors As String
        Public Property IsValid As Boolean
        Public Property Model As UpdateStatusModel

        ''' <summary>
        ''' A text status kept beside Model, whose Status is the FolderStatus enum; nothing here
        ''' keeps the two in step.
        ''' </summary>
        Public Property Status As String
    End Class
    <Serializable()> Public Class ESignatureResponseContainer
        Public Property IsValid As Boolean
        Public Property Model As ESignatureServiceFolder
    End Class

    <Serializable()> Public Class Document
        Public Property PropertyId As Integer
        Public Property PropertyName As String
        Public Property PropertyOrderNumber As Integer
    End Class
    <Serializable()> Public Class Options
        Public Property SendReminderAfterSubmissionDays As Integer

        Public Property KeepSendingReminderEveryday As Integer

        Public Property ExpireRequestAfterSubmissionDays As Integer

        Public Property SendWarningsPriorExpirationDays As Integer

        ''' <summary>
        ''' Both message strings default to String.Empty, so a new Options holds no Nothing here
        ''' unless a caller sets one.
        ''' </summary>
        Public Property AllSignersMessage As String = String.Empty

        Public Property EmailSubject As String = String.Empty
    End Class

    Public Class ESignatureErrorResponse
        Public Property Errors As ESignatureRemoteError()
        Public Property IsValid As Boolean
    End Class
End Namespace
