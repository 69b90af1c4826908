' Convenience calls layered on any IConnection: enqueueing from a message type and body, running
' the synchronous send and read on the thread pool, sending immediately, and judging liveness from
' the last-received time.
Imports System.Threading
Imports EBoardroom.Messages
Imports EBoardroom.Mapping
Imports M2Common

Namespace Communication
    Public Module IConnectionExtensions

        <Runtime.CompilerServices.Extension()>
        Public Sub EnqueueMessage(connection As IConnection, messageType As EBMessageType, messageBody As IEBoardroomMessage)
            Dim oMessage As New MessageWrapper(messageType, messageBody)
            connection.EnqueueMessage(oMessage)
        End Sub

        <Runtime.CompilerServices.Extension()>
        Public Sub EnqueueMessage(Of T As IEBoardroomMessage)(connection As IConnection, messageType As EBMessageType, messageBody As ITransferable(Of T))
            ' ITransferable bodies are converted with ToDTO before queueing, so a null body is
            ' refused here with an exception.
            If messageBody Is Nothing Then Throw New Exception("Message Body can not be null")
            connection.EnqueueMessage(New MessageWrapper(messageType, messageBody.ToDTO))
        End Sub

        <Runtime.CompilerServices.Extension()>
        Public Sub SendMessagesAsync(oConnection As IConnection)
            ' Returns at once, so the caller gets no result; any outcome has to be read back from
            ' the connection afterwards.
            ThreadPool.QueueUserWorkItem(Sub(o) oConnection.SendMessagesSync())
        End Sub

        <Runtime.CompilerServices.Extension()>
        Public Sub ReadMessageAsync(oConnection As IConnection)
            ThreadPool.QueueUserWorkItem(Sub(o) oConnection.ReadMessageSync())
        End Sub

        <Runtime.CompilerServices.Extension()>
        Public Function IsOffline(connection As IConnection) As Boolean
            ' Treats a missing or closed connection as offline, and otherwise uses the same
            ' 11-second silence limit as EBConnection.IsOffline.
            Return connection Is Nothing OrElse connection.IsClosed OrElse Util.SecondsAgo(connection.LastMessageReceived) > 11
        End Function

        <Runtime.CompilerServices.Extension()>
        Public Function IsConnectionDead(connection As IConnection) As Boolean
            ' Unlike EBConnection.IsConnectionDead, this checks only silence, not the
            ' authentication deadline.
            Return Util.SecondsAgo(connection.LastMessageReceived) > 30
        End Function

        <Runtime.CompilerServices.Extension()>
        Public Sub SendMessageNow(connection As IConnection, message As MessageWrapper)
            ' Enqueue then flush on the calling thread, so any messages already queued are sent
            ' first, in order.
            connection.EnqueueMessage(message)
            connection.SendMessagesSync()
        End Sub

    End Module

End Namespace
