' Keeps three stores in step: the agenda outline tree, the speaker signup list and the remote
' boardroom speaker queue. Callers, including the queue-update message handler, record which store
' changed through SetNeededSync, and the UI thread later calls SyncIfNeeded to act on the one
' pending flag. A tree or signup change rebuilds the whole remote queue from the tree's unstarted
' speakers plus board members and sends it as a replace-all reorder request. A queue change copies
' queue order and the current speaker's start time back onto the matching tree nodes.
' SetDependencies must run first, or SetNeededSync throws.
Imports System.Threading
Imports EBoardroom
Imports EBoardroom.Logic
Imports EBoardroom.Messages
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports M2Common
Imports EBoardroom.Communication
Imports M2Table = M2Common.M2Table
Imports MinutesItemType = M2Common.MinutesItemType

Public Class EBSpeakerQueueSyncHelper
    Implements IEBMessageHandler

    Private mSpeakerQueueManager As EBSpeakerQueueManager
    Private mSpeakerSignupHandler As SpeakerSignupHandler
    Private mForm As IFormWithOutline
    Private mClient As EBClient
    Private mQueueControl As EBSpeakerQueueControl
    ''' <summary>
    ''' True only when all five dependencies passed to SetDependencies are non-null; SetNeededSync
    ''' refuses to work while it is False.
    ''' </summary>
    Private mIsReady As Boolean
    ''' <summary>
    ''' The single pending sync request, read and written only under SyncLock Me; None means nothing
    ''' is pending.
    ''' </summary>
    Private mNeededSyncSource As SyncSource = SyncSource.None

    Public Enum SyncSource
        None = 0
        Tree = 1
        SpeakerList = 2
        SpeakerQueue = 3
    End Enum

    Public Sub SetDependencies(form As IFormWithOutline, queueManager As EBSpeakerQueueManager, speakerHandler As SpeakerSignupHandler, client As EBClient, queueControl As EBSpeakerQueueControl)
        mForm = form
        mSpeakerQueueManager = queueManager
        mSpeakerSignupHandler = speakerHandler

        mClient = client
        mQueueControl = queueControl
        mIsReady = form IsNot Nothing And queueManager IsNot Nothing And speakerHandler IsNot Nothing AndAlso client IsNot Nothing _
            AndAlso queueControl IsNot Nothing
    End Sub

    ''' If a needed sync flag was set, sync the appropriate data stores
    ''' <remarks>This must be called only from the UI Thread</remarks>
    Public Sub SyncIfNeeded()
        Dim source As SyncSource
        ' Reading and clearing in one locked step means a request that arrives while the sync
        ' below runs is kept for the next call instead of being lost.
        SyncLock Me
            source = mNeededSyncSource
            mNeededSyncSource = SyncSource.None
        End SyncLock
        Try
            Select Case source
                ' Tree and SpeakerList changes take the same path: the remote queue is rebuilt
                ' from the tree.
                Case SyncSource.Tree
                    SyncQueueWithSpeakerSignups()
                Case SyncSource.SpeakerList
                    SyncQueueWithSpeakerSignups()
                Case SyncSource.SpeakerQueue
                    SyncTreeWithSpeakerQueue()
            End Select
        Catch
            ' The flag is cleared before the sync runs. If it throws, the flag is set again
            ' and the next call retries.
            SyncLock Me
                ' Restores the old request only if no newer one arrived during the failed sync, so
                ' a newer request is never overwritten.
                If mNeededSyncSource = SyncSource.None Then
                    mNeededSyncSource = source
                End If
            End SyncLock
            Throw
        End Try
    End Sub

    ''' Set the data store that needs to be synced next time SyncIfNeeded is called
    ''' <remarks>This method is thread safe</remarks>
    ''' <exception cref="Exception"></exception>
    Public Sub SetNeededSync(source As SyncSource)
        If Not mIsReady Then
            Throw New Exception("You must call SetDependencies before using this function")
        End If
        SyncLock Me
            ' The first pending request wins: if Tree is pending and SpeakerQueue arrives,
            ' SpeakerQueue is dropped until SyncIfNeeded clears the flag.
            If mNeededSyncSource = SyncSource.None Then
                mNeededSyncSource = source
            End If
        End SyncLock
    End Sub

    ''' Find all of the speakers that are in the tree for an MinutesItem
    Private Function GetSpeakersInTreeForItem(minutesItemID As Long, outline As OutlineCollection) As IEnumerable(Of IOutlineItem)

        ' Existence is checked in the form's tree, but children come from the outline argument; a
        ' minutes item missing from the tree yields an empty array, so nothing is reordered for
        ' it.
        If mForm.GetTreeOutlineItems().FindByID(minutesItemID, False) Is Nothing Then Return New IOutlineItem() {}

        Dim childOutlineItems = outline.FindByParentID(minutesItemID)
        Return childOutlineItems.Where(Function(node) (Not node.WasRemoved AndAlso (node.ChildType() = M2Table.SECTION_SPEAKER Or node.ChildType() = M2Table.ITEM_SPEAKER))).ToArray()
    End Function

    ''' Get the currently speaking user or return nothing
    Private Function GetCurrentlySpeakingUser() As EBSpeakerInQueue

        If mSpeakerQueueManager.Queue.IsSomeoneSpeaking Then
            Return mSpeakerQueueManager.Queue.FirstSpeaker
        Else
            Return Nothing
        End If
    End Function

    ''' Sync the tree with the speaker queue
    Private Sub SyncTreeWithSpeakerQueue()
        Try
            mForm.GetTreeOutlineItems().BeginWork()
            ' Keeps only entries whose IsBoardMember is False; board-member entries never reach
            ' the tree here.
            Dim boardMembers = mSpeakerQueueManager.Queue.GetUnfilteredSpeakers.Where(Function(s) Not s.IsBoardMember).ToArray()

            Dim outline = mForm.GetTreeOutlineItems()
            Dim itemsToBeSynced As New List(Of IOutlineItem)
            ' One pass per minutes item; the changed nodes from every pass are refreshed together
            ' in a single call afterwards.
            For Each grp In boardMembers.GroupBy(Function(q) q.MinutesItemID)
                itemsToBeSynced.AddRange(SyncTreeWithMinutesItemQueue(grp.Key, grp, outline))
            Next
            mForm.RefreshSpeakersInTree(itemsToBeSynced)
        Finally
            ' EndWork is in Finally so the BeginWork bracket is closed even when a sync step
            ' throws.
            mForm.GetTreeOutlineItems().EndWork()
        End Try
    End Sub

    ''' Update the sort order and start time of the speakers in the tree from
    ''' the speaker queue.  It does not add/remove speakers from the tree or
    ''' the queue.
    Private Function SyncTreeWithMinutesItemQueue(minutesItemID As Long, itemQueue As IEnumerable(Of EBSpeakerInQueue), outline As OutlineCollection) As IEnumerable(Of IOutlineItem)

        Dim changedItems As New List(Of IOutlineItem)

        Dim speakersUsed() As IOutlineItem = GetSpeakersInTreeForItem(minutesItemID, outline).ToArray()
        ' Counts the item's children that are not in speakersUsed, that is non-speaker children
        ' and removed nodes.
        Dim diff = mForm.GetTreeOutlineItems().FindByParentID(minutesItemID).Length - speakersUsed.Length
        ' The start value puts queued speakers after the other children. Example: 5 children, 3
        ' live speakers, 3 queued gives diff 2 and 3-3+2+1 = 3, so speakers get 3, 4, 5; with only
        ' 2 queued it is 3-2+2+1 = 4, giving 4, 5.
        Dim queueCounter As Short = speakersUsed.Count - itemQueue.Count + diff + 1
        Dim queueItem As EBSpeakerInQueue = GetCurrentlySpeakingUser()

        For Each speaker As EBSpeakerInQueue In itemQueue

            ' Queue entries with no matching node are skipped and use up no sort value.
            Dim item As IOutlineItem = speakersUsed.FirstOrDefault(Function(ti) OutlineItemMatchesQueue(speaker, ti))
            If item IsNot Nothing Then
                item.RelativeSortOrder = queueCounter
                queueCounter += 1

                ' Only the node of the current speaker is stamped, and only if it has no start
                ' time yet; the node must implement IHasTimestamp for the cast.
                If speaker.Equals(queueItem) Then
                    If Not DirectCast(item, IHasTimestamp).StartTime.HasValue Then DirectCast(item, IHasTimestamp).StartTime = DateTime.Now
                End If

                changedItems.Add(item)
            End If
        Next
        Return changedItems
    End Function

    ''' Check to see if this OutlineItem matches the InQueue record
    Private Function OutlineItemMatchesQueue(speaker As EBSpeakerInQueue, item As IOutlineItem) As Boolean
        ' A node without a parent never matches.
        If item Is Nothing OrElse speaker Is Nothing OrElse item.Parent Is Nothing Then Return False

        Dim speakerSignupID As Integer? = speaker.GetIDAsSpeakerSignupID()
        Dim minutesItemID As Long = item.Parent.ID()

        ' SpeakerSignupItem nodes match when ChildID equals the entry's signup ID; SpeakerSignup
        ' nodes match when the signup with that ID has an item whose ID is the node's ChildID.
        ' Entries without a signup ID never match.
        If item.ItemType = MinutesItemType.SpeakerSignupItem Then
            Return speakerSignupID.HasValue AndAlso speakerSignupID.Value = item.ChildID
        ElseIf item.ItemType = MinutesItemType.SpeakerSignup Then
            If Not speakerSignupID.HasValue Then Return False
            Dim signup = mSpeakerSignupHandler.SpeakerCollection.FindByID(speakerSignupID.Value)
            Return signup IsNot Nothing AndAlso signup.Items.FindByID(item.ChildID()) IsNot Nothing
        Else
            Return False
        End If
    End Function

    ''' Sync the SpeakerQueue with the SpeakerSignup List
    Private Sub SyncQueueWithSpeakerSignups()

        ' A new queue is built each time rather than editing the current one.
        Dim queue As New EBSpeakerQueue
        Dim outline = mForm.GetTreeOutlineItems()
        ' Ordered by GlobalSortOrder so the queue follows tree order.
        Dim speakersAtMinutesItems = outline.Where(Function(item) item.ChildType() = M2Table.SECTION_SPEAKER Or item.ChildType() = M2Table.ITEM_SPEAKER).OrderBy(Function(item) item.GlobalSortOrder).ToArray()
        For Each item In speakersAtMinutesItems
            If item IsNot Nothing AndAlso item.Parent IsNot Nothing AndAlso Not item.WasRemoved Then
                ' Speakers that already have a start time are left out, so once
                ' SyncTreeWithSpeakerQueue stamps a speaker, the next rebuild drops them.
                If Not DirectCast(item, IHasTimestamp).StartTime.HasValue Then
                    If item.ChildType() = M2Table.SECTION_SPEAKER Then
                        AddSectionSpeaker(queue, item)
                    Else
                        AddItemSpeaker(queue, item)
                    End If
                End If
            End If
        Next

        ' Board members are copied from the client's current queue and appended after the public
        ' speakers, so the replace-all request keeps them.
        For Each user In mClient.SpeakerQueue.Speakers.Where(Function(s As EBSpeakerInQueue) s.IsBoardMember)
            queue.AddSpeaker(user)
        Next

        ' With DeleteOtherSpeakers set, any speaker not in this list is removed from the remote
        ' queue.
        Dim request As New SpeakerQueueReorderRequestMessage With {
                .Speakers = queue.GetUnfilteredSpeakers().ToArray(),
                .DeleteOtherSpeakers = True
            }
        Try
            frmDiagnosticConsole.AddLine("Adding speakers: " & request.Speakers.Count())
            mClient.SendMessage(EBMessageType.SpeakerQueueReorderRequest, request, True, False)
        Catch ex As MessageIOException
            frmDiagnosticConsole.AddLine("Error adding speakers: " & Util.ChainedMessage(ex))
        End Try
    End Sub

    Private Sub AddItemSpeaker(queue As EBSpeakerQueue, item As IOutlineItem)
        'A speaker for an item was added
        Dim speakerSignupItemID As Long = item.ChildID
        ' An item speaker's ChildID is a signup item ID, resolved to its SpeakerID and then to the
        ' signup; if either lookup fails nothing is added.
        Dim ss As SpeakerSignupItemOutlineView = mSpeakerSignupHandler.SpeakerCollection.GetOutlineItems().FindByID(speakerSignupItemID)

        If ss IsNot Nothing Then
            Dim speakerSignup = mSpeakerSignupHandler.SpeakerCollection.FindByID(ss.SpeakerID)
            If speakerSignup IsNot Nothing Then
                ' The key is "S" followed by the signup ID, the same form AddSectionSpeaker uses.
                queue.AddSpeaker(New EBSpeakerInQueue() With {.Key = "S" & speakerSignup.ID(), .UserName = speakerSignup.ContactInfo.Name, .MinutesItemID = item.Parent.ID})
            End If
        End If
    End Sub

    Private Sub AddSectionSpeaker(queue As EBSpeakerQueue, item As IOutlineItem)
        ' A section speaker's ChildID is used directly as the signup ID.
        Dim signup = mSpeakerSignupHandler.SpeakerCollection.FindByID(CInt(item.ChildID()))
        If signup IsNot Nothing Then
            queue.AddSpeaker(New EBSpeakerInQueue() With {.Key = "S" & signup.ID(), .UserName = signup.ContactInfo.Name, .MinutesItemID = item.Parent.ID})
        End If
    End Sub

    ''' Sync the tree with the EBoardrooom Speaker Queue
    Public Sub HandleMessage(message As MessageWrapper) Implements IEBMessageHandler.HandleMessage
        Select Case message.MessageType
            Case EBMessageType.SpeakerQueueUpdate
                ' Only sets the flag; the tree is updated later by SyncIfNeeded on the UI thread.
                ' This throws if SetDependencies has not set all dependencies.
                SetNeededSync(SyncSource.SpeakerQueue)

            Case Else
                ' Do nothing.
        End Select
    End Sub
End Class
