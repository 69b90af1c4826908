' Message naming a single resource path that the sender asks to receive.
Imports System.Runtime.Serialization

Namespace Messages
    <Serializable()> _
    Public Class FileRequestMessage
        Implements IEBoardroomMessage

#Region "Serialized Properties"

        <DataMember()>
        Public ResourcePath As String

#End Region
    End Class
End Namespace
