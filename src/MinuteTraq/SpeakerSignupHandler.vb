' Keeps a meeting's public speaker sign-ups in memory for one outline form, loading them from the
' remote speaker service and writing them back into the form's dataset on save. ReloadData
' snapshots the current speakers and starts an async fetch. OnDataReloaded then keeps local
' speakers with negative IDs, and OnDataReceived merges, caches clerk comment files, relinks
' agenda and minutes items and notifies the form. BeforeSave validates, clears links to deleted
' rows, uploads comment files and stores the model. AfterSave then drops unsaved speakers and
' reloads with changes accepted. Much of the behaviour branches on whether the form shows agenda
' items or minutes.
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports ElteVia.Services
Imports System.IO
Imports EBoardroom.Messages
Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Mapping
Imports ElteVia.RemoteClient
Imports ElteVia
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports M2Table = M2Common.M2Table

Public Class SpeakerSignupHandler

    Public TreeHandler As SpeakerSignupTreeHandler
    Friend GridHandler As SpeakerSignupGridHelper

    ''' <summary>
    ''' The form supplies the meeting ID, table type and tree outline, and receives OnDataChanged
    ''' notifications after loads and additions.
    ''' </summary>
    Private mForm As IFormWithOutline


    Private mSpeakerService As SpeakerSignupPresentationServiceRemote

    Public Sub New(ByVal form As IFormWithOutline)
        mForm = form

        ' The connected check is passed as a lambda, so the service reads
        ' MinuteTraq.Data.Connected at each call rather than once at construction.
        mSpeakerService = New SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, ClientLocalFileHelper.Instance, Function() MinuteTraq.Data.Connected)

    End Sub

    Public ReadOnly Property CurrentMeetingID As Integer
        Get
            Return mForm.CurrentMeetingID
        End Get
    End Property

    ''' <summary>
    ''' Holds the change-tracked speaker array; it stays Nothing until the first SetData, which the
    ''' readers below check for.
    ''' </summary>
    Private mSpeakers As New AsyncResource(Of ChangeTracked(Of SpeakerSignupOutlineView()))

    Public ReadOnly Property SpeakerCollection As IEnumerable(Of SpeakerSignupOutlineView)
        Get
            ' Returns Nothing, not an empty sequence, while no data has been set.
            If mSpeakers.Item Is Nothing Then Return Nothing
            Return mSpeakers.Item.Value
        End Get
    End Property

    Public Sub ReloadData(ByVal acceptChangesOnLoad As Boolean)

        ' The snapshot is taken before InvalidateData so that local, not-yet-saved speakers can be
        ' put back once the server answers.
        Dim oldSpeakers() As SpeakerSignupOutlineView
        If mSpeakers.GetItemWithoutWait Is Nothing Then
            oldSpeakers = {}
        Else
            oldSpeakers = mSpeakers.GetItemWithoutWait.ValueOrDefault.Ne.ToArray
        End If

        mSpeakers.InvalidateData()

        ' acceptChangesOnLoad and the snapshot are captured in the callback; a failed fetch goes
        ' to ExBox instead.
        mSpeakerService.GetSpeakersAsync(
            mForm.CurrentMeetingID,
            Sub(x) Me.OnDataReloaded(x, acceptChangesOnLoad, oldSpeakers),
            AddressOf ExBox)

    End Sub

    Public Sub UnloadData()
        ' A bound of -1 makes a zero-length array, so unloading leaves an empty but non-Nothing
        ' tracked value.
        Dim speakers(-1) As SpeakerSignupOutlineView
        mSpeakers.SetData(New ChangeTracked(Of SpeakerSignupOutlineView())(speakers))

    End Sub

    ''' <summary>
    ''' Negative IDs mark speakers that exist only locally. For example, if the server returns IDs 5
    ''' and 7 and the snapshot held 5, -1 and -2, the combined array is 5, 7, -1, -2.
    ''' </summary>
    Private Sub OnDataReloaded(ByVal speakersFromServer() As SpeakerSignupOutlineView, ByVal acceptChangesOnLoad As Boolean, ByVal originalSpeakers() As SpeakerSignupOutlineView)
        'Keep unsaved local-only speakers that are new
        Dim all_speakers As New List(Of SpeakerSignupOutlineView)()

        all_speakers.AddRange(speakersFromServer)
        all_speakers.AddRange(originalSpeakers.Where(Function(spk) spk.ID < 0))

        OnDataReceived(all_speakers.ToArray(), acceptChangesOnLoad)

    End Sub

    Private Sub OnDataReceived(ByVal newSpeakers() As SpeakerSignupOutlineView, ByVal acceptChangesOnLoad As Boolean)

        Dim oldSpeakers() As SpeakerSignupOutlineView = mSpeakers.GetItemWithoutWait().ValueOrDefault()

        If oldSpeakers IsNot Nothing Then

            ' When a current array exists, the incoming speakers are merged against it with
            ' MergeUtil before being stored.
            newSpeakers = MergeUtil.MergeArray(Of SpeakerSignupOutlineView)(newSpeakers.ToArray(), oldSpeakers.ToArray(), True).ToArray()

        End If

        mSpeakers.SetData(New ChangeTracked(Of SpeakerSignupOutlineView())(newSpeakers))

        ' Only unsaved items are dropped from each speaker here; the speaker-level change baseline
        ' is accepted later, after the form has been notified.
        If acceptChangesOnLoad Then
            'Accept changes on speaker server objects, but not items
            For Each s In mSpeakers.Item.Value
                s.Items.ReplaceWith(s.Items.Where(Function(x) Not x.IsUnsaved))
            Next
        End If

        ' Comment files are cached and item names relinked before OnDataChanged, so the form sees
        ' the finished data.
        CacheCommentsFiles()
        SyncAgendaAndMinutesItems()

        mForm.OnDataChanged(M2Table.SpeakerSignup, M2Table.SpeakerSignupItem)

        If acceptChangesOnLoad Then
            mSpeakers.Item.AcceptChanges()
        End If

    End Sub

    ''' <summary>
    ''' Locking on Me serialises this with SaveCommentsFiles and AssignNextNewOutlineItemID.
    ''' </summary>
    Private Sub CacheCommentsFiles()
        SyncLock Me


            If mForm.TableType = M2Table.AgendaItem Then
                Dim tokens =
                SpeakerCollection.GetOutlineItems().
                Select(Function(o) o.ClerkAgendaCommentsFile).
                WhereNotNull.
                ToArray()

                For Each token In tokens
                    ' Only tokens of type File whose local copy is not up to date are downloaded;
                    ' the token's Value is used as the file ID.
                    If token.TokenType = FileTokenType.File AndAlso Not FileTokenUtil.IsFileUpToDate(ClientLocalFileHelper.Instance, token) Then
                        mSpeakerService.DownloadClerkAgendaCommentsFile(CInt(token.Value))
                    End If

                Next

            Else
                Dim tokens =
                SpeakerCollection.GetOutlineItems().
                Select(Function(o) o.ClerkMinutesCommentsFile).
                WhereNotNull.ToArray()

                For Each token In tokens
                    If token.TokenType = FileTokenType.File AndAlso Not FileTokenUtil.IsFileUpToDate(ClientLocalFileHelper.Instance, token) Then
                        mSpeakerService.DownloadClerkMinutesCommentsFile(CInt(token.Value))
                    End If

                Next

            End If
        End SyncLock
    End Sub

    Private Sub SaveCommentsFiles()
        SyncLock Me
            'Save each tokens stream to the db or local cache
            'if a token is for a file that is already on the server, upload will just return the token
            'if the token is for a local cache file, upload will store the cache file to the db

            If mForm.TableType = M2Table.AgendaItem Then
                For Each item In SpeakerCollection.GetOutlineItems()

                    If item.ClerkAgendaCommentsFile IsNot Nothing Then
                        Dim commentsStream = FileTokenUtil.OpenTokenStream(ClientLocalFileHelper.Instance, item.ClerkAgendaCommentsFile)
                        Dim fileType As String = item.ClerkAgendaCommentsFile.Format

                        ' The returned token replaces the item's token. The second argument is
                        ' False for agenda comments and True for minutes comments.
                        item.ClerkAgendaCommentsFile = mSpeakerService.UploadTemporaryClerkCommentsFile(commentsStream, False, fileType, Nothing)
                    End If
                Next

            Else
                For Each item In SpeakerCollection.GetOutlineItems()

                    If item.ClerkMinutesCommentsFile IsNot Nothing Then
                        Dim commentsStream = FileTokenUtil.OpenTokenStream(ClientLocalFileHelper.Instance, item.ClerkMinutesCommentsFile)
                        Dim fileType As String = item.ClerkMinutesCommentsFile.Format

                        item.ClerkMinutesCommentsFile = mSpeakerService.UploadTemporaryClerkCommentsFile(commentsStream, True, fileType, Nothing)
                    End If
                Next

            End If
        End SyncLock

    End Sub

    ''' <summary>
    ''' The order matters: validation and link clean-up first, then removal of new deleted items,
    ''' then row acceptance, then comment uploads, and only then storing the model, so that the
    ''' stored model holds the upload tokens.
    ''' </summary>
    Public Sub BeforeSave(ByVal ds As M2Common.DB)
        For Each speaker In SpeakerCollection
            Dim validateMessage = ValidateSpeaker(speaker)

            If validateMessage IsNot Nothing Then
                ' A validation failure aborts the save by throwing, although earlier speakers'
                ' items may already have been adjusted.
                Throw New Exception(validateMessage)
            End If
            For Each item In speaker.Items
                If item.Details.AgendaItem IsNot Nothing Then
                    ' The search is limited to deleted rows, so a link is cleared only when the
                    ' referenced agenda row was deleted in this dataset.
                    Dim agendaRow = ds.AgendaItem.FindTableRow(Of DataRow)("AgendaItemID=" & item.Details.AgendaItem.ID, "", DataViewRowState.Deleted)
                    If agendaRow IsNot Nothing AndAlso agendaRow.RowState = DataRowState.Deleted Then
                        item.Details.AgendaItem = Nothing
                    End If
                End If

                If item.Details.MinutesItem IsNot Nothing Then
                    Dim minutesRow = ds.MinutesItem.FindTableRow(Of DataRow)("MinutesItemID=" & item.Details.MinutesItem.ID, "", DataViewRowState.Deleted)
                    If minutesRow IsNot Nothing AndAlso minutesRow.RowState = DataRowState.Deleted Then
                        item.Details.MinutesItem = Nothing
                    End If
                End If

                ' An item left with neither link is marked deleted. For example, an item linked
                ' only to agenda item 12, whose row was deleted, loses that link and becomes
                ' WasDeleted.
                If item.Details.AgendaItem.IsNullOrEmpty() AndAlso item.Details.MinutesItem.IsNullOrEmpty Then
                    item.WasDeleted = True
                End If
            Next

            'remove any new items that were already deleted, as they induce problems on re-saving because the archived speaker/item
            'will have the same SpeakerSignupID/ItemID as the current speaker/item. The archived deleted-before speaker
            'prevents the undeleted speaker from being saved (so it comes back next time)
            speaker.Items.RemoveAll(Function(i) i.WasDeleted AndAlso i.ID < 0)
        Next

        'Accept changes to keep the speakers in minutetraq's dataset, as saving the typed dataset will try to set the
        'SpeakerSignupItemID value, which is invalid for newly inserted items
        For Each row As DB_1_0.SpeakerSignupRow In ds.SpeakerSignup.Select("", "", DataViewRowState.ModifiedCurrent)
            row.AcceptChanges()
        Next


        'Save the comments files if necessary
        SaveCommentsFiles()


        ' The whole speaker collection is written into the dataset under the key
        ' SpeakerSignupInfo.
        LegacyStorageHelper.StorePresentationModel(ds, SpeakerCollection, "SpeakerSignupInfo")

    End Sub

    ''' <summary>
    ''' Deleted speakers skip every check. Each failed rule throws at once, so the final Nothing is
    ''' the only value returned.
    ''' </summary>
    Private Function ValidateSpeaker(ByVal speaker As SpeakerSignupOutlineView) As String
        If speaker.Deleted Then Return Nothing

        If speaker.ContactInfo.Name.IsNullOrEmptyOrWhitespace Then
            Throw New Exception("All Public Speakers must have a name")
        End If

        If speaker.Items.Any(Function(o) Not o.WasDeleted AndAlso o.Details.AgendaItem Is Nothing AndAlso o.Details.MinutesItem Is Nothing) Then
            Throw New Exception("All Public Speaker items must be assigned " & If(mForm.TableType = M2Table.AgendaItem, "an Agenda Item", "a Minutes Item"))
        End If

        ' Link IDs of 0 are dropped before the duplicate test. For example, items linked to 12, 12
        ' and nothing give [12, 12], whose distinct count is 1, so the check throws.
        Dim itemIDs = (
            From i In speaker.Items
            Where Not i.WasDeleted
            Select id = i.Details.AgendaOrMinutesItem(mForm.TableType).IDOrDefault(0)
            Where id <> 0
            ).ToArray

        If itemIDs.Length <> itemIDs.Distinct.Count Then
            Throw New Exception("A speaker can only be assigned to an item once.")
        End If

        Return Nothing

    End Function

    Public Sub AfterSave()
        'Remove newly-inserted rows and reload data from database
        Dim speakers = mSpeakers.GetItemWithoutWait().ValueOrDefault()
        ' Only speakers with positive IDs are kept. Because ReloadData snapshots this filtered
        ' array, no negative-ID speakers are carried into the reload.
        Dim newspeakers() As SpeakerSignupOutlineView = speakers.Where(Function(s) s.ID > 0).Ne.ToArray
        mSpeakers.SetData(New ChangeTracked(Of SpeakerSignupOutlineView())(newspeakers))

        ' Passing True makes the reload drop unsaved items and accept all changes as the new
        ' baseline.
        ReloadData(True)

    End Sub

    Private mSpeakerAutoFiller As ISpeakerAutofiller
    Friend ReadOnly Property AutoFiller As ISpeakerAutofiller
        Get
            ' The auto filler is chosen from the agency setting on first access and then reused,
            ' so a later change to the setting is not seen by this handler.
            If mSpeakerAutoFiller Is Nothing Then
                If M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = Enums.SpeakerSignupAutofillDefault.ByDefaultSection Then
                    mSpeakerAutoFiller = New DefaultSectionSpeakerAutoFiller(Me, mForm)
                Else
                    mSpeakerAutoFiller = New ItemOrSectionSpeakerAutoFiller(Me, mForm)
                End If
            End If
            Return mSpeakerAutoFiller
        End Get
    End Property

    Public Function GetDetailString(ByVal speakerID As Integer) As String
        ' Joins, with a blank line between them, the detail strings of the given speaker's items
        ' whose auto-fill flag for the current table type is set.
        Return (From o In SpeakerCollection.GetOutlineItems Where o.GetAutoFillAgendaOrMinutes(mForm.TableType).GetValueOrDefault() AndAlso o.SpeakerID = speakerID Select GetDetailString(o)).StringJoin(vbCrLf & vbCrLf)
    End Function

    Public Function GetItemDetailString(ByVal itemID As Integer) As String
        Return GetDetailString(SpeakerCollection.GetOutlineItems.FindByID(itemID))
    End Function

    Public Function GetItemTitle(ByVal minutesItemID As Long) As String
        Return mForm.GetTreeOutlineItems().FindByID(minutesItemID, False).GetItemTitle()
    End Function

    Public Function GetItemType(ByVal minutesItemID As Long) As Enums.MinutesItemType
        Return mForm.GetTreeOutlineItems().FindByID(minutesItemID, False).ItemType
    End Function

    Private Function GetDetailString(ByVal item As SpeakerSignupItemOutlineView) As String

        ' Looks up the tree item the speaker item points to; an item not present in the tree
        ' yields an empty string.
        Dim align As IOutlineItem = mForm.GetTreeOutlineItems().FindByID(SpeakerTreeUtil.GetTreeItem(item, mForm.TableType).ID, False)

        If align Is Nothing Then
            Return String.Empty
        End If

        Dim str As New System.Text.StringBuilder()
        ' With outline number 3.1, name Budget and approval set, the first line reads "3.1
        ' Budget(speaker approves)", followed by the comments on their own line. A missing
        ' approval value adds no suffix.
        str.Append(align.GetOutlineNumber(False)).Append(" ").Append(align.Name)

        If item.Details.SpeakerApproves.HasValue Then
            If item.Details.SpeakerApproves.Value Then
                str.Append("(speaker approves)")
            Else
                str.Append("(speaker disapproves)")
            End If
        End If

        str.AppendLine()
        str.AppendLine(item.Details.Comments)

        Return str.ToString
    End Function

    Public ReadOnly Property NewSpeakerCount As Integer
        Get
            ' Counts speakers that are not deleted and have not yet been filled by the auto
            ' filler.
            Return SpeakerCollection.Ne _
                .Where(Function(s) Not s.WasDeleted AndAlso Not AutoFiller.WasItemFilled(s)) _
                .Count

        End Get
    End Property

    ''' <summary>
    ''' The next ID to hand out to new items; 0 means it has not yet been seeded. Nothing shown
    ''' resets it after a reload.
    ''' </summary>
    Private mNextNewItemID As Long

    ''' <summary>
    ''' Only items whose ID is still 0 get one. If the seed from NextNewIDLong were -3, successive
    ''' items would get -3, -4 and -5.
    ''' </summary>
    Public Sub AssignNextNewOutlineItemID(ByVal item As SpeakerSignupItemOutlineView)

        If item.ID = 0 Then

            SyncLock Me
                If mNextNewItemID = 0 Then
                    mNextNewItemID = SpeakerCollection.GetOutlineItems().NextNewIDLong()
                End If

                item.ID = mNextNewItemID
                mNextNewItemID -= 1

            End SyncLock
        End If
    End Sub

    Public ReadOnly Property HasChanges() As Boolean
        Get
            ' Reports False while no data has been set.
            Return Not mSpeakers.GetItemWithoutWait Is Nothing AndAlso mSpeakers.GetItemWithoutWait.HasChanges
        End Get
    End Property

    Public Sub AddSpeaker(ByVal speaker As SpeakerSignupOutlineView)
        ' Replaces the tracked value with a copy that has the speaker appended, using
        ' RefreshAndPreserveOriginal rather than SetData, which would replace the whole tracked
        ' wrapper.
        mSpeakers.Item.RefreshAndPreserveOriginal(SpeakerCollection.ToList.AddItem(speaker).ToArray)
    End Sub

    Public Sub OnTreeChanged()
        SyncAgendaAndMinutesItems()
    End Sub

    Private Sub SyncAgendaAndMinutesItems()
        ' Relinking happens only for the Minutes table type; in agenda mode nothing is changed.
        If mForm.TableType = M2Table.Minutes Then
            Dim treeOutlineItems As OutlineCollection = mForm.GetTreeOutlineItems()
            Dim agendaItems As IOutlineItem() = mForm.AgendaOutlineItems.Ne.ToArray()
            Dim fLinked As Boolean

            'First, fix all speaker signup items that link ONLY to an agenda item
            For Each x In SpeakerCollection.GetOutlineItems() _
                .Where(Function(o) Not o.Details.AgendaItem.IsNullOrEmpty AndAlso o.Details.MinutesItem.IsNullOrEmpty)
                Dim agendaItem = agendaItems.FindByID(x.Details.AgendaItem.ID)

                If agendaItem IsNot Nothing Then
                    ' Only items whose agenda item still exists are matched, and only a found
                    ' minutes match sets the link.
                    Dim minutesItem = treeOutlineItems.GetMatchForAgendaItem(agendaItem.ID, agendaItems)

                    If minutesItem IsNot Nothing Then

                        x.Details.MinutesItem = minutesItem.ToLookup
                        fLinked = True

                    End If
                End If
            Next
            ' The outline's speaker items, made while looking for the matches, are made anew with the links.
            If fLinked Then treeOutlineItems.ForceRefresh()

            ' The second pass copies current names from the agenda and minutes outlines onto the
            ' links. Links whose IDs are not found keep their old names.
            For Each speaker In SpeakerCollection.GetOutlineItems()
                Dim fromAgenda = agendaItems.FindByID(speaker.Details.AgendaItem.IDOrDefaultInt(0))
                Dim fromMinutes = treeOutlineItems.FindByID(speaker.Details.MinutesItem.IDOrDefaultInt(0), False)

                If fromAgenda IsNot Nothing AndAlso speaker.Details.AgendaItem IsNot Nothing Then
                    speaker.Details.AgendaItem.Name = fromAgenda.Name
                End If

                If fromMinutes IsNot Nothing AndAlso speaker.Details.MinutesItem IsNot Nothing Then
                    speaker.Details.MinutesItem.Name = fromMinutes.Name
                End If

            Next

        End If
    End Sub

    'Returns true if the item should be deleted
    Public Function HandleParentDelete(ByVal parent As IOutlineItem) As Boolean
        Dim treeOutlineItems As OutlineCollection = mForm.GetTreeOutlineItems()

        ' Marks each speaker item whose linked tree item is the parent or one of its descendants
        ' as deleted, in place. The function returns False on every path.
        For Each speaker In SpeakerCollection.GetOutlineItems()
            If Not speaker.Details.AgendaOrMinutesItem(mForm.TableType).IsNullOrEmpty Then
                Dim treeItem = treeOutlineItems.FindByID(speaker.Details.AgendaOrMinutesItem(mForm.TableType).IDOrDefault(0), False)


                If treeItem IsNot Nothing AndAlso (treeItem.Equals(parent) Or treeItem.IsDescendantOf(parent)) Then


                    speaker.WasDeleted = True

                End If

            End If

        Next

        Return False

    End Function

    Public Sub AcceptChangesOnLoad()
        If mSpeakers.IsWaitingForData Then
            ' While data is still pending, the accept is queued to the thread pool instead of
            ' running on the caller's thread, and errors go to ExLog.
            ThreadpoolQueueUserWorkItem(Sub(x) mSpeakers.Item.AcceptChanges(), Nothing, AddressOf ExLog)
        Else
            mSpeakers.Item.AcceptChanges()
        End If
    End Sub

    Public Sub SendSpeakerSignupItems(ByVal connection As IConnection, message As MessageWrapper)
        ' Only messages that map to a speaker-items request are answered; others are ignored.
        If MessageWrapperMapper.TryMap(Of SpeakerSignupItemsRequestMessage)(message, Nothing, True) IsNot Nothing Then

            Dim returnMessage As New SpeakerSignupItemsMessage()

            Dim treeOutlineItems = mForm.GetTreeOutlineItems()
            Dim selectableItems() = treeOutlineItems.Where(Function(i) i.CanSelectForSpeakerSignup()).ToArray()

            ' Each selectable tree item becomes an entry whose title and type are looked up again
            ' by minutes item ID through GetItemTitle and GetItemType.
            returnMessage.Items = selectableItems.SelectArray(Function(i) New ItemForSpeakerSignup() With {
                                                                  .MinutesItemID = AgendaItemWrapperUtil.MinutesItemID(i),
                                                                  .Title = GetItemTitle(AgendaItemWrapperUtil.MinutesItemID(i)),
                                                                  .ItemType = GetItemType(AgendaItemWrapperUtil.MinutesItemID(i))
                                                              })
            ' The reply goes back on the connection the request came from.
            connection.EnqueueMessage(EBMessageType.SpeakerSignupItems, returnMessage)


        End If
    End Sub

    Public Sub AddSpeakerFromDigitalBoardroom(message As MessageWrapper)
        Dim requestMessage = MessageWrapperMapper.TryMap(Of SpeakerSignupRequestMessage)(message, Nothing, True)

        If requestMessage IsNot Nothing Then
            ' The request is converted and added to the collection, and the form is then told the
            ' speaker tables changed.
            AddSpeaker(EBDataConversion.ToOutlineView(requestMessage, Me))
            RefreshTypedDataset()
        End If
    End Sub

    Public Sub RefreshTypedDataset()
        mForm.OnDataChanged(M2Table.SpeakerSignup, M2Table.SpeakerSignupItem)
    End Sub

    Public Sub RefreshTypedDataset(ByVal ds As M2Common.DB)
        For Each spk In SpeakerCollection
            ' Each speaker's row is fetched or created in the dataset and its changes accepted,
            ' leaving those rows unmodified.
            EBDataConversion.GetOrCreateDataRow(spk, ds).AcceptChanges()
        Next

    End Sub
End Class
