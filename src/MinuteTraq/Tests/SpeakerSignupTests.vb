' NUnit tests that exercise speaker signup against stored meeting data, mostly by building a
' SpeakerSignupHandler over a FakeForm, calling ReloadData(True), changing or filling speakers,
' then reloading and asserting on what comes back. Other tests go through a remote presentation
' service, which the Service property creates on first use and then caches for the fixture. Init
' must run once before any test, and a handler's SpeakerCollection is only read after ReloadData.
' Results depend on records already present for the fixed meeting and item IDs. Option Compare
' Text makes every = string comparison here case-insensitive, including the section title match.
Option Compare Text

Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraq.MinuteTraqService
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.RemoteClient
Imports System.IO
Imports NUnit.Framework

Namespace Tests
<TestFixture()> Public Class SpeakerSignupTests
    ''' <summary>
    ''' Meeting ID used by the service-based tests and by ClerkCanAutoFillToMinutes; those tests
    ''' read and update that meeting's stored speakers.
    ''' </summary>
    Public Const TestMeetingID As Integer = 1678

    ''' <summary>
    ''' Backing field for Service; it stays Nothing until first access and is then shared by every
    ''' test in the fixture instance.
    ''' </summary>
    Private mService As SpeakerSignupPresentationServiceRemote

    ''' <summary>
    ''' Runs once before the first test and passes Nothing to InitData.
    ''' </summary>
    <OneTimeSetUp()> Public Sub Init()
        ClientTestHelper.InitData(Nothing)
    End Sub

    ''' <summary>
    ''' Round trip: fill every item through the handler, persist via the service, and reload so the
    ''' checks see stored values rather than in-memory edits.
    ''' </summary>
    <TestCase()> Public Sub ClerkCanAutoFillToMinutes()
        Dim form As FakeForm = New FakeForm(TestMeetingID)
        Dim handler As SpeakerSignupHandler = New SpeakerSignupHandler(form)
        handler.ReloadData(True)
        handler.AutoFiller.FillAll()
        Service.UpdateSpeakers(handler.SpeakerCollection.ToArray)
        handler.ReloadData(True)
        For Each speaker In handler.SpeakerCollection
            For Each item In speaker.Items
                ' GetValueOrDefault treats an unset flag as False, so an item the fill skipped
                ' fails here.
                Assert.IsTrue(item.AutofillMinutes.GetValueOrDefault())
            Next
        Next
    End Sub

    <TestCase()> Public Sub ClerkCanSaveComments()
        Dim speakers As SpeakerSignupOutlineView() = Service.GetSpeakers(TestMeetingID)

        Dim item = speakers.GetOutlineItems.FirstOrDefault
        Assert.IsNotNull(item, "No item to use")

        Dim agendaComments As String = "Test Agenda Comments - " & Guid.NewGuid.ToString()
        Dim minutesComments As String = "Test Minutes Comments - " & Guid.NewGuid.ToString()

        ' The Boolean argument chooses agenda (False) or minutes (True) comments; the returned
        ' file is only attached to the item, and UpdateSpeakers below is what saves it.
        item.ClerkAgendaCommentsFile = Service.UploadTemporaryClerkCommentsFile(TestHelper.CreateTextStream(agendaComments), False, "txt", Nothing)
        item.ClerkMinutesCommentsFile = Service.UploadTemporaryClerkCommentsFile(TestHelper.CreateTextStream(minutesComments), True, "txt", Nothing)
        Service.UpdateSpeakers(speakers)

        ' Fetched again so the check reads the stored item; only the minutes comments are
        ' compared.
        item = Service.GetSpeakers(TestMeetingID).GetOutlineItems.FirstOrDefault

        TestHelper.AssertTextStreamEquals(Service.DownloadClerkMinutesCommentsFile(item.ID).Stream, minutesComments, Nothing)
    End Sub

    <TestCase()> Public Sub ClerkCanDownloadComments()
        ' Picks the first item that already has a minutes comments file, such as one left by
        ' ClerkCanSaveComments; if none exists, item is Nothing and the next line raises an error
        ' instead of failing an assertion.
        Dim item = Service.GetSpeakers(TestMeetingID).GetOutlineItems.FirstOrDefault(Function(i) i.ClerkMinutesCommentsFile IsNot Nothing)
        Assert.IsTrue(Util.NotNullOrEmpty(TestHelper.GetTextFromStream(Service.DownloadClerkMinutesCommentsFile(item.ID).Stream)))
    End Sub


    ''' <summary>
    ''' The lambda is passed rather than a value, so the service reads Data.Connected each time it
    ''' calls it.
    ''' </summary>
    Private ReadOnly Property Service As SpeakerSignupPresentationServiceRemote
        Get
            If mService Is Nothing Then
                mService = New SpeakerSignupPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, TestHelper.LocalFileService, Function() Data.Connected)
            End If
            Return mService
        End Get
    End Property

    <TestCase()> Public Sub CheckAgendaMinutesItemSync()
        Dim form As FakeForm = New FakeForm(2231)
        Dim handler As SpeakerSignupHandler = New SpeakerSignupHandler(form)
        handler.ReloadData(True)
        ' Maps agenda item IDs to the minutes item IDs their speaker items are expected to point
        ' at.
        Dim agendaMinutesItemMap As New Dictionary(Of Long, Long)
        agendaMinutesItemMap.Add(6992, 9857)
        agendaMinutesItemMap.Add(6995, 9862)

        For Each speaker In handler.SpeakerCollection.GetOutlineItems
            ' TryGet returns 0 for agenda items missing from the map, and the > 0 check skips
            ' them; an item on agenda 6992 must point at minutes item 9857.
            Dim expectedItemID = Util.TryGet(Of Long, Long)(agendaMinutesItemMap, speaker.Details.AgendaItem.ID, 0)
            If expectedItemID > 0 Then
                ' IDOrDefault(0) gives 0 when no minutes item is set, which never matches a
                ' positive expected ID, so that case fails too.
                If speaker.Details.MinutesItem.IDOrDefault(0) <> expectedItemID Then
                    Assert.Fail("Expected minutes item does not match")
                End If
            End If
        Next
    End Sub

    <TestCase()> Public Sub ClerkCanGetData()
        Dim form As FakeForm = New FakeForm(2231)
        Dim handler As SpeakerSignupHandler = New SpeakerSignupHandler(form)
        Dim treeHandler As SpeakerSignupTreeHandler = New SpeakerSignupTreeHandler(form, handler)

        handler.ReloadData(True)

        Assert.IsFalse(Util.IsEmpty(handler.SpeakerCollection), "Could not retrieve speakers")
    End Sub

    <TestCase()> Public Sub CheckVirtualChildFill()
        Assert.Fail()
    End Sub

    <TestCase()> Public Sub TestResTitles()
        Dim form As FakeForm = New FakeForm(2231)
        Dim items As OutlineCollection = form.TreeOutlineItems
        ' Looks for the outline item whose child is resolution 2355.
        Dim resolutionItem As IOutlineItem = items.FirstOrDefault(Function(o) o.ChildType = MinuteTraqMisc.Enums.M2Table.Resolution AndAlso o.ChildID = 2355)

        Assert.IsNotNull(resolutionItem, "Could not find outline item.")
        Assert.IsFalse(Util.IsNullOrEmpty(resolutionItem.Child.Name), "Could not load item name")
        ' The expected name is the child ID, then " : ", then the text.
        Assert.AreEqual("2355 : Multiselect Test", resolutionItem.Name)
    End Sub

    <TestCase()> Public Sub TestOutlineNumbers()
        Assert.Fail()
    End Sub

    <TestCase()> Public Sub TestSaveSpeakers()
        Dim meeting As Integer = 1408

        Dim form As New FakeForm(meeting)
        Dim handler As New SpeakerSignupHandler(form)
        handler.ReloadData(True)

        Dim speaker = handler.SpeakerCollection.FirstOrDefault
        Assert.IsNotNull(speaker, "No speakers")
        ' Baseline, so the later count must be exactly one higher.
        Dim initialItemCount As Integer = speaker.Items.Count

        Dim item As New SpeakerSignupItemOutlineView
        item.SpeakerID = speaker.ID
        item.Details = New SpeakerSignupItemDetail

        With item.Details
            .MinutesItem = form.GetTreeOutlineItems().FirstOrDefault(Function(o) True).ToLookup
        End With

        item.AutofillMinutes = True

        ' After saving and reloading, every item of this speaker must carry a positive ID,
        ' including this newly added one.
        handler.AssignNextNewOutlineItemID(item)
        speaker.Items.Add(item)

        Dim minutes As New DB
        ' Setting Updated marks the minutes row as changed before BeforeSave lets the handler
        ' write its speaker changes into the same dataset, which MinutesUpdate then saves.
        minutes.Merge(Data.MinutesGet_Wizard(0, meeting, Nothing, Nothing))
        minutes.Minutes(0).Updated = Date.Now
        handler.BeforeSave(minutes)

        Data.MinutesUpdate(minutes)

        handler.ReloadData(True)
        ' The earlier speaker object belongs to the previous load, so the speaker is looked up
        ' again by ID in the reloaded collection.
        speaker = handler.SpeakerCollection.FindByID(speaker.ID)
        Assert.AreEqual(initialItemCount + 1, speaker.Items.Count)
        For Each speakerItem In speaker.Items
            Assert.IsTrue(speakerItem.ID > 0, "Item should have a positive ID")
        Next
    End Sub

    <TestCase()> Public Sub TestAutoFillByDefaultSection()
        ' Kept so the Finally block restores the agency-wide setting even when an assertion
        ' throws.
        Dim previousSetting As Byte = M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault
        Try
            M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = Enums.SpeakerSignupAutofillDefault.ByDefaultSection
            Dim form As New FakeForm(2231)
            Dim handler As New SpeakerSignupHandler(form)

            handler.ReloadData(True)

            ' Speaker rows and the default or "Public Speakers" section are deleted so that
            ' filling has to create them again.
            For Each input As M2Common.DB_1_0.MinutesItemRow In form.GetSpeakers()
                input.Delete()
            Next
            Dim speakingSection = form.GetSections.FirstOrDefault(Function(s) FieldsWithoutSchema.GetIsSpeakerSignupDefault(s) OrElse s.Title = "Public Speakers")
            If speakingSection IsNot Nothing Then
                speakingSection.Delete()
            End If

            Assert.Fail()
            handler.AutoFiller.FillAll()

            speakingSection = form.GetSection("Public Speakers")
            Assert.IsNotNull(speakingSection, "Could not create Public Speakers section")
            ' A section created in memory and not yet saved carries a negative ID.
            Assert.IsTrue(speakingSection.MinutesItemID < 0, "Expected that Public Speakers section would be a new item")
            Assert.IsFalse(Util.IsEmpty(form.GetMinutesItems.Where(Function(m) m.MinutesItemTypeID = M2Common.MinutesItemType.SpeakerSignupItem AndAlso Not m.IsParentItemIDNull AndAlso m.ParentItemID = speakingSection.MinutesItemID)), "Could not add public speakers")

            ' A fresh form and handler discard the deletions above and reread the meeting, which
            ' must already have a default speaking section.
            form = New FakeForm(2231)
            handler = New SpeakerSignupHandler(form)
            handler.ReloadData(True)
            speakingSection = form.GetSections.FirstOrDefault(Function(s) FieldsWithoutSchema.GetIsSpeakerSignupDefault(s))
            Assert.IsNotNull(speakingSection, "Meeting should have a default public speaking section for this test")
            handler.AutoFiller.FillAll()
            Assert.IsFalse(Util.IsEmpty(form.GetMinutesItems.Where(Function(m) m.MinutesItemTypeID = M2Common.MinutesItemType.SpeakerSignupItem AndAlso Not m.IsParentItemIDNull AndAlso m.ParentItemID = speakingSection.MinutesItemID)), "Could not add public speakers")

            ' FillAll runs a second time, and the speaker rows must still match the speaker count
            ' one for one, so a repeated fill that added rows again would fail.
            handler.AutoFiller.FillAll()
            Assert.AreEqual(handler.SpeakerCollection.Count, form.GetSpeakers().Count)
        Finally
            M2Common.Main.Master.AgencySettings.SpeakerSignupAutoFillDefault = previousSetting
        End Try
    End Sub

    <TestCase()> Public Sub TestNames()
        Dim form As New FakeForm(2231)
        Dim handler As New SpeakerSignupHandler(form)

        handler.ReloadData(True)

        Assert.IsFalse(form.TreeOutlineItems.IsEmpty(), "Could not load tree")
        ' The always-true predicate passes every tree item through.
        For Each item In form.TreeOutlineItems.Where(Function(o) True)
            If Util.IsNullOrEmpty(item.Name) Then
                Assert.Fail("Could not load name for item")
            End If
        Next

        Assert.IsFalse(Util.IsEmpty(handler.SpeakerCollection.GetOutlineItems), "Could not load items")
        For Each item In handler.SpeakerCollection.GetOutlineItems
            ' Items with no minutes item are skipped; only linked ones must have a name.
            If item.Details.MinutesItem IsNot Nothing AndAlso Util.IsNullOrEmpty(item.Details.MinutesItem.Name) Then
                Assert.Fail("Could not load name for item")
            End If
        Next
    End Sub

    <TestCase()> Public Sub TestMerge()
        Dim form As New FakeForm(2231)
        Dim handler As New SpeakerSignupHandler(form)
        handler.ReloadData(True)


        Dim initialSpeakerCount As Integer = handler.SpeakerCollection.Count
        ' Counts items across all speakers, not just the first.
        Dim initialItemCount As Integer = handler.SpeakerCollection.SelectMany(Function(s) s.Items).Count

        'Add an item
        handler.AddSpeaker(New SpeakerSignupOutlineView With {.Comment = "Added!"})
        ' Both additions are unsaved, so the counts below only rise by one each if
        ' ReloadData(True) merges in-memory additions rather than dropping them.
        handler.SpeakerCollection.First.Items.Add(New SpeakerSignupItemOutlineView)
        handler.ReloadData(True)

        'Assert
        Assert.AreEqual(initialSpeakerCount + 1, handler.SpeakerCollection.Count, "Unable to merge new speaker")
        Assert.AreEqual(initialItemCount + 1, handler.SpeakerCollection.SelectMany(Function(s) s.Items).Count, "Unable to merge new speaker item")
    End Sub

    <TestCase()> Public Sub TestTypedDatasetSync()
        Dim form As New FakeForm(2231)
        Dim handler As New SpeakerSignupHandler(form)
        handler.ReloadData(True)

        Dim data As New DB
        ' Copies the handler's speakers into the empty typed dataset; each speaker must then be
        ' found by SpeakerSignupID equal to its own ID.
        handler.RefreshTypedDataset(data)

        For Each speaker In handler.SpeakerCollection
            Assert.IsNotNull(data.SpeakerSignup.FindBySpeakerSignupID(speaker.ID), "Could not load data row")
        Next
    End Sub

End Class
End Namespace
