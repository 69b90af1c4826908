' Records when each eBoardroom message type was last received and lets tests block until a newer
' one arrives. The handler stamps the current time for each type in mLastReceivedTimes. The two
' wait methods poll that dictionary every 200 ms and fail the test once their start time is more
' than 20 s ago.
Imports EBoardroom
Imports EBoardroom.Messages
Imports EBoardroom.Logic
Imports EBoardroom.Mapping
Imports M2Common
Imports NUnit.Framework

Namespace Tests
Class EBMessageWaiter
    Implements IEBMessageHandler

    Private mLastReceivedTimes As New Dictionary(Of Global.EBoardroom.EBMessageType, Date)

    Public Sub SendMessageAndWait(client As EBClient, sendMessageType As EBMessageType, message As IEBoardroomMessage)
        SendMessageAndWait(client, sendMessageType, sendMessageType, message)
    End Sub

    Public Sub SendMessageAndWait(client As EBClient, sendMessageType As EBMessageType, waitMessageType As EBMessageType, message As IEBoardroomMessage)
        Dim sendMessageTime = Date.Now
        client.SendMessage(sendMessageType, message, True, False)
        Do
            If SecondsAgo(sendMessageTime) > 20 Then
                Assert.Fail("Did not recieve message")
            End If
            System.Threading.Thread.Sleep(200)
        Loop Until TryGet(mLastReceivedTimes, waitMessageType, sendMessageTime) > sendMessageTime
    End Sub

    Public Sub HandleMessage(message As Global.EBoardroom.Messages.MessageWrapper) Implements Global.EBoardroom.IEBMessageHandler.HandleMessage
        If message Is Nothing Then Return
        ' The time is stamped before any type-specific handling, so every non-null message
        ' releases the waiters for its type.
        AddOrSet(mLastReceivedTimes, message.MessageType, Date.Now)
        Select Case message.MessageType
            Case EBMessageType.SpeakerQueue
                MessageWrapperMapper.TryMap(Of SpeakerQueueMessage, EBSpeakerQueue)(message, Nothing, Nothing)
                Console.WriteLine("X")
        End Select
    End Sub

    Public Sub WaitForMessage(message As EBMessageType, backtime As TimeSpan)
        ' Back-dating lets a message that arrived up to backtime before the call count. The 20 s
        ' limit is measured from the same back-dated time, so a 5 s backtime leaves about 15 s of
        ' waiting.
        Dim sendMessageTime = Date.Now.AddSeconds(-1 * backtime.TotalSeconds)
        Do
            If SecondsAgo(sendMessageTime) > 20 Then
                Assert.Fail("Did not recieve message")
            End If
            System.Threading.Thread.Sleep(200)
        Loop Until TryGet(mLastReceivedTimes, message, sendMessageTime) > sendMessageTime
    End Sub
End Class
End Namespace
