' Tests the media editors and lists end to end through ClientSession, which drives the real forms
' against a test server. Each test either saves a record through a form and reads it back from
' Main.Data, or saves a record through Main.Data and checks that a form shows it. Each test first
' has every message box answered OK and keeps the box texts for its failure messages. Names,
' titles and URLs carry a fresh Guid, so rows from other tests on the same server never match. The
' private helpers at the end prepare server rows and point media uploads at the server's storage.
Imports NUnit.Framework

''' <summary>
''' The media forms (Lists > Media, Media Events, Media Event Types, Media Encoders, Media Routing,
''' Taiden Configurations, Content Files; Tools > Media Upload; a recording's transcript) against the
''' stand-in server (ClientSession): each is opened as its command opens it, a record is saved and a
''' fresh request to the server reads it back; then the rules the forms check. Needs a display (Xvfb)
''' and the stand-in server.
''' </summary>
<TestFixture>
Public Class MediaFormsTests
    Inherits ClientSessionFixture

    <Test>
    Public Sub NewMediaEventTypeFromTheListIsSaved()
        ' Every message box is answered OK, so a failing save cannot block the test; the texts it
        ' collects are joined into the assertion messages so the box that appeared explains the
        ' failure.
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenMediaEventTypeList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEventTypeList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEventTypeNew")
        Dim frm = ClientSession.OpenedForm(Of frmMediaEventType)()
        ' The Guid's "N" form is 32 hex digits with no quote, so the name can sit inside the
        ' Select filter below without escaping, and Single finds exactly this row.
        Dim sName = "Hearing " & Guid.NewGuid.ToString("N")
        frm.txtMediaEventTypeName.Text = sName
        frm.txtPluralName.Text = sName & "s"
        frm.txtDateFormat.Text = "MMMM d, yyyy"
        frm.cmdOK.PerformClick()
        ' Pumping messages lets the editor finish closing before IsDisposed is checked; a failed
        ' save leaves the form open and ClientSession.Errors adds its field errors to the message.
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        ' The list's own dataset is checked as well as the server, so a save that the list does
        ' not pick up also fails the test.
        Dim oListed = frmList.dsMain.MediaEventType.Select("MediaEventTypeName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved type.")
        Dim oSaved = Main.Data.MediaEventTypeGet().MediaEventType.Single(Function(r) r.MediaEventTypeName = sName)
        Assert.AreEqual(sName & "s", oSaved.PluralName)
        Assert.AreEqual("MMMM d, yyyy", oSaved.DateFormat)
    End Sub

    <Test>
    Public Sub NewMediaEventFromTheListIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' A type is saved first so the event's type combo has a value to select.
        Dim iTypeID = SavedMediaEventTypeID()
        Main.App.OpenMediaEventList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEventList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEventNew")
        Dim frm = ClientSession.OpenedForm(Of frmMediaEvent)()
        Dim sTitle = "Town hall " & Guid.NewGuid.ToString("N")
        frm.cboMediaEventTypeID.SelectedValue = iTypeID
        frm.txtTitle.Text = sTitle
        frm.txtEventDate.Text = "3/4/2026 6:00 PM" ' typed: saved before the box is left
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Dim oListed = frmList.dsMain.MediaEvent.Select("Title = '" & sTitle & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved event.")
        Dim oSaved = Main.Data.MediaEventGet().MediaEvent.Single(Function(r) r.Title = sTitle)
        ' The typed "6:00 PM" must come back as hour 18 on the fourth of March.
        Assert.AreEqual(New Date(2026, 3, 4, 18, 0, 0), oSaved.EventDate)
    End Sub

    <Test>
    Public Sub SavedMediaEventOpensFromTheList()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oEvent = ds.MediaEvent.NewMediaEventRow
        oEvent.MediaEventTypeID = SavedMediaEventTypeID()
        oEvent.Title = "Town hall " & Guid.NewGuid.ToString("N")
        oEvent.EventDate = New Date(2026, 3, 4, 18, 0, 0)
        ds.MediaEvent.AddMediaEventRow(oEvent)
        ' The ID is read from the row the update returns, as the new row in ds has no server ID.
        Dim iEventID = Main.Data.MediaEventUpdate(ds).MediaEvent(0).MediaEventID

        ' Opened through the main toolbar command rather than Main.App, so that command path is
        ' covered too.
        ClientSession.ClickMainTool("ListsMediaEvents")
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEventList)()
        ' The row is picked by its key before Edit, since the Edit tool acts on the selected grid
        ' row.
        ClientSession.SelectRow(frmList.gridMain, "MediaEventID", iEventID)
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEventEdit")

        Assert.AreEqual(oEvent.Title, ClientSession.OpenedForm(Of frmMediaEvent)().txtTitle.Text, "The event opens in its editor. " & String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub NewTaidenConfigurationFromTheListIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenTaidenConfigList()
        Dim frmList = ClientSession.OpenedForm(Of frmTaidenConfigList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "TaidenConfigNew")
        Dim frm = ClientSession.OpenedForm(Of frmTaidenConfig)()
        Dim sName = "Chamber " & Guid.NewGuid.ToString("N")
        frm.txtTaidenConfigName.Text = sName
        frm.txtHostName.Text = "127.0.0.1"
        frm.chkUseTimer.Checked = True
        frm.txtTimerLength.Text = "180"
        frm.txtTimerPrompt.Text = "30"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Dim oListed = frmList.dsMain.TaidenConfig.Select("TaidenConfigName = '" & sName & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved configuration.")
        ' Select returns plain DataRows, so the ID is read by column name and converted before it
        ' goes to TaidenConfigGet.
        Dim oSaved = Main.Data.TaidenConfigGet(CInt(oListed(0)("TaidenConfigID"))).TaidenConfig(0)
        Assert.AreEqual("127.0.0.1", oSaved.HostName)
        Assert.IsTrue(oSaved.UseTimer)
        Assert.AreEqual(180, CInt(oSaved.TimerLength))
        Assert.AreEqual(30, CInt(oSaved.TimerPrompt))
    End Sub

    <Test>
    Public Sub TaidenConfigurationRefusesAPromptThatComesAfterTheTimerRunsOut()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' Opened on its own with an ID of 0, so the rule is checked on the editor without a list
        ' behind it.
        Main.App.OpenTaidenConfig(0)
        Dim frm = ClientSession.OpenedForm(Of frmTaidenConfig)()
        frm.txtTaidenConfigName.Text = "Chamber " & Guid.NewGuid.ToString("N")
        frm.chkUseTimer.Checked = True
        frm.txtTimerLength.Text = "30"
        ' A 60 prompt against a 30 timer length puts the prompt after the timer ends, which the
        ' editor must refuse.
        frm.txtTimerPrompt.Text = "60"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        ' A refused save keeps the editor open and puts the reason on the field's ErrorProvider.
        Assert.IsFalse(frm.IsDisposed, "The configuration is not saved.")
        Assert.AreEqual("The prompt must come before the timer runs out.", frm.ErrorProvider.GetError(frm.txtTimerPrompt))
    End Sub

    <Test>
    Public Sub MediaEventTypeRefusesADuplicateNameAndABadDateFormat()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' The taken name is read from Main.Data.Cache, so the test relies on the cache already
        ' holding the type just saved.
        Dim sTaken = Main.Data.Cache.MediaEventType.FindByMediaEventTypeID(SavedMediaEventTypeID()).MediaEventTypeName
        Main.App.OpenMediaEventType(0)
        Dim frm = ClientSession.OpenedForm(Of frmMediaEventType)()
        frm.txtMediaEventTypeName.Text = sTaken
        ' A lone "%" is not a usable date format string.
        frm.txtDateFormat.Text = "%"
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsFalse(frm.IsDisposed, "The type is not saved.")
        Assert.AreEqual("A Media Event Type with this name already exists.", frm.ErrorProvider.GetError(frm.txtMediaEventTypeName))
        ' Both errors are expected after one OK, so the editor must report every bad field, not
        ' just the first.
        Assert.AreEqual("The date format is not valid.", frm.ErrorProvider.GetError(frm.txtDateFormat))
    End Sub

    <Test>
    Public Sub MediaRouteWithoutSubnetIsRefused()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenMediaVaultRouting()
        Dim frm = ClientSession.OpenedForm(Of frmMediaVaultRouting)()
        ClientSession.ClickTool(frm, frm.tbForm, "RoutingNew")
        Dim sURL = "http://127.0.0.1/media/" & Guid.NewGuid.ToString("N")
        ' RoutingNew adds a row to the form's dataset; Last() is that row, given a unique URL so
        ' it can be looked for on the server.
        frm.dsMain.MediaRouting.Last().MediaURL = sURL
        ' Clicking RoutingEdit is what sends the route to the server; with no Subnet, a box
        ' starting "Media Routing" is expected and nothing saved.
        ClientSession.ClickTool(frm, frm.tbForm, "RoutingEdit")

        Assert.IsTrue(oBoxes.Any(Function(s) s.StartsWith("Media Routing")), "The route's problem is shown. " & String.Join(" | ", oBoxes))
        ' IsMediaURLNull is tested first because a typed row's property throws when the column is
        ' null.
        Assert.IsFalse(Main.Data.MediaRoutingGet().MediaRouting.Any(Function(r) Not r.IsMediaURLNull AndAlso r.MediaURL = sURL), "The route is not saved.")
    End Sub

    <Test>
    Public Sub NewMediaRouteIsSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenMediaVaultRouting()
        Dim frm = ClientSession.OpenedForm(Of frmMediaVaultRouting)()
        ClientSession.ClickTool(frm, frm.tbForm, "RoutingNew")
        Dim oRoute = frm.dsMain.MediaRouting.Last()
        Dim sURL = "http://127.0.0.1/media/" & Guid.NewGuid.ToString("N")
        ' With Subnet and Mask filled the same click must save the route; the URL identifies it
        ' and the Subnet is checked back.
        oRoute.Subnet = "10.1.0.0"
        oRoute.Mask = "255.255.0.0"
        oRoute.MediaURL = sURL
        ClientSession.ClickTool(frm, frm.tbForm, "RoutingEdit")

        Dim oSaved = Main.Data.MediaRoutingGet().MediaRouting.Where(Function(r) Not r.IsMediaURLNull AndAlso r.MediaURL = sURL).ToArray()
        Assert.AreEqual(1, oSaved.Length, "The route is saved. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("10.1.0.0", oSaved(0).Subnet)
    End Sub

    <Test>
    Public Sub NewContentFileFromTheListIsSavedWithItsFile()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Main.App.OpenContentFileList()
        Dim frmList = ClientSession.OpenedForm(Of frmContentFileList)()
        ClientSession.ClickTool(frmList, frmList.tbForm, "ContentFileNew")
        Dim frm = ClientSession.OpenedForm(Of frmContentFile)()
        Dim sTitle = "Board logo " & Guid.NewGuid.ToString("N")
        frm.txtContentFileTitle.Text = sTitle
        ' The first content file type in the cache is taken, so the test needs at least one type
        ' on the server.
        frm.cboContentFileType.SelectedValue = Main.Data.Cache.ContentFileType(0).ContentFileTypeID
        ' The file dialog's answer is queued before the link is clicked, so the browse picks the
        ' temporary picture without user input.
        ClientSession.OnFileDialog(ClientSession.TempPicture())
        ClientSession.ClickLink(frm.lnkBoardLogoBrowse)
        frm.cmdOK.PerformClick()
        ClientSession.DoEvents()

        Assert.IsTrue(frm.IsDisposed, "OK saves and closes the editor. " & String.Join(" | ", oBoxes) & ClientSession.Errors(frm))
        Dim oListed = frmList.dsMain.ContentFile.Select("ContentFileTitle = '" & sTitle & "'")
        Assert.AreEqual(1, oListed.Length, "The list shows the saved file.")
        Dim oSaved = Main.Data.ContentFileGet(CInt(oListed(0)("ContentFileID"))).ContentFile(0)
        ' The saved format is expected to be png, the format of the temporary picture.
        Assert.AreEqual("png", oSaved.FileFormat)
    End Sub

    <Test>
    Public Sub MediaEncoderListShowsTheEncodersAndDeletesOne()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oEncoder = ds.MediaEncoder.NewMediaEncoderRow
        oEncoder.MediaEncoderName = "Encoder " & Guid.NewGuid.ToString("N")
        ds.MediaEncoder.AddMediaEncoderRow(oEncoder)
        Dim iEncoderID = Main.Data.MediaEncoderUpdate(ds).MediaEncoder(0).MediaEncoderID

        Main.App.OpenMediaEncoderList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaEncoderList)()
        ' Grid_FindRow takes the key as a string and returns Nothing when no row matches, which
        ' the next assertion turns into "not listed".
        frmList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frmList.gridMain, "MediaEncoderID", CStr(iEncoderID))
        Assert.IsNotNull(frmList.gridMain.ActiveRow, "The list shows the saved encoder.")
        ' Delete acts on the active grid row set above.
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEncoderDelete")

        Assert.IsFalse(Main.Data.MediaEncoderGet().MediaEncoder.Any(Function(r) r.MediaEncoderID = iEncoderID), "The encoder is deleted on the server. " & String.Join(" | ", oBoxes))
        ' The list's dataset must drop the row too, not only the server.
        Assert.AreEqual(0, frmList.dsMain.MediaEncoder.Select("MediaEncoderID = " & iEncoderID).Length, "The list no longer shows it.")
    End Sub

    <Test>
    Public Sub TranscriptUploadedForARecordingIsImported()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        Dim ds As New M2Common.DB
        Dim oMedia = ds.Media.NewMediaRow
        ' The recording is tied to the first cached meeting and marked Uploaded, the state in
        ' which the list offers a transcript upload.
        oMedia.MeetingID = Main.Data.Cache.Meeting(0).MeetingID
        oMedia.MediaStatusID = CByte(M2Common.MediaStatus.Uploaded)
        oMedia.Started = Now
        oMedia.Created = Now
        ds.Media.AddMediaRow(oMedia)
        Main.Data.MediaUpdate(ds)

        Main.App.OpenMediaList()
        Dim frmList = ClientSession.OpenedForm(Of frmMediaList)()
        ' The largest MediaID is taken as the recording just saved, which relies on the server
        ' giving new rows larger IDs.
        Dim iMediaID = CInt(frmList.dsMain.Media.Compute("MAX(MediaID)", Nothing))
        frmList.gridMain.ActiveRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frmList.gridMain, "MediaID", CStr(iMediaID))
        Dim sLine = "Call to order " & Guid.NewGuid.ToString("N")
        ' The handler is registered before the click, so it is in place when the transcript upload
        ' form is shown, and fills and confirms it without user input.
        ClientSession.OnShown(Of frmTranscriptUpload)(Sub(frm)
                                                          frm.txtFile.Text = ClientSession.TempFile(".txt", sLine)
                                                          frm.cmdOK.PerformClick()
                                                      End Sub)
        ' MediaEdit on an uploaded recording opens the transcript upload handled above.
        ClientSession.ClickTool(frmList, frmList.tbForm, "MediaEdit")

        ' The recording is read back fresh from the server and its transcript lines searched for
        ' the unique text written to the file.
        Dim dsSaved = Main.Data.MediaGet(iMediaID, 0, 0, True)
        Assert.IsTrue(dsSaved.TranscriptLine.Any(Function(r) Not r.IsTextNull AndAlso r.Text.Contains(sLine)), "The transcript's line is saved. " & String.Join(" | ", oBoxes))
    End Sub

    <Test>
    Public Sub RecordingUploadedFromToolsMediaUploadIsStoredAndSaved()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        ' Storage must point at the test server before the upload form sends anything.
        UseLocalMediaStorage()
        Dim iMeetingID = Main.Data.Cache.Meeting(0).MeetingID
        Dim sText = "recording " & Guid.NewGuid.ToString("N")
        ' The file's unique text is compared with the download below to prove the stored bytes are
        ' this file's.
        Dim sFile = ClientSession.TempFile(".mp4", sText)
        ClientSession.OnShown(Of frmMediaUpload)(Sub(frm)
                                                     frm.txtFile.Text = sFile
                                                     frm.cboMeetingID.SelectedValue = iMeetingID
                                                     frm.cmdOK.PerformClick()
                                                 End Sub)
        Main.App.OpenMediaUpload()

        ' The stored URL is expected to end with "/" and the file's name, which is how the saved
        ' row is told apart from other recordings of the meeting.
        Dim oSaved = Main.Data.MediaGet(0, iMeetingID, 0, False).Media.Where(Function(r) Not r.IsMediaURLNull AndAlso r.MediaURL.EndsWith("/" & IO.Path.GetFileName(sFile))).ToArray()
        Assert.AreEqual(1, oSaved.Length, "The recording is saved for the meeting. " & String.Join(" | ", oBoxes))
        Assert.AreEqual("mp4", oSaved(0).FileFormat)
        Using oClient As New Net.WebClient
            ' Downloading the saved URL reads the object back from the server's storage route.
            Assert.AreEqual(sText, oClient.DownloadString(oSaved(0).MediaURL), "The file is in the storage.")
        End Using
    End Sub

    <Test>
    Public Sub RecordingUploadedInANewSessionIsStoredUnderAServersMediaEvent()
        Dim oBoxes = ClientSession.AnswerMessageBoxes(DialogResult.OK)
        UseLocalMediaStorage()
        ' The event is saved on the server before disconnecting, so the new session can only know
        ' it from the server.
        Dim iEventID = SavedMediaEvent().MediaEventID
        ClientSession.ClickMainTool("FileDisconnect")
        ' A fresh connection drops what the earlier session held, so the upload form must load its
        ' event list from the server.
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")
        Dim sFile = ClientSession.TempFile(".mp4", "recording " & Guid.NewGuid.ToString("N"))
        Dim iListed As Integer
        ClientSession.OnShown(Of frmMediaUpload)(Sub(frm)
                                                     ' The count is read inside the handler, while the
                                                     ' form and its combo still exist.
                                                     iListed = frm.cboMediaEventID.Items.Count
                                                     frm.txtFile.Text = sFile
                                                     frm.cboMediaEventID.SelectedValue = iEventID
                                                     frm.cmdOK.PerformClick()
                                                     ' The form is closed if OK left it open, so a
                                                     ' refused upload cannot leave the test waiting on
                                                     ' it.
                                                     If Not frm.IsDisposed Then frm.Close()
                                                 End Sub)
        ClientSession.ClickMainTool("ToolsMediaUpload")

        ' At least one event must be listed, which checks that the new session loaded them.
        Assert.Greater(iListed, 0, "The upload lists the server's media events. " & String.Join(" | ", oBoxes))
        Dim oSaved = Main.Data.MediaGet(0, 0, 0, False).Media.Where(Function(r) Not r.IsMediaURLNull AndAlso r.MediaURL.EndsWith("/" & IO.Path.GetFileName(sFile))).ToArray()
        Assert.AreEqual(1, oSaved.Length, "The recording is saved. " & String.Join(" | ", oBoxes))
        ' The recording must carry the chosen event's ID, not just exist.
        Assert.AreEqual(iEventID, oSaved(0).MediaEventID, "It is filed under the event.")
    End Sub

    <Test>
    Public Sub MediaAndTaidenConfigListsOfANewSessionShowTheServersRows()
        Dim oEvent = SavedMediaEvent()
        Dim ds As New M2Common.DB
        Dim oMedia = ds.Media.NewMediaRow
        oMedia.MediaEventID = oEvent.MediaEventID
        oMedia.MediaStatusID = CByte(M2Common.MediaStatus.Uploaded)
        oMedia.Started = Now
        oMedia.Created = Now
        ds.Media.AddMediaRow(oMedia)
        ' The recording is filed under an event rather than a meeting, so the list must resolve
        ' the event's title.
        Dim iMediaID = Main.Data.MediaUpdate(ds).Media(0).MediaID
        Dim dsConfig As New M2Common.DB
        Dim oConfig = dsConfig.TaidenConfig.NewTaidenConfigRow
        oConfig.TaidenConfigName = ClientSession.UniqueName("Chamber")
        oConfig.HostName = "127.0.0.1"
        dsConfig.TaidenConfig.AddTaidenConfigRow(oConfig)
        Dim iConfigID = Main.Data.TaidenConfigUpdate(dsConfig).TaidenConfig(0).TaidenConfigID
        ClientSession.ClickMainTool("FileDisconnect")
        ' Reconnecting here means both lists below are filled from the server, not from rows the
        ' earlier session saved.
        Main.App.ConnectTo(False, ClientSession.Server, "master", 100000, "admin", "admin")

        ClientSession.ClickMainTool("ListsMedia")
        Dim frmMedia = ClientSession.OpenedForm(Of frmMediaList)()
        Dim oRow = MTCUtil.InfragisticsUtil.Grid_FindRow(frmMedia.gridMain, "MediaID", CStr(iMediaID))
        Assert.IsNotNull(oRow, "Lists > Media shows the server's recording.")
        ' The MediaEventID column must show the event's title text, not its number.
        Assert.AreEqual(oEvent.Title, oRow.Cells("MediaEventID").Text, "It names its event.")
        ClientSession.ClickMainTool("ListsTaidenConfigs")
        Assert.IsNotNull(ClientSession.OpenedForm(Of frmTaidenConfigList)().dsMain.TaidenConfig.FindByTaidenConfigID(iConfigID), "Lists > Taiden Configs shows the server's configuration.")
    End Sub

    ''' <summary>
    ''' Points the program's media upload settings at the stand-in server's storage (its /s3/ route),
    ''' as the program's configuration file would.
    ''' </summary>
    Private Sub UseLocalMediaStorage()
        Dim oSettings = Configuration.ConfigurationManager.AppSettings
        ' AppSettings is read-only; clearing the NameObjectCollectionBase IsReadOnly flag by
        ' reflection lets Set change values in the running process, where code that reads
        ' AppSettings later sees them.
        GetType(Collections.Specialized.NameObjectCollectionBase).GetProperty("IsReadOnly", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(oSettings, False)
        ' The service URL is built from the server's address plus its /s3 route, with "media" as
        ' the bucket the uploads go to.
        oSettings.Set("MediaUploadServiceURL", "http://" & ClientSession.Server & "/s3")
        oSettings.Set("MediaUploadBucket", "media")
    End Sub

    ''' <summary>A media event saved on the server (made here through the data layer).</summary>
    Private Function SavedMediaEvent() As M2Common.DB_1_0.MediaEventRow
        Dim ds As New M2Common.DB
        Dim oEvent = ds.MediaEvent.NewMediaEventRow
        ' No type is set; the event only needs a unique title and a date.
        oEvent.Title = ClientSession.UniqueName("Event")
        oEvent.EventDate = Now
        ds.MediaEvent.AddMediaEventRow(oEvent)
        ' The returned row carries the ID the server assigned, which callers use to select or
        ' check the event.
        Return Main.Data.MediaEventUpdate(ds).MediaEvent(0)
    End Function

    ''' <summary>A media event type saved on the server (made here through the data layer).</summary>
    Private Function SavedMediaEventTypeID() As Short
        Dim ds As New M2Common.DB
        Dim oRow = ds.MediaEventType.NewMediaEventTypeRow
        ' The ID set here is not what callers get; they read it from the row the update returns.
        oRow.MediaEventTypeID = -1
        oRow.MediaEventTypeName = "Type " & Guid.NewGuid.ToString("N")
        ds.MediaEventType.AddMediaEventTypeRow(oRow)
        Return Main.Data.MediaEventTypeUpdate(ds).MediaEventType(0).MediaEventTypeID
    End Function

End Class
