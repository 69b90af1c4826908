' Message wrapping an array of file resource descriptions; the array is Nothing until it is
' assigned.
Imports System.Runtime.Serialization

Namespace Messages
    <Serializable()> _
    Public Class FileResourceListMessage
        Implements IEBoardroomMessage

#Region "Serialized Properties"
        <DataMember()>
        Public Files As FileResourceMessage()

#End Region
    End Class
End Namespace
