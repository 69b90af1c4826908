' Carries an array of Long values; the field starts as an empty array rather than Nothing.
Imports System.Runtime.Serialization

Namespace Messages
    <Serializable()> _
    Public Class AgendaCurrentItemsMessage
        Implements IEBoardroomMessage

#Region "Serialized Properties"
        <DataMember()>
        Public Items As Long() = New Long() {}
#End Region
    End Class
End Namespace
