' Drives the meeting, meeting-location and meeting-type lists and editors through the
' application's own open commands, then checks each result twice: in the list's dataset and by a
' fresh read through the data layer. Each test inherits the session fixture, and the per-test
' setup collects every message box's text into a shared list that tests either expect empty or
' inspect. Records saved straight through the data layer give the lists something to open and
' delete. Unique dates and names keep one test's rows from matching another's. The culture test
' changes the thread culture only inside Try and puts it back in Finally.
Imports NUnit.Framework

''' <summary>
''' The meeting lists and editors (meetings, meeting locations, meeting types) opened as the main
''' window's commands open them, against the stand-in server (ClientSession): New on a list opens the
''' editor, OK saves through the data layer, and a fresh request to the server reads the record back; a
''' list shows a record, opens it and deletes it, and the meeting list keeps to the dates asked for; the
''' editors refuse what their rules forbid. Needs a display (Xvfb) and the stand-in server.
''' </summary>
<TestFixture>
Public Class MeetingFormsTests
    Inherits ClientSessionFixture

    ''' <summary>
    ''' Texts of the message boxes shown during the current test, in order; SetUp replaces the list
    ''' before each test, so nothing carries over.
    ''' </summary>
    Private moMessages As List(Of String)

    <SetUp>
    Public Sub AnswerMessages()
        ' Boxes are answered OK, so a delete confirmation goes ahead and any unexpected box still
        ' ends up in moMessages for the assertions.
        moMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
    End Sub

    ''' <summary>A meeting time a year or more ahead, on the minute, that no other test picks.</summary>
    Private Shared Function UniqueMeetingDate() As Date
        ' The mask clears the hash's sign bit, so Mod gives 0 to 499999 minutes added to midnight
        ' a year ahead; e.g. hash -5 masks to 2147483643, and Mod 500000 gives 483643 minutes,
        ' about 336 days later. Date.Today has no seconds, so the result stays on the minute.
        Return Date.Today.AddYears(1).AddMinutes((Guid.NewGuid.GetHashCode() And &H7FFFFFFF) Mod 500000)
    End Function

    <Test>
    Public Sub NewMeetingFromTheListIsSavedOnTheServer()
        Main.App.OpenMeetingList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingList)()
        ' The New tool opens the editor as its own form; OpenedForm finds it.
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingNew")
        Dim frm = ClientSession.OpenedForm(Of frmMeeting)()
        Dim dMeeting = UniqueMeetingDate()
        ' Takes the first cached meeting type, so the cache must hold at least one.
        Dim iTypeID = Main.Data.Cache.MeetingType(0).MeetingTypeID
        frm.cboDepartmentID.SelectedValue = MeetingGroupID()
        frm.cboMeetingTypeID.SelectedValue = iTypeID
        frm.txtMeetingDate.Text = dMeeting.ToString(frm.txtMeetingDate.DateFormat) ' typed: saved before the boxes are left
        ' Ten days before the meeting, which keeps the due-date rule tested below satisfied so OK
        ' can save.
        frm.txtResolutionDueDate.Text = dMeeting.AddDays(-10).ToString(frm.txtMeetingDate.DateFormat)
        frm.cboMeetingLocationID.SelectedValue = Main.Data.Cache.MeetingLocation(0).MeetingLocationID
        frm.cboMeetingStatusID.SelectedValue = M2Common.MeetingStatus.Scheduled
        frm.cmdOK.PerformClick()
        ' Pumps messages so the editor can close and the list can refresh before the assertions.
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        ' DataTable filter expressions read #...# literals as invariant MM/dd/yyyy, hence the
        ' invariant culture; minute precision matches UniqueMeetingDate.
        Dim oListed = frmList.dsMain.Meeting.Select("MeetingDate = #" & dMeeting.ToString("MM/dd/yyyy HH:mm", Globalization.CultureInfo.InvariantCulture) & "#")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved meeting.")
        ' A new server read by ID, with the other filters left empty, so the check does not rest
        ' on the editor's or list's copy.
        Dim oSaved = Main.Data.MeetingGet(CInt(oListed(0)("MeetingID")), Nothing, Nothing, Nothing, 0).Meeting(0)
        Assert.AreEqual(iTypeID, oSaved.MeetingTypeID)
        Assert.AreEqual(dMeeting.AddDays(-10), oSaved.ResolutionDueDate)
        Assert.AreEqual(M2Common.MeetingStatus.Scheduled, CType(oSaved.MeetingStatusID, M2Common.MeetingStatus))
    End Sub

    <Test>
    Public Sub ATimeTypedAloneIntoTheMeetingDateKeepsTheDayInADayFirstCulture()
        Main.App.OpenMeetingList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingNew")
        Dim frm = ClientSession.OpenedForm(Of frmMeeting)()
        ' Fixes the box's day as 5 March 2027 before any text is typed.
        frm.txtMeetingDate.ValueDateTime = New Date(2027, 3, 5, 18, 0, 0)
        Dim oCulture = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' In a day-first culture, a date read back as month-first would turn 5 March into 3
            ' May; typing only a time must keep the day already held.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            frm.txtMeetingDate.Text = "19:30"
            Assert.AreEqual(New Date(2027, 3, 5, 19, 30, 0), frm.txtMeetingDate.GetDateTime(), "5 March stays 5 March.")
            ' Mimics leaving the box: the value is set from the parsed text, then read a second
            ' time.
            frm.txtMeetingDate.ValueDateTime = frm.txtMeetingDate.GetDateTime()
            Assert.AreEqual(New Date(2027, 3, 5, 19, 30, 0), frm.txtMeetingDate.GetDateTime(), "The box's own text, read again as the box is left, stays 5 March.")
        Finally
            ' Restored even when an assertion fails, so later tests run in the original culture.
            Threading.Thread.CurrentThread.CurrentCulture = oCulture
        End Try
    End Sub

    <Test>
    Public Sub MeetingListOpensAndDeletesAMeeting()
        Dim oRecord = SaveMeeting(UniqueMeetingDate())
        Main.App.OpenMeetingList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingList)()

        ' Selects the saved meeting's row by ID before using the Edit tool.
        ClientSession.SelectRow(frmList.gridMain, "MeetingID", oRecord.MeetingID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingEdit")
        Assert.AreEqual(oRecord.MeetingDate, ClientSession.OpenedForm(Of frmMeeting)().txtMeetingDate.ValueDateTime, "Edit opens the selected meeting.")
        ' Selected again before Delete, since Edit opened the editor in between.
        ClientSession.SelectRow(frmList.gridMain, "MeetingID", oRecord.MeetingID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingDelete")

        ' Single fails unless exactly one box appeared: the delete confirmation, answered OK.
        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.Meeting.Select("MeetingID = " & oRecord.MeetingID).Length, "The list drops the deleted meeting.")
        Assert.AreEqual(0, Main.Data.MeetingGet(oRecord.MeetingID, Nothing, Nothing, Nothing, 0).Meeting.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub MeetingListShowsOnlyTheMeetingsOfTheDatesAskedFor()
        Dim oRecord = SaveMeeting(UniqueMeetingDate())
        Main.App.OpenMeetingList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingList)()

        ' A From date one day after the meeting leaves it out of the list.
        frmList.txtDateFrom.ValueDateTime = oRecord.MeetingDate.Date.AddDays(1)
        Assert.AreEqual(0, frmList.dsMain.Meeting.Select("MeetingID = " & oRecord.MeetingID).Length, "A meeting before the first date is left out.")
        frmList.txtDateFrom.ValueDateTime = oRecord.MeetingDate.Date
        ' Both bounds on the meeting's day: the listed meeting usually falls after midnight, so
        ' this checks the To bound covers the whole day.
        frmList.txtDateTo.ValueDateTime = oRecord.MeetingDate.Date
        Assert.AreEqual(1, frmList.dsMain.Meeting.Select("MeetingID = " & oRecord.MeetingID).Length, "A meeting during the last day is listed.")
        ' Every listed row must fall on that day, not just include the saved one.
        Assert.IsTrue(frmList.dsMain.Meeting.All(Function(m) m.MeetingDate.Date = oRecord.MeetingDate.Date), "Only that day's meetings are listed.")
    End Sub

    <Test>
    Public Sub MeetingEditorShowsAndKeepsTheMeetingsStatus()
        ' The status list is sorted by name, in another order than the statuses' value list.
        Dim ds As New M2Common.DB
        ' Built directly in a dataset so the meeting starts with a status other than the editor's
        ' default.
        Dim oNew = ds.Meeting.NewMeetingRow
        oNew.DepartmentID = MeetingGroupID()
        oNew.MeetingTypeID = Main.Data.Cache.MeetingType(0).MeetingTypeID
        oNew.MeetingStatusID = M2Common.MeetingStatus.NeedsResolution
        oNew.MeetingDate = UniqueMeetingDate()
        ds.Meeting.AddMeetingRow(oNew)
        ' MeetingUpdate returns the saved rows, carrying the ID the server assigned.
        Dim iID = Main.Data.MeetingUpdate(ds).Meeting(0).MeetingID

        Main.App.OpenMeeting(iID)
        Dim frm = ClientSession.OpenedForm(Of frmMeeting)()
        ' Compares against the cached status name for that ID, so the combo must show the status
        ' by value even when its order differs from the value list.
        Assert.AreEqual(Main.Data.Cache.MeetingStatus.FindByMeetingStatusID(M2Common.MeetingStatus.NeedsResolution).MeetingStatusName, frm.cboMeetingStatusID.Text)
        ' Three days before the meeting keeps the due-date rule satisfied, so OK saves rather than
        ' refuses.
        frm.txtResolutionDueDate.ValueDateTime = oNew.MeetingDate.AddDays(-3)
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()
        ' The collected box texts serve as the failure message.
        Assert.AreEqual(M2Common.MeetingStatus.NeedsResolution, CType(Main.Data.MeetingGet(iID, Nothing, Nothing, Nothing, 0).Meeting(0).MeetingStatusID, M2Common.MeetingStatus), String.Join(" | ", moMessages))
    End Sub

    <Test>
    Public Sub MeetingEditorRefusesAMissingDateOrItemsDueAfterTheMeeting()
        ' ID 0 opens a blank editor for a new meeting.
        Main.App.OpenMeeting(0)
        Dim frm = ClientSession.OpenedForm(Of frmMeeting)()
        frm.cmdOK.PerformClick()
        ' OK with nothing filled in must be refused, with the meeting date named as the required
        ' field.
        ClientSession.AssertRefused(frm, frm.txtMeetingDate, "Required Field")

        Dim dMeeting = UniqueMeetingDate()
        frm.txtMeetingDate.ValueDateTime = dMeeting
        ' One day after the meeting, which breaks the due-date rule.
        frm.txtResolutionDueDate.Text = dMeeting.AddDays(1).ToString(frm.txtMeetingDate.DateFormat) ' typed, the box not left
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtResolutionDueDate, "The items due date must not be after the meeting date.")
    End Sub

    <Test>
    Public Sub NewMeetingLocationFromTheListIsSavedOnTheServer()
        Main.App.OpenMeetingLocationList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingLocationList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingLocationNew")
        Dim frm = ClientSession.OpenedForm(Of frmMeetingLocation)()
        ' A unique name, so the name filter below can match only this record.
        Dim sName = ClientSession.UniqueName("Meeting Location")
        frm.txtMeetingLocationName.Text = sName
        frm.txtAddress1.Text = "1 Main Street"
        frm.txtAddressCity.Text = "Springfield"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.MeetingLocation.Select("MeetingLocationName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved meeting location.")
        Dim oSaved = Main.Data.MeetingLocationGet(CInt(oListed(0)("MeetingLocationID"))).MeetingLocation(0)
        Assert.AreEqual("1 Main Street", oSaved.Address1)
        Assert.AreEqual("Springfield", oSaved.AddressCity)
    End Sub

    <Test>
    Public Sub MeetingLocationListOpensAndDeletesAMeetingLocation()
        Dim ds As New M2Common.DB
        Dim sName = ClientSession.UniqueName("Meeting Location")
        Dim oNew = ds.MeetingLocation.NewMeetingLocationRow
        oNew.MeetingLocationName = sName
        ds.MeetingLocation.AddMeetingLocationRow(oNew)
        ' The returned row carries the server's ID, which SelectRow and the final read use.
        Dim oRecord = Main.Data.MeetingLocationUpdate(ds).MeetingLocation(0)
        Main.App.OpenMeetingLocationList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingLocationList)()

        ClientSession.SelectRow(frmList.gridMain, "MeetingLocationID", oRecord.MeetingLocationID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingLocationEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmMeetingLocation)().txtMeetingLocationName.Text, "Edit opens the selected meeting location.")
        ClientSession.SelectRow(frmList.gridMain, "MeetingLocationID", oRecord.MeetingLocationID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingLocationDelete")

        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.MeetingLocation.Select("MeetingLocationID = " & oRecord.MeetingLocationID).Length, "The list drops the deleted meeting location.")
        Assert.AreEqual(0, Main.Data.MeetingLocationGet(oRecord.MeetingLocationID).MeetingLocation.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub MeetingLocationEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = ClientSession.UniqueName("Meeting Location")
        Dim ds As New M2Common.DB
        Dim oNew = ds.MeetingLocation.NewMeetingLocationRow
        oNew.MeetingLocationName = sExisting
        ds.MeetingLocation.AddMeetingLocationRow(oNew)
        ' Saves a location under this name first, so the duplicate check has an existing name to
        ' find.
        Main.Data.MeetingLocationUpdate(ds)
        Main.App.OpenMeetingLocation(0)
        Dim frm = ClientSession.OpenedForm(Of frmMeetingLocation)()
        ' First OK with the name left empty.
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtMeetingLocationName, "Required Field")

        frm.txtMeetingLocationName.Text = sExisting
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtMeetingLocationName, "A Meeting Location with this name already exists.")
    End Sub

    <Test>
    Public Sub NewMeetingTypeFromTheListIsSavedOnTheServer()
        Main.App.OpenMeetingTypeList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingTypeList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingTypeNew")
        Dim frm = ClientSession.OpenedForm(Of frmMeetingType)()
        Dim sName = ClientSession.UniqueName("Meeting Type")
        frm.txtMeetingTypeName.Text = sName
        ' A meeting group is set along with the name; the saved record is then checked for both.
        frm.cboMeetingGroupID.SelectedValue = MeetingGroupID()
        frm.chkPublicMeeting.Checked = True
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        CollectionAssert.IsEmpty(moMessages)
        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor.")
        Dim oListed = frmList.dsMain.MeetingType.Select("MeetingTypeName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved meeting type.")
        Dim oSaved = Main.Data.MeetingTypeGet(CInt(oListed(0)("MeetingTypeID"))).MeetingType(0)
        Assert.AreEqual(MeetingGroupID(), oSaved.MeetingGroupID)
        Assert.IsTrue(oSaved.PublicMeeting)
    End Sub

    <Test>
    Public Sub MeetingTypeListOpensAndDeletesAMeetingType()
        Dim ds As New M2Common.DB
        Dim sName = ClientSession.UniqueName("Meeting Type")
        Dim oNew = ds.MeetingType.NewMeetingTypeRow
        oNew.MeetingTypeName = sName
        oNew.MeetingGroupID = MeetingGroupID()
        ds.MeetingType.AddMeetingTypeRow(oNew)
        ' The saved type comes back with its server ID for the select and delete steps.
        Dim oRecord = Main.Data.MeetingTypeUpdate(ds).MeetingType(0)
        Main.App.OpenMeetingTypeList()
        Dim frmList = ClientSession.OpenedForm(Of frmMeetingTypeList)()

        ClientSession.SelectRow(frmList.gridMain, "MeetingTypeID", oRecord.MeetingTypeID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingTypeEdit")
        Assert.AreEqual(sName, ClientSession.OpenedForm(Of frmMeetingType)().txtMeetingTypeName.Text, "Edit opens the selected meeting type.")
        ClientSession.SelectRow(frmList.gridMain, "MeetingTypeID", oRecord.MeetingTypeID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MeetingTypeDelete")

        StringAssert.StartsWith("Confirm Deletion: ", moMessages.Single)
        Assert.AreEqual(0, frmList.dsMain.MeetingType.Select("MeetingTypeID = " & oRecord.MeetingTypeID).Length, "The list drops the deleted meeting type.")
        Assert.AreEqual(0, Main.Data.MeetingTypeGet(oRecord.MeetingTypeID).MeetingType.Count, "The server no longer has it.")
    End Sub

    <Test>
    Public Sub MeetingTypeEditorRefusesAnEmptyOrDuplicateName()
        Dim sExisting = ClientSession.UniqueName("Meeting Type")
        Dim ds As New M2Common.DB
        Dim oNew = ds.MeetingType.NewMeetingTypeRow
        oNew.MeetingTypeName = sExisting
        oNew.MeetingGroupID = MeetingGroupID()
        ds.MeetingType.AddMeetingTypeRow(oNew)
        ' The existing type is stored first so the second OK below meets a duplicate.
        Main.Data.MeetingTypeUpdate(ds)
        Main.App.OpenMeetingType(0)
        Dim frm = ClientSession.OpenedForm(Of frmMeetingType)()
        ' The group is filled first, leaving the name as the only empty field the refusal can be
        ' about.
        frm.cboMeetingGroupID.SelectedValue = MeetingGroupID()
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtMeetingTypeName, "Required Field")

        ' The same name as the saved type, so the refusal must come from the duplicate check, not
        ' the required-field check.
        frm.txtMeetingTypeName.Text = sExisting
        frm.cmdOK.PerformClick()
        ClientSession.AssertRefused(frm, frm.txtMeetingTypeName, "A Meeting Type with this name already exists.")
    End Sub

End Class
