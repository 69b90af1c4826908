' Extension helpers that wrap a message type with an optional body and inspect a wrapper's body.
' IsError and HasVoteInfo are both type checks through HasData, and TextValue gives text for any
' message.
Imports EBoardroom.Messages
Imports M2Common

Namespace Logic
Public Module MessageExtensions

    <Runtime.CompilerServices.Extension()>
    Public Function ToMessageWrapper(messageType As EBMessageType, Optional data As EBoardroom.Messages.IEBoardroomMessage = Nothing) As EBoardroom.Messages.MessageWrapper
        Return New EBoardroom.Messages.MessageWrapper(messageType, data)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function IsError(message As MessageWrapper) As Boolean
        Return HasData(Of ExceptionMessage)(message)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function TextValue(message As IEBoardroomMessage) As String
        If message Is Nothing Then
            Return String.Empty
        End If
        ' Nothing gives an empty string; an ITextMessage supplies its own text, and anything else
        ' falls back to ToString.
        Dim textMessage = TryCast(message, ITextMessage)
        If textMessage IsNot Nothing Then
            Return textMessage.TextValue
        End If
        Return message.ToString()
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function HasVoteInfo(message As MessageWrapper) As Boolean
        Return HasData(Of VoteInfoMessage)(message)
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Function HasData(Of T As IEBoardroomMessage)(message As MessageWrapper) As Boolean
        ' True only when the wrapper and its body are both non-null and the body's type is T or
        ' derives from it.
        Return (message IsNot Nothing AndAlso message.MessageBody IsNot Nothing AndAlso TypeOf message.MessageBody Is T)
    End Function
End Module
End Namespace
