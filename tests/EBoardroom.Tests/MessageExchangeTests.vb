' Checks that messages survive a round trip between the two ends of a Loopback pair and map back
' into the objects the voter and clerk use. Most tests send with Loopback.Send, which enqueues,
' sends synchronously and fails on any queued error. They read with Loopback.Receive, which polls
' for up to ten seconds, and messages come back in the order they were sent. Some tests enqueue
' and call SendMessagesSync directly, with no error check. On the receiving side,
' MessageWrapperMapper, FromDTO or ToOutlineRoot rebuilds the logic objects. One test inspects a
' raw frame, and one reads the diagnostic log file.
Imports System.IO
Imports NUnit.Framework
Imports M2Common
Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Logic
Imports EBoardroom.Mapping
Imports EBoardroom.Messages

''' <summary>
''' Messages going between the clerk's end and a voter's end over TCP on 127.0.0.1, each encrypted
''' (and gzipped when large) by the connections themselves.
''' </summary>
<TestFixture>
Public Class MessageExchangeTests

    <Test>
    Public Sub LoginGoesToTheServerAndTheCredentialsComeBack()
        Using oPair As New Loopback()
            ' The password mixes non-ASCII letters, symbols and a space to show the text survives
            ' encoding and encryption unchanged.
            Loopback.Send(oPair.Client, EBMessageType.Authenticate, New AuthenticateMessage With {.UserLogin = "alee", .Password = "pä$$ wörd"})

            Dim request = Loopback.Receive(oPair.Server)
            Assert.AreEqual(EBMessageType.Authenticate, request.MessageType)
            Dim login = CType(request.MessageBody, AuthenticateMessage)
            Assert.AreEqual("alee", login.UserLogin)
            Assert.AreEqual("pä$$ wörd", login.Password)

            ' The server end records the login, then Authenticate marks the connection
            ' Authenticated. CopyWithoutPassword is what goes back, so the reply's Password is
            ' null.
            oPair.Server.Credentials.SetUserLoginAndPassword(login.UserLogin, login.Password)
            oPair.Server.Credentials.Authenticate(42, "Ann Lee", IsVoter:=True, CanStartVote:=True)
            Loopback.Send(oPair.Server, EBMessageType.Authenticate, oPair.Server.Credentials.CopyWithoutPassword())

            Dim reply = CType(Loopback.Receive(oPair.Client).MessageBody, CredentialsMessage)
            Assert.AreEqual(42, reply.UserID)
            Assert.AreEqual("Ann Lee", reply.UserName)
            Assert.IsTrue(reply.IsVoter)
            Assert.IsTrue(reply.CanStartVote)
            Assert.IsNull(reply.Password)
            Assert.AreEqual(EBConnectionStatus.Authenticated, oPair.Server.Status)
        End Using
    End Sub

    <Test>
    Public Sub MeetingInfoAndAgendaOutlineReachTheVoter()
        ' Item 13 is a child of 12 and item 14 is deleted. TotalItemCount is 3 although AllItems
        ' holds four entries.
        Dim outline As New OutlineMessage With {.AllItems = {
            New OutlineItemMessage With {.ID = 11, .Title = "Call to order", .Position = 1, .ItemType = MinutesItemType.Section},
            New OutlineItemMessage With {.ID = 12, .Title = "Budget", .Position = 2, .ItemType = MinutesItemType.Resolution},
            New OutlineItemMessage With {.ID = 13, .ParentItemID = 12, .Title = "Amendment", .Position = 1, .ItemNumFormatted = "2.a"},
            New OutlineItemMessage With {.ID = 14, .Title = "Withdrawn", .Position = 3, .WasDeleted = True}},
            .TotalItemCount = 3}

        Using oPair As New Loopback()
            Loopback.Send(oPair.Server, EBMessageType.MeetingInfo, New MeetingInfoMessage With {.MeetingID = 7, .MeetingDate = #3/5/2014 7:00:00 PM#,
                          .MeetingDescription = "Regular Meeting", .MinutesUnanimousVote = UnanimousVoteOption.AllMembers, .ShowVoteResultsInRealTime = True})
            ' Both messages are sent before either is read, so the client receives the meeting
            ' info first and the outline second.
            Loopback.Send(oPair.Server, EBMessageType.AgendaRefresh, outline)

            Dim meeting = CType(Loopback.Receive(oPair.Client).MessageBody, MeetingInfoMessage)
            Assert.AreEqual(7, meeting.MeetingID)
            Assert.AreEqual(#3/5/2014 7:00:00 PM#, meeting.MeetingDate)
            Assert.AreEqual("Regular Meeting", meeting.MeetingDescription)
            Assert.AreEqual(UnanimousVoteOption.AllMembers, meeting.MinutesUnanimousVote)
            Assert.IsTrue(meeting.ShowVoteResultsInRealTime)

            Dim received = Loopback.Receive(oPair.Client)
            Assert.AreEqual(EBMessageType.AgendaRefresh, received.MessageType)
            ' ToOutlineRoot builds the tree. Only items 11 and 12 are top-level children, 13 hangs
            ' under 12, and the deleted item 14 cannot be found.
            Dim root = CType(received.MessageBody, OutlineMessage).ToOutlineRoot()
            Assert.AreEqual({"Call to order", "Budget"}, root.Children.Select(Function(i) i.Title).ToArray())
            Assert.AreEqual(MinutesItemType.Resolution, root.Children(1).ItemType)
            Dim amendment = root.FindItemByID(13)
            Assert.AreEqual("2.a", amendment.ItemNumFormatted)
            Assert.AreEqual(12L, amendment.ParentItemID)
            Assert.IsNull(root.FindItemByID(14))
        End Using
    End Sub

    <Test>
    Public Sub VoteStartsVotesComeInAndTheResultGoesOut()
        Dim serverVote As New EBVoteInfo(5L)
        Using oPair As New Loopback()
            ' VoteStart is called before the vote is enqueued, so the client's copy arrives with
            ' IsVoting set and item ID 5.
            serverVote.VoteStart()
            oPair.Server.EnqueueMessage(EBMessageType.VoteStart, serverVote)
            oPair.Server.SendMessagesSync()

            Dim clientVote = MessageWrapperMapper.TryGetVoteInfo(Loopback.Receive(oPair.Client), Nothing, True)
            Assert.IsTrue(clientVote.IsVoting)
            Assert.AreEqual(5L, clientVote.VoteItemID)

            Loopback.Send(oPair.Client, EBMessageType.VoteSend, New VoteSubmitMessage With {.Vote = EBVote.Yes})
            Dim submitted = CType(Loopback.Receive(oPair.Server).MessageBody, VoteSubmitMessage)
            ' Voter 21 is the first to vote, and the test expects 21 as MoverID at the end.
            serverVote.Vote(21, submitted.Vote)
            serverVote.Vote(22, EBVote.No)
            ' VoteEnd(False) closes voting, so the copy in the history arrives with IsVoting
            ' false.
            serverVote.VoteEnd(False)
            serverVote.Result = New VoteResultView With {.VoteSuccess = VoteSuccess.Carried, .VoteResultText = "Motion Carried"}
            ' The finished vote and its result travel inside a history collection, not as a single
            ' vote.
            Dim history As New EBVoteInfoCollection With {.Items = {serverVote}}
            oPair.Server.EnqueueMessage(EBMessageType.VoteHistory, history)
            oPair.Server.SendMessagesSync()

            Dim clientHistory = MessageWrapperMapper.TryGetVoteHistory(Loopback.Receive(oPair.Client), Nothing)
            Dim result = clientHistory.GetVoteInfo({5L}, Nothing, True)
            Assert.IsFalse(result.IsVoting)
            Assert.AreEqual(EBVote.Yes, result.GetUserVote(21))
            Assert.AreEqual(EBVote.No, result.GetUserVote(22))
            Assert.AreEqual(21, result.MoverID)
            Assert.AreEqual(VoteSuccess.Carried, result.Result.VoteSuccess)
            ' ToString gives the item ID followed by the result text.
            Assert.AreEqual("5 Motion Carried", result.ToString())
        End Using
    End Sub

    <Test>
    Public Sub SpeakerQueueReachesTheVoterFilteredToTheCurrentItem()
        ' The queue is for current item 7. The speaker on item 8 is counted but filtered out. The
        ' board member has no item and stays listed, and after NextSpeaker is the one speaking and
        ' first in the list.
        Dim serverQueue As New EBSpeakerQueue(New CurrentItem With {.ID = 7})
        serverQueue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Pat Citizen", .Key = "S9", .MinutesItemID = 7})
        serverQueue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Other Item", .Key = "S10", .MinutesItemID = 8})
        serverQueue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Ann Lee", .IsBoardMember = True, .Key = "U3"})
        serverQueue.NextSpeaker()

        Using oPair As New Loopback()
            oPair.Server.EnqueueMessage(EBMessageType.SpeakerQueue, serverQueue)
            oPair.Server.SendMessagesSync()

            ' The client builds its own queue for item 7, and FromDTO applies the same filter.
            ' UnfilteredSpeakerCount still reports all 3, and key "U3" yields user ID 3.
            Dim clientQueue As New EBSpeakerQueue(New CurrentItem With {.ID = 7})
            clientQueue.FromDTO(CType(Loopback.Receive(oPair.Client).MessageBody, SpeakerQueueMessage))
            Assert.AreEqual({"Ann Lee", "Pat Citizen"}, clientQueue.Speakers.Select(Function(s) s.UserName).ToArray())
            Assert.AreEqual(3, clientQueue.UnfilteredSpeakerCount)
            Assert.IsTrue(clientQueue.IsSpeaking("Ann Lee"))
            Assert.AreEqual(3, clientQueue.FirstSpeaker.GetIDAsUserID())
            Assert.AreEqual("You are next in line to speak", clientQueue.GetUserPlaceString("Pat Citizen"))
        End Using
    End Sub

    <Test>
    Public Sub RunningTimerReachesTheVoterWithItsRemainingTime()
        Dim serverTimer As New EBTimerInfo With {.Seconds = 120}
        ' The timer starts with 120 seconds before sending. A client string starting with "1:5"
        ' shows the remaining time arrived running, less than ten seconds after the start.
        serverTimer.StartTimer()
        Using oPair As New Loopback()
            oPair.Server.EnqueueMessage(EBMessageType.TimerStart, serverTimer)
            oPair.Server.SendMessagesSync()

            Dim clientTimer = MessageWrapperMapper.TryGetTimer(Loopback.Receive(oPair.Client))
            Assert.IsTrue(clientTimer.Active)
            Assert.IsFalse(clientTimer.TimesUp)
            StringAssert.StartsWith("1:5", clientTimer.ToString(False))
        End Using
    End Sub

    <Test>
    Public Sub RequestedFileComesBackInBinaryChunks()
        ' Random with a fixed seed makes the 70000 bytes the same on every run.
        Dim content(70000 - 1) As Byte
        Dim oRandom As New Random(5)
        oRandom.NextBytes(content)

        Using oPair As New Loopback()
            Loopback.Send(oPair.Client, EBMessageType.FileRequest, New FileRequestMessage With {.ResourcePath = EBStandardFiles.AgendaBoard})
            Dim request = CType(Loopback.Receive(oPair.Server).MessageBody, FileRequestMessage)
            Assert.AreEqual(EBStandardFiles.AgendaBoard, request.ResourcePath)

            ' The chunks reuse this message's FileTransferID, and the client's transfer must
            ' report the same ID.
            Dim start As New FileTransferMessage With {.ResourcePath = request.ResourcePath, .Description = "Board agenda", .FileSize = content.Length}
            Loopback.Send(oPair.Server, EBMessageType.FileStart, start)
            ' Chunks are numbered 1 and 2. The first has 40000 bytes and the second the remaining
            ' 30000, which together make FileSize.
            For i = 0 To 1
                Loopback.Send(oPair.Server, EBMessageType.FileSend, New FileTransferChunkMessage With {
                    .FileTransferID = start.FileTransferID, .ChunkOrder = i + 1, .FileChunk = content.Skip(i * 40000).Take(40000).ToArray()})
            Next

            Dim transfer As New FileTransfer(CType(Loopback.Receive(oPair.Client).MessageBody, FileTransferMessage))
            Try
                Assert.AreEqual(start.FileTransferID, transfer.FileTransferID)
                Assert.AreEqual("Board agenda", transfer.Description)
                For i = 0 To 1
                    Dim chunk = Loopback.Receive(oPair.Client)
                    Assert.AreEqual(EBMessageType.FileSend, chunk.MessageType)
                    transfer.AppendBytes(CType(chunk.MessageBody, FileTransferChunkMessage))
                Next
                Assert.IsTrue(transfer.IsComplete)
                ' The transfer is closed before its local file is read back and compared byte for
                ' byte with the content.
                transfer.Close()
                Assert.AreEqual(content, File.ReadAllBytes(transfer.LocalPath))
            Finally
                ' Runs even when an assert fails, so the temporary file is always disposed and
                ' deleted.
                transfer.Dispose()
                File.Delete(transfer.LocalPath)
            End Try
        End Using
    End Sub

    <Test>
    Public Sub LargeMessageGoesGzippedAndEncrypted()
        Dim items = Enumerable.Range(1, 400).Select(Function(i) New OutlineItemMessage With {
            .ID = i, .Position = CShort(i), .Title = "Item number " & i & " of the regular meeting agenda"}).ToArray()
        Dim outline As New OutlineMessage With {.AllItems = items, .TotalItemCount = items.Length}
        ' CaptureFrame sends through its own pair and reads the raw bytes. The first four header
        ' bytes give the body length, so the frame is 7 header bytes plus that body.
        Dim frame = Loopback.CaptureFrame(EBMessageType.AgendaRefresh, outline)

        ' The flags are the Int16 at offset 4 of the header, and both compression and encryption
        ' are expected here.
        Dim flags = CType(BitConverter.ToInt16(frame, 4), MessageFlags)
        Assert.AreEqual(MessageFlags.Compressed Or MessageFlags.Encrypted, flags)
        Dim json = New JsonMessageSerializer().Serialize(outline)
        ' A frame under a quarter of the JSON's length shows the body was compressed. The missing
        ' plain phrase shows it was encrypted.
        Assert.Less(frame.Length, json.Length \ 4)
        Assert.AreEqual(-1, Text.Encoding.ASCII.GetString(frame).IndexOf("regular meeting"))

        Using oPair As New Loopback()
            ' The captured frame is written raw to the client end of a new pair, showing it
            ' decodes on a connection other than the one that produced it.
            Dim received = CType(Loopback.Receive(oPair.Deliver(frame)).MessageBody, OutlineMessage)
            Assert.AreEqual(400, received.AllItems.Length)
            Assert.AreEqual("Item number 400 of the regular meeting agenda", received.AllItems(399).Title)
        End Using
    End Sub

    <Test>
    Public Sub TrafficGoesToTheDaysLogOnceDiagnosticsStart()
        ' Initialize must run before the traffic so the send and receive are logged. The log is
        ' the day's file under the temp folder's e-Boardroom\Logs.
        EBDiagnostic.Initialize("CLERK")
        Using oPair As New Loopback()
            Loopback.Send(oPair.Server, EBMessageType.Ping, Nothing)
            Loopback.Receive(oPair.Client)
        End Using

        Dim sLog = Path.Combine(Path.GetTempPath(), "e-Boardroom", "Logs", Date.Now.ToString("yyyy_MM_dd") & ".log")
        Dim lines As String()
        ' FileShare.ReadWrite lets the file be read while the logger may still hold it open for
        ' writing.
        Using reader As New StreamReader(New FileStream(sLog, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            lines = reader.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
        ' Each logged line carries the direction, the connection name that Loopback gave each end,
        ' and the message type, separated by tabs.
        Assert.IsTrue(lines.Any(Function(l) l.Contains("SENT MESSAGE" & vbTab & "{server}" & vbTab & "Valid Message: Ping")))
        Assert.IsTrue(lines.Any(Function(l) l.Contains("RCVD MESSAGE" & vbTab & "{client}" & vbTab & "Valid Message: Ping")))
    End Sub

End Class
