' Message carrying a text reason for ending a connection, serialized as a data contract.
Imports System.Runtime.Serialization

Namespace Messages
    <DataContract>
    Public Class DisconnectMessage
        Implements IEBoardroomMessage

        <DataMember()>
        Public Reason As String
    End Class
End Namespace
