' Tests the model layer's small pieces, each building its own data in memory, with no state shared
' between tests. Values pass through converters, trackers, datasets and legacy XML and are then
' read back, so each test checks a round trip as well as a single call. The nested classes exist
' only as sample models and entities for these tests. They show how date-only JSON, snapshot
' tracking, extra dataset fields, lookup joins, waiting readers, validation messages and entity
' tables behave on edge input.
Imports NUnit.Framework
Imports Newtonsoft.Json
Imports DB = M2Common.DB
Imports DB_1_0 = M2Common.DB_1_0
Imports DateWithoutTime = M2Common.DateWithoutTime
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.Utilities

''' <summary>
''' Models and their stores: dates without a time in JSON, change tracking, reports kept in the
''' dataset, fields the schema lacks, encoder commands in their old XML form, entities' tables
''' and new IDs.
''' </summary>
<TestFixture>
Public Class ModelTests

    ''' <summary>
    ''' A sample model with one required and one nullable date, so the converter's plain and
    ''' nullable paths both run.
    ''' </summary>
    Public Class Appointment
        Public Property StartDate As DateWithoutTime
        Public Property SwornInDate As DateWithoutTime?
    End Class

    ''' <summary>
    ''' A sample model with a list property, so change tracking has to compare the list's contents
    ''' as well as top-level values.
    ''' </summary>
    Public Class MeetingModel
        Public Property Name As String
        Public Property Tags As New List(Of String)
    End Class

    <Test>
    Public Sub DatesWithoutATimeAreWrittenAsPlainDatesAndReadBack()
        Dim converter As New JsonDateWithoutTimeConverter
        ' The afternoon time of the value is not written, only the date in yyyy-MM-dd form, and
        ' the unset nullable date becomes JSON null.
        Dim json As String = JsonConvert.SerializeObject(New Appointment With {.StartDate = New DateWithoutTime(#3/5/2024 4:45:00 PM#)}, converter)

        Assert.AreEqual("{""StartDate"":""2024-03-05"",""SwornInDate"":null}", json)
        ' Reading accepts a full date-time and keeps only its date, and a blank string for the
        ' nullable date gives no value instead of an error.
        Dim back As Appointment = JsonConvert.DeserializeObject(Of Appointment)("{""StartDate"":""2024-03-05T10:00:00"",""SwornInDate"":"" ""}", converter)
        Assert.AreEqual(#3/5/2024#, back.StartDate.Date)
        Assert.IsFalse(back.SwornInDate.HasValue)
    End Sub

    <Test>
    Public Sub ChangesAreFoundAgainstTheSnapshotUntilAccepted()
        Dim meeting As New MeetingModel With {.Name = "Council", .Tags = New List(Of String) From {"budget"}}
        ' The tracker takes its snapshot here, and HasChanges compares the live object against
        ' that snapshot.
        Dim tracked As New ChangeTracked(Of MeetingModel)(meeting)

        Assert.IsFalse(tracked.HasChanges)
        ' Adding to the list in place, without replacing it, still counts as a change, so the
        ' snapshot cannot share the live list.
        meeting.Tags.Add("parks")
        Assert.IsTrue(tracked.HasChanges)
        ' AcceptChanges makes the current state the new snapshot.
        tracked.AcceptChanges()
        Assert.IsFalse(tracked.HasChanges)
        ' Refreshing with an object equal to the accepted state reports no change, because the
        ' accepted snapshot is kept.
        tracked.RefreshAndPreserveOriginal(New MeetingModel With {.Name = "Council", .Tags = New List(Of String) From {"budget", "parks"}})
        Assert.IsFalse(tracked.HasChanges)
        meeting.Name = "Board"
        ' The snapshot survives the refresh, so the renamed meeting now differs from it.
        tracked.RefreshAndPreserveOriginal(meeting)
        Assert.IsTrue(tracked.HasChanges)
    End Sub

    <Test>
    Public Sub TheSecurityAuditReportIsKeptInTheDataset()
        Dim ds As New DB
        ' An empty dataset holds no report, so Load returns Nothing instead of an empty report.
        Assert.IsNull(SecurityAuditReport.Load(ds))

        Dim report As New SecurityAuditReport
        report.AddDeniedObject(New GenericEntity(7, M2Table.Resolution), "Zoning variance")
        ' Save writes the report into the dataset itself, and the next Load reads it back from
        ' there.
        report.Save(ds)

        Dim entry As SecurityAuditEntry = SecurityAuditReport.Load(ds).Entries.Single
        Assert.AreEqual(7, entry.ID)
        Assert.AreEqual(M2Table.Resolution, entry.TableType)
        ' The entry keeps the denied object's ID and table with a fixed message; the description
        ' passed in is not what PermissionMessage returns.
        Assert.AreEqual("Access Denied", entry.PermissionMessage)
    End Sub

    <Test>
    Public Sub AMeetingKeepsFieldsTheSchemaLacks()
        Dim ds As New DB_1_0
        Dim meeting As DB_1_0.MeetingRow = ds.Meeting.NewMeetingRow
        ' Constraints are turned off so the new row can be added while its columns are still
        ' unset.
        ds.EnforceConstraints = False
        ds.Meeting.Rows.Add(meeting)

        ' Before anything is set the getter returns Nothing; the notice is stored without a schema
        ' column of its own.
        Assert.IsNull(meeting.GetMeetingCancelNotice)
        meeting.SetMeetingCancelNotice("Cancelled for lack of quorum")
        Assert.AreEqual("Cancelled for lack of quorum", meeting.GetMeetingCancelNotice)
    End Sub

    <Test>
    Public Sub AnEncoderCommandSurvivesItsOldXmlForm()
        Dim command As New EncoderRemoteCommandModel With {
            .CommandType = RemoteCommandType.Pause,
            .MeetingOrEvent = New TypedLookup(2181, M2Table.Meeting),
            .PauseGraphic = New Lookup(4),
            .TrimStartPosMs = 569600}

        ' The string constructor parses the XML that ToLegacyXML produces, so every property set
        ' above has to survive the round trip.
        Dim back As New EncoderRemoteCommandModel(command.ToLegacyXML)

        Assert.AreEqual(RemoteCommandType.Pause, back.CommandType)
        Assert.AreEqual(New TypedLookup(2181, M2Table.Meeting), back.MeetingOrEvent)
        Assert.AreEqual(4, back.PauseGraphic.ID)
        Assert.AreEqual(569600, back.TrimStartPosMs)
        ' A property that was never set comes back as Nothing, not as zero.
        Assert.IsNull(back.TrimEndPosMs)
    End Sub

    <Test>
    Public Sub BrokenEncoderXmlIsNoCommand()
        ' A command without a name, truncated XML and an empty string all give type None instead
        ' of throwing.
        Assert.AreEqual(RemoteCommandType.None, New EncoderRemoteCommandModel("<Command MeetingID=""3"" />").CommandType)
        Assert.AreEqual(RemoteCommandType.None, New EncoderRemoteCommandModel("<Command Name=""10""").CommandType)
        Assert.AreEqual(RemoteCommandType.None, New EncoderRemoteCommandModel("").CommandType)
    End Sub

    <Test>
    Public Sub AnItemsSpeakerPolicyIsKeptWithoutSchemaAndCanBeCleared()
        Dim ds As New DB_1_0
        ds.EnforceConstraints = False
        Dim item As DB_1_0.MinutesItemRow = ds.MinutesItem.NewMinutesItemRow
        ds.MinutesItem.Rows.Add(item)

        item.SetSpeakerSignupPolicy(SpeakerSignupPolicy.AllowSignupOnItemsInSection)
        Assert.AreEqual(SpeakerSignupPolicy.AllowSignupOnItemsInSection, item.GetSpeakerSignupPolicy)
        ' Setting Nothing removes the stored policy, so the getter returns Nothing again rather
        ' than a default policy.
        item.SetSpeakerSignupPolicy(Nothing)
        Assert.IsNull(item.GetSpeakerSignupPolicy)
    End Sub

    <Test>
    Public Sub TheOldGeneratorGetsEachResolutionsMultiselectValuesInIDOrder()
        Dim ds As New DB
        ds.EnforceConstraints = False
        For Each id As Integer In {5, 6}
            Dim resolution As DB_1_0.ResolutionRow = ds.Resolution.NewResolutionRow
            resolution.ResolutionID = id
            ds.Resolution.Rows.Add(resolution)
        Next
        For Each lookup In {Tuple.Create(31, "Parks", 101S), Tuple.Create(30, "Arts", 101S), Tuple.Create(40, "Roads", 102S), Tuple.Create(50, "Other", 7S)}
            Dim row As DB_1_0.LegiLookupRow = ds.LegiLookup.NewLegiLookupRow
            row.LegiLookupID = lookup.Item1
            row.LegiLookupName = lookup.Item2
            row.RefNum = lookup.Item3
            ds.LegiLookup.Rows.Add(row)
        Next
        ' The link table is added by name as a plain DataTable with only the two ID columns.
        Dim selections As DataTable = ds.Tables.Add("ResolutionMultiSelect")
        selections.Columns.Add("ResolutionID", GetType(Integer))
        selections.Columns.Add("LegiLookupID", GetType(Integer))
        ' Resolution 5 links lookup 31 twice and also links ID 99, which has no lookup row.
        For Each pair As Integer() In {({5, 31}), ({5, 30}), ({5, 40}), ({5, 50}), ({5, 31}), ({6, 30}), ({5, 99})}
            selections.Rows.Add(pair(0), pair(1))
        Next

        Dim models As New NewApiModelsForOldGenerator(ds)

        ' Field 1 picks lookups with RefNum 101. Resolution 5 has Parks (31) twice and Arts (30),
        ' and the result orders names by lookup ID, shows each once and skips 99, giving "Arts,
        ' Parks".
        Assert.AreEqual("Arts, Parks", models.GetMultiselectValues(1, 5))
        Assert.AreEqual("Roads", models.GetMultiselectValues(2, 5))
        ' A field with no matching lookups gives an empty string, but a resolution with no row
        ' gives Nothing.
        Assert.AreEqual("", models.GetMultiselectValues(3, 5))
        Assert.AreEqual("Arts", models.GetMultiselectValues(1, 6))
        Assert.IsNull(models.GetMultiselectValues(1, 7))
        ' Field number 5 throws instead of returning an empty result.
        Assert.Throws(Of Exception)(Sub() models.GetMultiselectValues(5, 5))
    End Sub

    <Test>
    Public Sub AReaderWaitsForDataSetLater()
        Dim resource As New AsyncResource(Of String)
        ' Before any data is set, GetItemWithoutWait returns Nothing at once, while Item blocks
        ' until data arrives.
        Assert.IsNull(resource.GetItemWithoutWait)

        ' The data is set from another thread after a delay, so the Item read below has to wait
        ' for it.
        Dim loader As New Threading.Thread(Sub()
                                               Threading.Thread.Sleep(200)
                                               resource.SetData("agenda loaded")
                                           End Sub)
        loader.Start()

        Assert.AreEqual("agenda loaded", resource.Item)
        ' InvalidateData drops the value and marks the resource as waiting again.
        resource.InvalidateData()
        Assert.IsNull(resource.GetItemWithoutWait)
        Assert.IsTrue(resource.IsWaitingForData)
    End Sub

    <Test>
    Public Sub EachFieldShowsItsFirstValidationMessage()
        Dim tracker As New ErrorTracker(Of Appointment)
        Dim model As New Appointment
        ' Messages are kept per property name; for StartDate the first one added is shown, and
        ' Error reports the first message overall.
        tracker.AddErrors({New ModelValidationError(Of Appointment)(model, "StartDate", "A start date is needed"),
                           New ModelValidationError(Of Appointment)(model, "StartDate", "Too early"),
                           New ModelValidationError(Of Appointment)(model, "SwornInDate", "Not sworn in")})

        Assert.AreEqual("A start date is needed", tracker("StartDate"))
        Assert.AreEqual("A start date is needed", tracker.Error)
        ' A property with no errors gives Nothing, not an empty string.
        Assert.IsNull(tracker("Name"))
        tracker.ClearErrors()
        Assert.IsNull(tracker.Error)
    End Sub

    ''' <summary>
    ''' TableType is taken from the class name, so Meeting_Proxy maps to Meeting and Widget, which
    ''' matches no table, maps to Default.
    ''' </summary>
    Public Class Meeting_Proxy
        Implements IEntity
        Public ReadOnly Property ID As Long Implements IEntity.ID
    End Class

    Public Class Widget
        Implements IEntity
        Public ReadOnly Property ID As Long Implements IEntity.ID
    End Class

    <Test>
    Public Sub AnEntityTableComesFromItsOwnTypeOrItsClassName()
        Assert.AreEqual(M2Table.Task, New GenericEntity(1, M2Table.Task).TableType)
        Assert.AreEqual(M2Table.Meeting, New Meeting_Proxy().TableType)
        Assert.AreEqual(M2Table.Default, New Widget().TableType)
        ' SimpleDescription joins the table name with the ID, which is zero here.
        Assert.AreEqual("Meeting 0", New Meeting_Proxy().SimpleDescription)
    End Sub

    <Test>
    Public Sub NewUnsavedItemsCountDownFromMinusOne()
        ' NextNewIDLong returns -1 when no ID is negative, and otherwise one less than the lowest;
        ' with -1 and -3 present it gives -4, and positive IDs are ignored.
        Assert.AreEqual(-1, New List(Of Lookup)().NextNewIDLong)
        Assert.AreEqual(-1, {New Lookup(5L, "a"), New Lookup(9L, "b")}.NextNewIDLong)
        Assert.AreEqual(-4, {New Lookup(-1L, "a"), New Lookup(-3L, "b"), New Lookup(7L, "c")}.NextNewIDLong)
    End Sub
End Class
