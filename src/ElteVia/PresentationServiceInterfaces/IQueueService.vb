' WCF service contract for a task queue: fetch a pending operation, stream an attachment file by
' path, and report completion with an OperationCompleteMessage.
#Region "Imports"

Imports System.ServiceModel
Imports ElteVia.PresentationModels.FileConvertingModels

#End Region

Namespace PresentationServiceInterfaces
<ServiceContract()>
Public Interface IQueueService

    <OperationContract()>
    Function GetTask() As PendingOperationMessage

    <OperationContract()>
    Function GetAttachmentFile(ByVal Path As String) As IO.Stream

    <OperationContract()>
    Sub NotifyTaskComplete(ByVal Message As OperationCompleteMessage)

End Interface
End Namespace
