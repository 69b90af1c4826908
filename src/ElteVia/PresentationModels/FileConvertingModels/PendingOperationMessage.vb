' Describes, as WCF data contracts, work still pending for a task: a task id and version plus an
' optional attachment operation and an optional agenda operation, the agenda one holding its own
' list of attachment operations, each a file path with its length.
Imports System.Collections.ObjectModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace PresentationModels.FileConvertingModels

    <DataContract()>
    Public Class PendingOperationMessage
        <DataMember()>
        Public Property TaskId As Long
        <DataMember()>
        Public Property Version As Integer

        <DataMember()>
        Public Property AttachmentOperation As AttachmentOperationMessage
        <DataMember()>
        Public Property AgendaOperation As AgendaOperationMessage
    End Class

    <DataContract()>
    Public Class AgendaOperationMessage
        <DataMember()>
        Public Property Attachments As Collection(Of AttachmentOperationMessage)
    End Class

    <DataContract()>
    Public Class AttachmentOperationMessage
        <DataMember()>
        Public Property FilePath As String
        <DataMember()>
        Public Property Length As Long
    End Class


End Namespace
