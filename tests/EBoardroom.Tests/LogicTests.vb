' Each test builds vote, speaker queue, timer, file transfer or compressor objects directly and
' drives them without any connection. The expected values show the rules: which Yes votes move and
' second, which attendees count at the end of a vote, how group votes are found and merged, the
' order of the speaker queue, clock-offset timing, chunk ordering and the compression threshold.
' CurrentItem supplies the agenda item that a speaker queue filters on.
Imports System.IO
Imports NUnit.Framework
Imports M2Common
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages

''' <summary>
''' The boardroom's rules: who moves and seconds, who still has to vote, which vote an item belongs
''' to, the speaker queue's order, the timer across clocks, file chunks out of order, compression.
''' </summary>
<TestFixture>
Public Class LogicTests

    <Test>
    Public Sub FirstYesMovesAndTheNextOtherYesSeconds()
        ' User 3's No neither moves nor seconds. User 4's first Yes moves, and 4's repeat Yes
        ' neither seconds nor counts again, so Yes totals 3 (users 4, 6 and 7). User 6 is the
        ' first other Yes and seconds.
        Dim vote As New EBVoteInfo(5L)
        vote.VoteStart()
        vote.Vote(3, EBVote.No)
        vote.Vote(4, EBVote.Yes)
        vote.Vote(4, EBVote.Yes)
        vote.Vote(6, EBVote.Yes)
        vote.Vote(7, EBVote.Yes)

        Assert.AreEqual(4, vote.MoverID)
        Assert.AreEqual(6, vote.SeconderID)
        Assert.AreEqual(3, vote.VoteSummary.Yes)
        Assert.AreEqual(1, vote.VoteSummary.No)
    End Sub

    <Test>
    Public Sub VotingNeedsOneOpenVote()
        Dim vote As New EBVoteInfo(5L)
        ' Voting before VoteStart throws, and a second VoteStart while the vote is open also
        ' throws.
        Assert.Throws(Of Exception)(Sub() vote.Vote(4, EBVote.Yes))
        vote.VoteStart()
        Assert.Throws(Of Exception)(Sub() vote.VoteStart())
    End Sub

    <Test>
    Public Sub PresentVotersWhoHaveNotVotedAreFilledInAndLeaversDropped()
        Dim users As New EBUsersCollection()
        ' User 1 is a voter present in the room, 2 a remote voter, 3 present but not a voter, and
        ' 4 an absent voter.
        users.FromDTO(New UsersMessage With {.Attendance = {
            New AttendanceView With {.UserID = 1, .IsVoter = True, .AttendanceStatus = AttendanceStatus.Present},
            New AttendanceView With {.UserID = 2, .IsVoter = True, .AttendanceStatus = AttendanceStatus.Remote},
            New AttendanceView With {.UserID = 3, .IsVoter = False, .AttendanceStatus = AttendanceStatus.Present},
            New AttendanceView With {.UserID = 4, .IsVoter = True, .AttendanceStatus = AttendanceStatus.Absent}}})
        Dim vote As New EBVoteInfo(5L)
        vote.VoteStart()
        vote.Vote(1, EBVote.Abstain)
        ' User 9 is not in the attendance list, so FillNoVotes is expected to drop that entry.
        vote.SetUserVoteIfEmpty(9, EBVote.Undefined)

        vote.FillNoVotes(users)

        ' Only voters 1 and 2 remain: 3 cannot vote, 4 is absent and 9 has left. Voter 2 is filled
        ' in as Undefined, which VotedCount does not count, so only 1's Abstain is counted.
        Assert.AreEqual({1, 2}, vote.GetVoteResults().Select(Function(r) r.Item1).OrderBy(Function(i) i).ToArray())
        Assert.AreEqual(EBVote.Undefined, vote.GetUserVote(2))
        Assert.AreEqual(1, vote.VotedCount)
        Assert.AreEqual(2, vote(users))
    End Sub

    <Test>
    Public Sub ItemOfAGroupVoteFindsTheGroupUnlessExactMatchIsAsked()
        Dim consent As New EBVoteInfo(New Long() {3, 1, 2})
        Dim oSingle As New EBVoteInfo(8L)
        Dim history As New EBVoteInfoCollection With {.Items = {oSingle, consent}}

        ' The lookup with exact match set finds the group vote whatever the order of its items.
        ' With exact match off, a single item of the group also finds it.
        Assert.AreSame(consent, history.GetVoteInfo({2L, 1L, 3L}, Nothing, True))
        Assert.AreSame(consent, history.GetVoteInfo({2L}, Nothing, False))
        Assert.AreSame(oSingle, history.GetVoteInfo({8L}, Nothing, True))

        Dim template As New EBVoteInfo(9L)
        ' When nothing is found, a new vote is made from the template for item 9, not the template
        ' object itself.
        Dim notFound = history.GetVoteInfo({9L}, template, True)
        Assert.AreNotSame(template, notFound)
        Assert.AreEqual(9L, notFound.VoteItemID)
    End Sub

    <Test>
    Public Sub ItemMissedByAnExactLookupStillFindsItsGroupLater()
        Dim consent As New EBVoteInfo(New Long() {3, 1, 2})
        Dim history As New EBVoteInfoCollection With {.Items = {consent}}

        ' A miss on the exact lookup leaves nothing behind, so the next non-exact lookup still
        ' finds the group.
        Assert.IsNull(history.GetVoteInfo({2L}, Nothing, True))
        Assert.AreSame(consent, history.GetVoteInfo({2L}, Nothing, False))
    End Sub

    <Test>
    Public Sub GroupVoteMergedIntoTheHistoryGivesItsResultToItsItems()
        Dim motion As New EBVoteInfo(100L)
        Dim item As New EBVoteInfo(201L)
        Dim history As New EBVoteInfoCollection With {.Items = {motion, item}}
        Dim group As New EBVoteInfo(New Long() {200, 201})
        group.VoteStart()
        group.Vote(1, EBVote.Yes)
        group.VoteEnd(False)
        group.Result = New VoteResultView With {.VoteSuccess = VoteSuccess.Unanimous}

        ' The merged group is appended to the history. Item 201 belongs to the group, so it takes
        ' the group's result and votes; motion 100 does not, so it stays without a result.
        history.Merge(group)

        Assert.AreEqual({"100", "201", "200,201"}, history.Items.Select(Function(v) String.Join(",", v.VoteItems)).ToArray())
        Assert.AreEqual(VoteSuccess.Unanimous, item.Result.VoteSuccess)
        Assert.AreEqual(EBVote.Yes, item.GetUserVote(1))
        Assert.IsNull(motion.Result)

        Dim regroup As New EBVoteInfo(New Long() {200, 201})
        ' Merging a vote over the same items replaces the earlier group, so the history still
        ' holds 3 votes and the lookup returns the new one.
        history.Merge(regroup)
        Assert.AreEqual(3, history.Items.Length)
        Assert.AreSame(regroup, history.GetVoteInfo({200L, 201L}, Nothing, True))
    End Sub

    <Test>
    Public Sub BoardMembersQueueAheadOfCitizensButNotOfTheSpeaker()
        Dim queue As New EBSpeakerQueue(New CurrentItem With {.ID = 7})
        queue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Citizen A", .Key = "S1", .MinutesItemID = 7})
        queue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Citizen B", .Key = "S2", .MinutesItemID = 7})
        ' Citizen A becomes the speaker. Board members are then placed after the speaker and ahead
        ' of waiting citizens, and adding key U5 a second time returns False.
        queue.NextSpeaker()
        queue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Member X", .IsBoardMember = True, .Key = "U5"})
        queue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Member Y", .IsBoardMember = True, .Key = "U6"})
        Assert.IsFalse(queue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Member X", .IsBoardMember = True, .Key = "U5"}))

        Assert.AreEqual({"Citizen A", "Member X", "Member Y", "Citizen B"}, queue.Speakers.Select(Function(s) s.UserName).ToArray())

        queue.NextSpeaker()
        Assert.IsTrue(queue.IsSpeaking("Member X"))
        ' Member X now speaks, Member Y waits first and Citizen B second. The waiting count of 2
        ' board members includes Member X, who is speaking.
        Assert.AreEqual("You are second in line to speak", queue.GetUserPlaceString("Citizen B"))
        Assert.AreEqual("2 Board Members and One Citizen are waiting to speak", queue.GetWaitingToSpeakMessage())
    End Sub

    <Test>
    Public Sub ReorderKeepsTheCurrentSpeakerFirst()
        Dim a As New EBSpeakerInQueue With {.UserName = "A", .Key = "S1", .MinutesItemID = 7}
        Dim b As New EBSpeakerInQueue With {.UserName = "B", .Key = "S2", .MinutesItemID = 7}
        Dim c As New EBSpeakerInQueue With {.UserName = "C", .Key = "S3", .MinutesItemID = 7}
        Dim queue As New EBSpeakerQueue(New CurrentItem With {.ID = 7})
        queue.AddSpeaker(a)
        queue.AddSpeaker(b)
        queue.AddSpeaker(c)
        queue.NextSpeaker()

        ' After reordering with True, A stays first as the current speaker and the rest follow in
        ' the given order.
        queue.Reorder({c, b, a}, True)

        Assert.AreEqual({"A", "C", "B"}, queue.Speakers.Select(Function(s) s.UserName).ToArray())
        Assert.IsTrue(queue.IsSpeaking(a))
    End Sub

    <Test>
    Public Sub NextSpeakerOnAnEmptyQueueStartsNobodyWhoJoinsLater()
        Dim queue As New EBSpeakerQueue(New CurrentItem With {.ID = 7})
        ' NextSpeaker on an empty queue starts nobody, and a speaker who joins later waits as next
        ' in line.
        queue.NextSpeaker()
        queue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Citizen A", .Key = "S1", .MinutesItemID = 7})

        Assert.IsFalse(queue.IsSpeaking("Citizen A"))
        Assert.AreEqual("You are next in line to speak", queue.GetUserPlaceString("Citizen A"))
    End Sub

    <Test>
    Public Sub TheSpeakerStillHasTheFloorForTheVoterAfterAnItemWithoutSpeakers()
        Dim oClerkItem As New CurrentItem With {.ID = 7}
        Dim serverQueue As New EBSpeakerQueue(oClerkItem)
        serverQueue.AddSpeaker(New EBSpeakerInQueue With {.UserName = "Citizen A", .Key = "S1", .MinutesItemID = 7})
        serverQueue.NextSpeaker()

        ' The clerk moves on to item 8, where nobody signed up; the queue goes out then, and the
        ' clerk comes back to item 7.
        oClerkItem.ID = 8
        Dim oVoterItem As New CurrentItem With {.ID = 8}
        Dim voterQueue As New EBSpeakerQueue(oVoterItem)
        ' The DTO is taken while the clerk is on item 8, and the voter's queue is loaded while its
        ' own item is 8. Both still report Citizen A speaking once they return to item 7.
        voterQueue.FromDTO(serverQueue.ToDTO())
        oClerkItem.ID = 7
        oVoterItem.ID = 7

        Assert.IsTrue(serverQueue.IsSpeaking("Citizen A"))
        Assert.IsTrue(voterQueue.IsSpeaking("Citizen A"))
    End Sub

    <Test>
    Public Sub VoterTimerCountsTheClerksRemainingTimeOnItsOwnClock()
        ' The clerk's clock is an hour behind; 90 seconds remain.
        Dim clerkNow = DateTime.Now.AddHours(-1)
        Dim timer As New EBTimerInfo()
        ' The clerk's times are an hour behind local time. SyncLocalTime must count only the 90
        ' seconds left; adding the hour offset would show the wrong time.
        timer.FromDTO(New TimerMessage With {.Active = True, .Seconds = 180, .AutoStop = True,
                      .CurrentTimeClerk = clerkNow, .StopTimeClerk = clerkNow.AddSeconds(90)})

        timer.SyncLocalTime(False)

        ' The prefix "1:2" fits just under 90 seconds, such as 1:29, once a moment has passed. Out
        ' of a 180-second timer that is neither over nor at the prompt.
        StringAssert.StartsWith("1:2", timer.ToString(False))
        Assert.IsFalse(timer.TimesUp)
        Assert.IsFalse(timer.PromptTimeReached)
    End Sub

    <Test>
    Public Sub FileChunksArrivingOutOfOrderAreWrittenInOrder()
        Dim start As New FileTransferMessage With {.ResourcePath = "Agenda\Full.pdf", .FileSize = 6}
        Using transfer As New FileTransfer(start)
            Try
                ' Chunks 3 and 2 are held back, and nothing counts as received, until chunk 1
                ' arrives. All six bytes are then written in order, and any chunk after completion
                ' throws.
                transfer.AppendBytes(Chunk(start, 3, {5, 6}))
                transfer.AppendBytes(Chunk(start, 2, {3, 4}))
                Assert.AreEqual(0, transfer.Received)
                transfer.AppendBytes(Chunk(start, 1, {1, 2}))
                Assert.IsTrue(transfer.IsComplete)
                Assert.Throws(Of Exception)(Sub() transfer.AppendBytes(Chunk(start, 5, {7})))
                transfer.Close()
                Assert.AreEqual(New Byte() {1, 2, 3, 4, 5, 6}, File.ReadAllBytes(transfer.LocalPath))
            Finally
                transfer.Close()
                File.Delete(transfer.LocalPath)
            End Try
        End Using
    End Sub

    <Test>
    Public Sub ChunkClaimingMoreBytesThanItCarriesIsRejected()
        Dim stream As New MemoryStream()
        Dim writer As New BinaryWriter(stream)
        ' The header fields are followed by only three bytes of chunk data, fewer than the message
        ' claims, so reading it is expected to throw InvalidDataException.
        writer.Write(Guid.NewGuid().ToString())
        writer.Write(1000)
        writer.Write(1)
        writer.Write(New Byte() {1, 2, 3})
        stream.Position = 0

        Assert.Throws(Of InvalidDataException)(Sub() Call New FileTransferChunkMessage().Read(New BinaryReader(stream)))
    End Sub

    <Test>
    Public Sub CompressionThatGrowsAMessageRaisesTheThresholdUpTo500()
        Dim compressor As New GZipMessageCompressor()
        Dim noise(999) As Byte
        ' The fixed seed gives the same bytes on every run. Random bytes do not compress, so gzip
        ' output is larger than its input.
        Call New Random(1).NextBytes(noise)

        ' A 10-byte message that grows raises the threshold to one more than its size, 11. The
        ' 1000-byte message would raise it further, but the threshold stops at 500, and
        ' decompressing still gives back the original bytes.
        compressor.Compress(noise.Take(10).ToArray())
        Assert.AreEqual(11, compressor.MinSizeForCompression)
        Dim packed = compressor.Compress(noise)
        Assert.AreEqual(500, compressor.MinSizeForCompression)
        Assert.AreEqual(noise, compressor.Decompress(packed))
    End Sub

    <Test>
    Public Sub OnlyTheAgendaFilesNameAnAgendaVersion()
        Assert.AreEqual(AgendaMinutesType.Board, EBStandardFiles.ToAgendaMinutesType(EBStandardFiles.AgendaBoard))
        Assert.IsTrue(EBStandardFiles.IsAgendaMinutesType(EBStandardFiles.AgendaStaff))
        Assert.IsFalse(EBStandardFiles.IsAgendaMinutesType(EBStandardFiles.AgencyLogo))
    End Sub

    Private Shared Function Chunk(ByVal start As FileTransferMessage, ByVal order As Integer, ByVal bytes As Byte()) As FileTransferChunkMessage
        ' Each chunk takes the start message's FileTransferID, so every chunk belongs to the same
        ' transfer.
        Return New FileTransferChunkMessage With {.FileTransferID = start.FileTransferID, .ChunkOrder = order, .FileChunk = bytes}
    End Function

End Class

''' <summary>The current agenda item a speaker queue is filtered to.</summary>
Friend Class CurrentItem
    Implements IEBCurrentItemProvider
    ''' <summary>
    ''' ID is a public field, so a test can change it in place to move the queue's current item, as
    ''' the clerk-and-voter test does.
    ''' </summary>
    Public ID As Long
    Public ReadOnly Property CurrentMinutesItemID As Long Implements IEBCurrentItemProvider.CurrentMinutesItemID
        Get
            Return ID
        End Get
    End Property
End Class
