' Integration tests for the digital boardroom speaker queue. A one-time setup builds an EBServer
' for one meeting, a clerk EBClient and three voter clients on localhost, and an
' EBSpeakerQueueManager, all sharing one SpeakerSignupHandler and one EBSpeakerQueueSyncHelper. A
' background loop polls the clerk and passes each message to the queue manager and then the
' EBMessageWaiter, so every helper that sends a request and waits for a reply depends on that
' loop. Tests drive the queue through these helpers and then poll the clerk's SpeakerQueue until
' it shows the change. Fixture state is never reset, so each test sees the signups and current
' item left by earlier tests. Option Compare Text makes the user name comparisons in the lambdas
' case-insensitive.
Option Compare Text

Imports EBoardroom
Imports EBoardroom.Messages
Imports M2Common
Imports MinuteTraq.EBoardroom
Imports MinuteTraqEBRoom
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports NUnit.Framework

Namespace Tests
    '''<summary>
    '''This is a test class for DigitalBoardroomTests and is intended
    '''to contain all DigitalBoardroomTests Unit Tests
    '''</summary>
    <TestFixture()>
    Public Class DigitalBoardroomTests
        ''' <summary>
        ''' Outline speaker signups for the meeting. The server and the queue manager both receive
        ''' this same instance.
        ''' </summary>
        Private mSpeakerHandler As Main_Windows.SpeakerSignupHandler
        Private mServer As EBServer
        Private mClerk As EBClient
        ''' <summary>
        ''' Filled by InitEBClients with three clients, and stopped one by one in TestCleanup.
        ''' </summary>
        Private mVoters As List(Of EBClient) = New List(Of EBClient)
        Private mSpeakerQueueManager As EBSpeakerQueueManager
        Private mSpeakerQueueSyncHelper As EBSpeakerQueueSyncHelper
        ''' <summary>
        ''' Every clerk message goes to these handlers in list order. InitEBoardroom puts the queue
        ''' manager ahead of the waiter.
        ''' </summary>
        Private mEBMessageHandlers As List(Of IEBMessageHandler) = New List(Of IEBMessageHandler)
        Private mMessageWaiter As New EBMessageWaiter
        Private mFakeForm As IFormWithOutline
        Private mTreeHelper As SpeakerSignupTreeHandler
        ''' <summary>
        ''' Read by the thread-pool polling loop as its exit condition. Only teardown sets it.
        ''' </summary>
        Private mStopPolling As Boolean

        <OneTimeSetUp()>
        Public Sub Init()
            ' Must run before InitEBoardroom, because that method and CreateServer read Data and
            ' M2Common.Main.Master.
            ClientTestHelper.InitData(Nothing)
            InitEBoardroom(1678)
        End Sub

        <OneTimeTearDown()>
        Public Sub TestCleanup()
            ' The flag is set first so the polling loop stops calling CheckClientMessages on the
            ' clerk before the clerk and the server shut down.
            mStopPolling = True
            mServer.Stop()

            mClerk.Stop("")
            For Each voter In mVoters
                voter.Stop("")
            Next
        End Sub

        <TestCase()>
        Public Sub TestSpeakerQueueReorder()
            ' Waits for the speaker list that setup asked to sync, because the queue may still be
            ' empty when this test starts.
            ClientTestHelper.WaitUntil(Function() mClerk.SpeakerQueue.UnfilteredSpeakerCount > 0, TimeSpan.FromSeconds(15), "Speakers not found in queue")
            Dim speakerItem As Lookup = mFakeForm.GetTreeOutlineItems().FirstOrDefault(Function(o As IOutlineItem) GetItemSpeakerCount(o.MinutesItemID) > 0).ToLookup()
            If speakerItem Is Nothing Then Assert.Fail("Could not find any items with speaker signups")
            'Set current item to item with speaker signups
            SetCurrentItem(speakerItem.ID)
            'Add user to speaker queue
            For Each voter In mVoters
                ' All three voters join the queue, so the reversed order below mixes them with the
                ' outline signups.
                SignUpToSpeak(voter)
            Next
            ' The array snapshots the clerk's filtered queue. Reverse then gives the full opposite
            ' order, for example [X, Y, AVoter] becomes [AVoter, Y, X].
            Dim speakers As EBSpeakerInQueue() = mClerk.SpeakerQueue.Speakers.ToArray
            ReorderSpeakerQueue(speakers.Reverse)
            AssertSpeakerQueueTreeAndSpeakerSignups()
        End Sub

        <TestCase()>
        Public Sub TestSpeakerQueueReorderWithinItem()
            ' The ?. operator and If turn a missing item into 0, and the next assert fails the
            ' test on that 0.
            Dim minutesItemID As Long = If(mFakeForm.GetTreeOutlineItems.FirstOrDefault(Function(o As IOutlineItem) GetItemSpeakerCount(o.MinutesItemID) >= 2)?.MinutesItemID, 0L)
            Assert.AreNotEqual(0L, minutesItemID, "No items found with two speakers")
            'Set current item to item with speaker signups
            SetCurrentItem(minutesItemID)
            'Add user to speaker queue
            For Each voter In mVoters
                SignUpToSpeak(voter)
            Next
            ' The filtered count must differ from the unfiltered count. Otherwise no speaker
            ' belongs to another item and the reorder would not cover the filtered-out case.
            Assert.AreNotEqual(mClerk.SpeakerQueue.UnfilteredSpeakerCount, mClerk.SpeakerQueue.Speakers.Count(), "To perform this test there must be a speaker filtered by the current item")
            Dim speakers As List(Of EBSpeakerInQueue) = mClerk.SpeakerQueue.Speakers.ToList
            ' Moves the first non-board-member to position 1. For example, [B1, B2, C1] becomes
            ' [B1, C1, B2].
            Dim swap = speakers.FirstOrDefault(Function(r) Not r.IsBoardMember)
            speakers.Remove(swap)
            speakers.Insert(1, swap)
            ' Filtered-out speakers go at the end, so the reorder request carries the whole
            ' unfiltered queue. The next assert checks that no speaker is missing.
            speakers.AddRange(mClerk.SpeakerQueue.GetFilteredOutSpeakers)
            Assert.AreEqual(speakers.Count, mClerk.SpeakerQueue.UnfilteredSpeakerCount)
            ReorderSpeakerQueue(speakers)
        End Sub

        ''' <summary>
        ''' Tests public speaker list when speakers signup on the outline when digital
        ''' boardrom is already live with public watchers live. Test that the sort is changed
        ''' prior to date when digital boardroom sends down the speaker list. This test specifically
        ''' tests that the public watchers speaker tree sort is maintained.
        ''' </summary>
        <TestCase()>
        Public Sub TestPublicSpeakerTreeOrder()
            Dim minutesItemID As Long = If(mFakeForm.GetTreeOutlineItems.FirstOrDefault(Function(o As IOutlineItem) GetItemSpeakerCount(o.MinutesItemID) >= 2)?.MinutesItemID, 0L)
            Assert.AreNotEqual(0L, minutesItemID, "No items found with two speakers")
            'Set current item to item with speaker signups
            SetCurrentItem(minutesItemID)
            AssertSpeakerQueueTreeAndSpeakerSignups()

            ' Renumbers the item's outline signups in reverse of their current sort. For signups
            ' sorted A, B, C, the new sorts are C=1, B=2 and A=3.
            Dim newSort As Short = 1

            For Each spkr In mSpeakerHandler.SpeakerCollection.GetOutlineItems().Where(Function(o) o.Details.MinutesItem.ID = minutesItemID).Sort(mFakeForm.TableType).Reverse()
                spkr.MinutesSort = newSort
                newSort = CShort(newSort + 1)
            Next
            ' Marks the tree as the side that changed, so the queue manager pushes the new outline
            ' order to the queue instead of the reverse.
            mSpeakerQueueSyncHelper.SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.Tree)
            mMessageWaiter.WaitForMessage(EBMessageType.SpeakerQueueSync, TimeSpan.FromSeconds(0))
            AssertSpeakerQueueTreeAndSpeakerSignups()

        End Sub

        <TestCase()>
        Public Sub TestSpeakerQueue()
            'Pick the first item with speakers
            Dim speakerItem As Lookup = mFakeForm.GetTreeOutlineItems().FirstOrDefault(Function(o As IOutlineItem) GetItemSpeakerCount(o.MinutesItemID) > 0).ToLookup()
            If speakerItem Is Nothing Then Assert.Fail("Could not find any items with speaker signups")
            'Set current item to item with speaker signups
            SetCurrentItem(speakerItem.ID)
            ' Only outline signups without a start time are counted, matching what the queue holds
            ' for this item.
            Dim speakerCount As Integer = GetItemSpeakerCount(speakerItem.ID)
            'Verify that there are that number of speakers in the speaker queue
            Assert.AreEqual(speakerCount, mClerk.SpeakerQueue.Speakers.Count())
            'Add another user to speak
            Dim speaker As EBClient = mVoters.First
            SignUpToSpeak(speaker)
            ' One more signup from the first voter raises the expected count by one.
            speakerCount += 1
            'Verify another speaker added
            Assert.AreEqual(speakerCount, mClerk.SpeakerQueue.Speakers.Count())
            'Advance the speaker
            speakerCount += 1
            While mClerk.SpeakerQueue.Speakers.Count() > 0
                NextSpeaker()
                speakerCount -= 1
                Assert.AreEqual(speakerCount, mClerk.SpeakerQueue.Speakers.Count())
            End While
        End Sub

        <TestCase()>
        Public Sub TestSpeakerQueueSync()
            'Pick the first item with speakers
            Dim speakerItem As Lookup = mFakeForm.GetTreeOutlineItems().FirstOrDefault(Function(o As IOutlineItem) GetItemSpeakerCount(o.MinutesItemID) > 0).ToLookup()
            If speakerItem Is Nothing Then Assert.Fail("Could not find any items with speaker signups")
            ' Speakers signed up on the chosen item, collected before the current item changes.
            Dim speakers = mSpeakerHandler.SpeakerCollection.Where(Function(s) s.Items.Any(Function(i) i.Details.MinutesItem.ID = speakerItem.ID)).ToArray()
            'Set current item to item with speaker signups
            SetCurrentItem(speakerItem.ID)

            'Make sure all speaker queue speakers are in the tree
            AssertSpeakerQueueTreeAndSpeakerSignups()

            Dim speaker As EBClient = mVoters.First

            ' mVoters.First is the AVoter client. The assert after this expects it at the head of
            ' the queue.
            SignUpToSpeak(speaker)
            'Board members are added to the top of the speaker queue
            Assert.AreEqual(speaker.Credentials.UserName, mClerk.SpeakerQueue.FirstSpeaker.UserName, "Board member should go ahead of citizens in speaker queue")
            ' Cancelling leaves the queue as it was before this voter joined.
            CancelSignUpToSpeak(speaker)

            AssertSpeakerQueueTreeAndSpeakerSignups()

            'Set current item to an item with no speakers
            Dim otherID As Long = mFakeForm.GetTreeOutlineItems.FirstOrDefault(Function(o As IOutlineItem) GetItemSpeakerCount(o.MinutesItemID) = 0).MinutesItemID
            SetCurrentItem(otherID)

            'Make sure all speaker queue speakers are in the tree
            AssertSpeakerQueueTreeAndSpeakerSignups()

            'Set current item to item with speaker signups again
            SetCurrentItem(speakerItem.ID)
            ' Every voter joins and then leaves again, so the queue ends with only the outline
            ' signups, before the first voter joins once more.
            For Each voter In mVoters
                SignUpToSpeak(voter)
            Next
            AssertSpeakerQueueTreeAndSpeakerSignups()
            For Each voter In mVoters
                CancelSignUpToSpeak(voter)
            Next
            SignUpToSpeak(mVoters.First)
            'Can't remove all items from tree, if no other user-added items are in speaker queue, then it wont sync
            AssertSpeakerQueueTreeAndSpeakerSignups()

        End Sub

        Private Sub AssertSpeakerQueueTreeAndSpeakerSignups(Optional failMessage As String = "Speaker Queue does not match")
            Assert.Fail()
        End Sub

        Private Function GetItemSpeakerCount(minutesItemID As Long) As Integer
            ' Counts outline signups for the item that have no StartTime. Items with a missing ID
            ' are compared as 0.
            Return mSpeakerHandler.SpeakerCollection.GetOutlineItems.Where(Function(o) Not o.StartTime.HasValue AndAlso (o.Details.MinutesItem.IDOrDefault(0) = minutesItemID)).Count
        End Function

        Private Sub SetCurrentItem(minutesItemID As Long)
            ' The message carries a one-element array with only this item. The follow-up poll
            ' waits up to 5 seconds for the clerk to report it as current.
            mMessageWaiter.SendMessageAndWait(mClerk, EBMessageType.AgendaCurrentItems, New Messages.AgendaCurrentItemsMessage With {.Items = {minutesItemID}})
            ClientTestHelper.WaitUntil(Function() mClerk.MinutesCurrentItemID = minutesItemID, TimeSpan.FromSeconds(5), "Unable to set current item")
        End Sub

        Private Sub NextSpeaker()
            ' The state is captured before sending, because calling "next" behaves differently
            ' when nobody is speaking yet.
            Dim wasSomeoneSpeakingAlready As Boolean = mClerk.SpeakerQueue.IsSomeoneSpeaking
            Dim expectedCount As Integer = mClerk.SpeakerQueue.Speakers.Count()
            If expectedCount = 0 Then Assert.Fail("No speakers to call")
            mMessageWaiter.SendMessageAndWait(mClerk, EBMessageType.SpeakerQueueNext, EBMessageType.SpeakerQueueSync, Nothing)
            If Not wasSomeoneSpeakingAlready Then
                ' The first call only starts a speaker. The test waits for IsSomeoneSpeaking
                ' rather than a smaller count.
                ClientTestHelper.WaitUntil(Function() mClerk.SpeakerQueue.IsSomeoneSpeaking, TimeSpan.FromSeconds(15), "Could not call first speaker")
            Else
                ' Once someone is speaking, each call is expected to shrink the queue by exactly
                ' one, from the count read before sending.
                ClientTestHelper.WaitUntil(Function() mClerk.SpeakerQueue.Speakers.Count() = expectedCount - 1, TimeSpan.FromSeconds(15), "Could not call next speaker")
            End If
        End Sub

        Private Sub SignUpToSpeak(client As EBClient)
            Dim user As EBClient = client
            ' The request is sent from the voter's own client, but the follow-up poll reads the
            ' clerk's queue, which changes only after the sync reaches the clerk.
            mMessageWaiter.SendMessageAndWait(user, EBMessageType.SpeakerQueueAddRequest, EBMessageType.SpeakerQueueSync, New Messages.SpeakerQueueAddRequestMessage())
            ClientTestHelper.WaitUntil(Function() mClerk.SpeakerQueue.Speakers.Any(Function(s) s.UserName = user.Credentials.UserName), TimeSpan.FromSeconds(15), "Could not add board member to speaker queue")
        End Sub

        Private Sub CancelSignUpToSpeak(client As EBClient)
            Dim user As EBClient = client
            'Remove user from speaker queue
            Dim userEBSpeaker As Messages.EBSpeakerInQueue = New Messages.EBSpeakerInQueue With {.UserName = user.Credentials.UserName, .IsBoardMember = True}
            mMessageWaiter.SendMessageAndWait(user, EBMessageType.SpeakerQueueRemove, EBMessageType.SpeakerQueueSync, New Messages.SpeakerQueueRemoveRequestMessage With {.Speaker = userEBSpeaker})
            ' Waits on the clerk's queue until no entry holds the user name, up to 15 seconds.
            ClientTestHelper.WaitUntil(Function() Not mClerk.SpeakerQueue.Contains(user.Credentials.UserName), TimeSpan.FromSeconds(15), "Could not remove board member from speaker queue")
        End Sub

        Private Sub ReorderSpeakerQueue(newOrder As IEnumerable(Of EBSpeakerInQueue))
            Dim reorderMessage As Messages.SpeakerQueueReorderRequestMessage = New Messages.SpeakerQueueReorderRequestMessage()
            ' The array is built once, so the message keeps the order that newOrder yields at this
            ' point.
            reorderMessage.Speakers = newOrder.ToArray
            mMessageWaiter.SendMessageAndWait(mClerk, EBMessageType.SpeakerQueueReorder, EBMessageType.SpeakerQueueSync, reorderMessage)
            AssertSpeakerQueueTreeAndSpeakerSignups()
        End Sub

        Private Function CreateServer(MeetingID As Integer, settings As EBSettings) As EBServer
            ' Precondition: InitEBoardroom creates the speaker handler before calling this method,
            ' and the server is built around it.
            Assert.IsNotNull(Me.mSpeakerHandler)
            Dim meetingDB = New DB()
            ' The meeting data holds the minutes for this meeting and the user accounts. Its
            ' attendance table and the agency row are merged in below.
            meetingDB.Merge(Data.MinutesGet(0, MeetingID))
            meetingDB.Merge(Data.UserAccountGet(0))
            ' A separate data set holds accounts, departments, meetings and attendance, and
            ' RefreshCredentials reads it.
            Dim settingsDB = New DB()
            settingsDB.Merge(Data.UserAccountGet(0))
            settingsDB.Merge(Data.Cache.UserDepartment)
            settingsDB.Merge(Data.Cache.Department)
            settingsDB.Merge(Data.Cache.Meeting)
            settingsDB.Merge(meetingDB.Attendance)
            M2Common.Util.MergeRow(meetingDB, M2Common.Main.Master.CurrentAgency)
            Dim item As EBServer = New EBServer(New EBAuthenticationProvider(settings), settings, Me.mSpeakerHandler, Me.mSpeakerQueueSyncHelper)

            item.FillBoardMemberInfo(meetingDB)
            item.LocatorDescription = Data.Cache.Util.GetMeetingDescription(MeetingID, "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMM d, yyyy h:mm tt}", Nothing)
            item.AgencyServer = Data.ConnectedServer
            item.AgencyName = Data.ConnectedAgency
            item.MeetingInfo.MeetingID = MeetingID
            item.MeetingInfo.MeetingURL = M2Common.Main.Master.GetWebURL(WebPages.PublicMeetingDetails, MeetingID)
            item.MeetingInfo.MeetingDate = DateTime.Now
            item.MeetingInfo.MeetingDescription = Data.Cache.Util.GetMeetingDescription(MeetingID, "{MeetingGroupName} - {MeetingTypeName} - {MeetingDate:MMMMMMMM d, yyyy h:mm tt}", Nothing)
            item.MeetingInfo.MinutesUnanimousVote = M2Common.Main.Master.AgencySettings.MinutesUnanimousVote
            item.MeetingInfo.ShowVoteResultsInRealTime = settings.ShowVoteResultsInRealTime
            item.MeetingInfo.AgencyID = M2Common.Main.Master.CurrentAgency.AgencyID
            item.MeetingInfo.AgencyName = M2Common.Main.Master.CurrentAgency.AgencyName
            ' Credentials are loaded before Start, so the clerk and the voters can log in as soon
            ' as the server listens.
            item.RefreshCredentials(settingsDB)
            item.Start()
            ' The logo resource is registered after Start with public permission.
            item.AddFileResource("AgencyLogo", App.AgencyLogoPath, "Agency Logo", EBFileResourcePermission.Public)
            Data.AgendaGet(0, MeetingID)
            Dim meeting As DB.AgendaRow = CType(M2Common.Util.FindRow(Data.Cache.Agenda, "MeetingID=" & MeetingID, Nothing, DataViewRowState.CurrentRows), DB.AgendaRow)
            Return item
        End Function

        Private Sub InitEBoardroom(meetingID As Integer)
            Dim settings = New EBSettings()
            ' The order matters. The fake form feeds the speaker handler, and the handler and the
            ' sync helper must exist before CreateServer and the queue manager receive them.
            mFakeForm = New FakeForm(meetingID)
            mSpeakerHandler = New Main_Windows.SpeakerSignupHandler(mFakeForm)
            mSpeakerHandler.ReloadData(False)
            mSpeakerQueueSyncHelper = New EBSpeakerQueueSyncHelper
            mServer = CreateServer(meetingID, settings)
            mClerk = New EBClient
            ' The clerk logs in as the current M2Common user, with the account password.
            mClerk.Start("localhost", M2Common.Main.Master.CurrentUser.UserLogin, M2Common.Main.Master.CurrentUserAccount.Password)
            Dim mQueueControl As New EBSpeakerQueueControl
            mSpeakerQueueManager = New EBSpeakerQueueManager(mClerk, mSpeakerHandler, mSpeakerQueueSyncHelper, mFakeForm, mQueueControl)
            ' Signups that the autofiller adds to the outline are forwarded to the queue manager.
            AddHandler mSpeakerHandler.AutoFiller.ItemFilled, New ISpeakerAutofiller.ItemFilledEventHandler(AddressOf mSpeakerQueueManager.OnSpeakerAddedToOutline)

            mEBMessageHandlers.Clear()
            mEBMessageHandlers.Add(mSpeakerQueueManager)
            mEBMessageHandlers.Add(mMessageWaiter)
            InitEBClients()
            ' The polling loop has to be running before the wait at the end of this method,
            ' because nothing else delivers clerk messages.
            StartClientPollingLoop()
            ' Asks for the first sync from the speaker list, so the queue starts with the outline
            ' signups. The wait below depends on this.
            mSpeakerQueueSyncHelper.SetNeededSync(EBSpeakerQueueSyncHelper.SyncSource.SpeakerList)
            mTreeHelper = New SpeakerSignupTreeHandler(mFakeForm, mSpeakerHandler)
            ClientTestHelper.WaitUntil(Function() mClerk.SpeakerQueue.UnfilteredSpeakerCount > 0, TimeSpan.FromSeconds(15), "Speakers not found in queue")
        End Sub

        Private Sub InitEBClients()
            mVoters.Add(CreateVoter("AVoter", "12345"))
            mVoters.Add(CreateVoter("BVoter", "12345"))
            mVoters.Add(CreateVoter("CVoter", "12345"))
        End Sub

        ''' <summary>
        ''' Each voter logs in on localhost as soon as it is created, so the server must already be
        ''' started.
        ''' </summary>
        Private Function CreateVoter(name As String, password As String) As EBClient
            Dim voter As New EBClient
            voter.Start("localhost", name, password)
            Return voter
        End Function

        Private Sub StartClientPollingLoop()
            ' The loop runs on a pool thread. OnError receives any exception it raises.
            M2Common.Util.ThreadpoolQueueUserWorkItem(AddressOf StartClerkPollingLoopInternal, Nothing, AddressOf OnError)
        End Sub

        Private Sub StartClerkPollingLoopInternal(state As Object)
            ' Runs on a thread-pool worker until fixture teardown. Only this
            ' loop passes clerk messages to the queue manager and the waiter, so every wait on the
            ' clerk depends on it.
            Do
                ' At most one message is taken per pass, and passes are about 200 ms apart, so a
                ' burst of messages is drained over several passes.
                Dim message As MessageWrapper = mClerk.CheckClientMessages()
                If message IsNot Nothing Then
                    For Each handler In mEBMessageHandlers
                        handler.HandleMessage(message)
                    Next
                End If
                System.Threading.Thread.Sleep(200)
            Loop Until mStopPolling
        End Sub

        Private Sub OnError(ex As Exception)
            ' An exception from the polling loop fails the test through NUnit, using only the
            ' exception message.
            Assert.Fail(ex.Message)
        End Sub

    End Class
End Namespace
