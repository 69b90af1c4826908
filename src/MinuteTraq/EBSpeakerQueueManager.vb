' Turns speaker-queue commands into messages sent through an EBClient, and reads the current queue
' back from that client's SpeakerQueue. Each command is sent only while the client reports it is
' running; otherwise the call returns without sending or signalling anything.
Imports MinuteTraq
Namespace Global.MinuteTraq
Public Class EBSpeakerQueueManager
    Implements Global.EBoardroom.IEBMessageHandler

    Private mClient As EBClient
    Private mSpeakerSignupHandler As SpeakerSignupHandler
    Private mQueueControl As EBSpeakerQueueControl
    Private mForm As IFormWithOutline
    Private mSyncHelper As EBSpeakerQueueSyncHelper

    Public Sub New(client As EBClient, speakerSignupHandler As SpeakerSignupHandler, syncHelper As EBSpeakerQueueSyncHelper, form As IFormWithOutline, control As EBSpeakerQueueControl)
        mClient = client
        mSpeakerSignupHandler = speakerSignupHandler
        mForm = form
        mQueueControl = control
        mSyncHelper = syncHelper
    End Sub

    ''' <summary>
    ''' Not cached here: each read goes to mClient.SpeakerQueue, so it reflects whatever the client
    ''' holds at that moment.
    ''' </summary>
    ReadOnly Property Queue As Global.EBoardroom.Logic.EBSpeakerQueue
        Get
            Return mClient.SpeakerQueue
        End Get
    End Property
    Public Sub OnSpeakerAddedToOutline(sender As Object, args As AutoFillEventArgs)

    End Sub


    ''' <summary>
    ''' Provides access to speaker information from the EBServer
    ''' </summary>
    ReadOnly Property Speakers As IEnumerable(Of Global.EBoardroom.Messages.EBSpeakerInQueue)
        Get
            Return mClient.SpeakerQueue.Speakers
        End Get
    End Property

    ''' <summary>
    ''' Carries no payload; only the message type distinguishes it from StopCurrentSpeaker.
    ''' </summary>
    Public Sub CallNextSpeaker()
        If mClient.IsRunning Then
            mClient.SendMessage(Global.EBoardroom.EBMessageType.SpeakerQueueNext, Nothing, True, False)
        End If
    End Sub

    Public Sub StopCurrentSpeaker()
        If mClient.IsRunning Then
            mClient.SendMessage(Global.EBoardroom.EBMessageType.SpeakerQueueStop, Nothing, True, False)
        End If
    End Sub

    Public Sub RemoveSpeaker(ByVal speaker As Global.EBoardroom.Messages.EBSpeakerInQueue)
        If mClient.IsRunning Then
            ' The request carries the given speaker as is; no check is made here that it is still
            ' in the queue.
            Dim oMsg As New Global.EBoardroom.Messages.SpeakerQueueRemoveRequestMessage
            oMsg.Speaker = speaker
            mClient.SendMessage(Global.EBoardroom.EBMessageType.SpeakerQueueRemove, oMsg, True, False)
        End If
    End Sub

    Public Sub ReorderSpeakers(ByVal newOrder As IEnumerable(Of Global.EBoardroom.Messages.EBSpeakerInQueue))
        If mClient.IsRunning Then
            Dim oMsg As New Global.EBoardroom.Messages.SpeakerQueueReorderRequestMessage
            ' ToArray copies the order at call time, so later changes to the caller's sequence do
            ' not alter the sent message.
            oMsg.Speakers = newOrder.ToArray
            mClient.SendMessage(Global.EBoardroom.EBMessageType.SpeakerQueueReorder, oMsg, True, False)
        End If
    End Sub

    Public Sub HandleMessage(message As Global.EBoardroom.Messages.MessageWrapper) Implements Global.EBoardroom.IEBMessageHandler.HandleMessage
    End Sub
End Class
End Namespace
