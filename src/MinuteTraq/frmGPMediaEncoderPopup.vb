' Runs a popup that connects to an encoder's platform host, lists its events in a dropdown, and
' starts or stops the chosen event. Each long operation runs on a BackgroundWorker. Its DoWork
' method posts ProgressState objects to OnWorkerProgress for the labels. Its completion handler
' detaches the handlers and then either reloads the fields or closes the form. Starting links the
' event to a meeting record, marks that meeting's media live and opens the stream; stopping
' publishes the media, stores the archive URL and clip id, and pushes agenda items back. The data
' client must exist, via ConnectGPClient, before any call goes through it.
Option Compare Text

Imports System.ComponentModel
Imports Tallerio.MediaManager.SDK
Imports TallerioPlatformClient
Imports TallerioPlatformClient.DTO.MeetingServer
Imports MinuteTraqMisc.Enums
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MediaModels
Imports ElteVia.RemoteClient
Imports ElteVia.Models.PresentationModels.GeneralModels
Imports ElteVia.Models.PresentationModels.TallerioModels

Public Class frmGPMediaEncoderPopup
   Inherits MinuteTraq.GarnoDor.Controls.Form


   ''' <summary>
   ''' Built anew on each SendRemoteCommand call rather than in the constructor.
   ''' </summary>
   Private mEncoderService As EncoderPresentationServiceRemote
   Private moGPIntegration As TallerioIntegrationPresentationServiceRemote
   Private moGPMedia As MediaPresentationServiceRemote

   ''' <summary>
   ''' The camera the popup is for; when it is Nothing, the name falls back to "Encoder" in the
   ''' title and "" in messages.
   ''' </summary>
   Private moRecord As CameraData
   ''' <summary>
   ''' The caller's event UID: it preselects the dropdown and is the key RefreshButtons uses to
   ''' query status; a stop clears it.
   ''' </summary>
   Private msInitialDesiredEventUID As String

   ''' <summary>
   ''' Created lazily by ConnectGPClient and reused for every encoder call.
   ''' </summary>
   Private moGPDClient As GPDataClient
   Private moGPMSClient As GPMeetingServiceClient
   ''' <summary>
   ''' Set by cboEvent_SelectionChanged and cleared at the end of a stop; Start is enabled only
   ''' while it is set.
   ''' </summary>
   Private moChosenEvent As EventData
   ''' <summary>
   ''' Events from the encoder keyed by UID; DoOpenRecordWork fills it and LoadFields binds it to
   ''' the dropdown.
   ''' </summary>
   Private moEventList As New Dictionary(Of String, EventData)
   ''' <summary>
   ''' Its first entry is what LastLoadedEvent, LoadFields and OnLoadWorkerComplete treat as the
   ''' current event.
   ''' </summary>
   Private moLoadedEventList As New Dictionary(Of String, GPMeetingListItem)
   ''' <summary>
   ''' Nothing means no status came back, which RefreshButtons treats like an idle encoder.
   ''' </summary>
   Private moLastEncoderStatus As GPEncoderStatus
   Dim mdLastConnectAttempt As DateTime? = Nothing

   Private Const CUserFriendlyDateTimeFormat As String = "MM/dd/yyyy hh:mm tt"

   ''' <summary>
   ''' Only stores the camera and desired event; no connection is made until the form loads.
   ''' </summary>
   Public Sub New(ByVal cam As CameraData, ByVal desiredEventUID As String)
      ' This call is required by the designer.
      InitializeComponent()

      ' The lambda lets each proxy read the app's connection state whenever it evaluates it,
      ' rather than a value fixed now.
      moGPIntegration = New TallerioIntegrationPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
      moGPMedia = New MediaPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
      moRecord = cam
      msInitialDesiredEventUID = desiredEventUID
      ' Add any initialization after the InitializeComponent() call.

   End Sub

   ''' <summary>
   ''' Returns the first loaded entry (the event chosen or started), or Nothing when the list is
   ''' empty.
   ''' </summary>
   Public ReadOnly Property LastLoadedEvent As GPMeetingListItem
      Get
         If moLoadedEventList.Any Then
            Return moLoadedEventList.First.Value
         End If
         Return Nothing
      End Get
   End Property

   Public ReadOnly Property LastEncoderStatus As GPEncoderStatus
      Get
         Return moLastEncoderStatus
      End Get
   End Property


   ''' <summary>
   ''' Disables input and runs DoOpenRecordWork off the UI thread; OnLoadWorkerComplete re-enables
   ''' input when it finishes, whether or not the work failed.
   ''' </summary>
   Public Sub OpenRecordInBackground()
      ToggleAllInputControlsEnable(Me, False)

      Dim loadWorker As New BackgroundWorker
      loadWorker.WorkerReportsProgress = True
      AddHandler loadWorker.DoWork, AddressOf DoOpenRecordWork
      AddHandler loadWorker.ProgressChanged, AddressOf OnWorkerProgress
      AddHandler loadWorker.RunWorkerCompleted, AddressOf OnLoadWorkerComplete
      loadWorker.RunWorkerAsync()

   End Sub

   ''' <summary>
   ''' Runs on the worker thread: connects the data client, copies every event into moEventList,
   ''' then shows the close box again through Invoke, since the form can't be touched directly from
   ''' here.
   ''' </summary>
   Sub DoOpenRecordWork(ByVal sender As Object, ByVal evArgs As System.ComponentModel.DoWorkEventArgs)
      Dim CamName = If(moRecord Is Nothing, "", moRecord.Name)
      Dim CamIP = If(moRecord Is Nothing, "", moRecord.InternalIP)
      Dim progMessage = String.Format("Establishing a connection to {0}", CamName)

      Dim senderW = DirectCast(sender, BackgroundWorker)
      Try
         mdLastConnectAttempt = DateTime.Now
         SendProgressToWorker(senderW, progMessage)

         ConnectGPClient()

         progMessage = "Loading the encoder's meeting list"
         SendProgressToWorker(senderW, progMessage)


         Dim allEvts = moGPDClient.GetAllEvents
         For Each evt In allEvts
            ' A repeated UID makes Add throw, which is reported and rethrown like any other
            ' failure.
            moEventList.Add(evt.UID, evt)
         Next

         Me.Invoke(New Action(Sub() Me.ControlBox = True))
         progMessage = "Checking encoder's status"

         SendProgressToWorker(senderW, progMessage)

      Catch ex As Exception
         ' progMessage holds the step that was running, e.g. "Error while loading the encoder's
         ' meeting list : <message>". Rethrowing puts the exception into the completion args.
         SendVerboseToWorker(senderW, "Error loading encoder info", "Error while " & progMessage.ToLower & " : " & ex.Message, ex)
         Throw
      End Try
   End Sub

   ''' <summary>
   ''' Disables input and runs DoStartEncoderWork off the UI thread; OnStartWorkerComplete decides
   ''' whether the popup stays open.
   ''' </summary>
   Private Sub StartEncoderInBackground()
      ToggleAllInputControlsEnable(Me, False)

      Dim loadWorker As New BackgroundWorker
      loadWorker.WorkerReportsProgress = True
      AddHandler loadWorker.DoWork, AddressOf DoStartEncoderWork
      AddHandler loadWorker.ProgressChanged, AddressOf OnWorkerProgress
      AddHandler loadWorker.RunWorkerCompleted, AddressOf OnStartWorkerComplete
      loadWorker.RunWorkerAsync()

   End Sub

   ''' <summary>
   ''' Live stream address from the last successful start; it is mirrored into frmMain.StreamURL and
   ''' cleared on stop.
   ''' </summary>
   Private streamURL As String
   ''' <summary>
   ''' Starts the chosen event and records the result: the meeting gets the clip UID, its media goes
   ''' live with the event stream URL, and the event becomes the loaded one. The encoder status is
   ''' then refreshed and the stream opens in the main form's side-bar viewer.
   ''' </summary>
   Public Sub DoStartEncoderWork(ByVal sender As Object, ByVal evArgs As System.ComponentModel.DoWorkEventArgs)
      Dim progMessage = "Sending event data to encoder "
      Dim senderW = DirectCast(sender, BackgroundWorker)
      ' A validation failure is kept here and raised after the Try block, so the Catch does not
      ' report it a second time but the completion handler still sees an error.
      Dim workerError As String = Nothing
      Try
         ' Hides the close box during the start; it comes back on failure, and the form closes on
         ' success.
         Me.Invoke(New Action(Sub() Me.ControlBox = False))
         If moGPDClient Is Nothing Then

         ElseIf moChosenEvent Is Nothing Then
            workerError = "No event was chosen to start"
            SendVerboseToWorker(senderW, "Error starting encoder", workerError, Nothing)
         Else
            'MAX - 2210 - Call to store GP IDs

            Dim TallerioSync = moGPIntegration.GetMeetingByRemoteEventId(moChosenEvent.ID)
            ' The event must already be linked to a meeting record by its remote ID, since the
            ' clip and media are stored against that meeting.
            If TallerioSync Is Nothing Then
               workerError = "Not a valid meeting"
               SendVerboseToWorker(senderW, "Error starting encoder", workerError, Nothing)
            Else

               Dim response = moGPDClient.StartEventAPI(moChosenEvent.UID)
               If response IsNot Nothing AndAlso response.streamUrl IsNot Nothing Then
                  ' e.g. a stream URL ending "?id=5" becomes "?id=5&autostart=1".
                  streamURL = response.streamUrl & "&autostart=1"
                  Dim notreq = moGPDClient.GetEventByGUIDAPI(moChosenEvent.UID)
                  ' Stores the clip UID from the start response on the meeting, alongside its
                  ' remote event ID and GUID.
                  moGPIntegration.UpdateMeeting(New MeetingSyncUpdateModel() With {.MeetingID = TallerioSync.MeetingID, .GPEventRemoteID = TallerioSync.EventSyncDetails.GPRemoteID, .GUID = moChosenEvent.UID, .RemoteClipUId =
                                                                                 response.clipUid})


                  ' Reuses the meeting's recording media when it has one, otherwise creates media
                  ' tied to the meeting and published now; either way it is marked live and
                  ' pointed at the event stream URL.
                  Dim med = moGPMedia.GetRecordingView(TallerioSync.MeetingID)

                  If med Is Nothing Then
                     Dim result = moGPMedia.CreateMedia(New ElteVia.PresentationModels.MediaModels.MediaCreateView() With {
                                                        .MeetingOrEvent = New MinuteTraqMisc.LookupModels.TypedLookup(TallerioSync.MeetingID, M2Table.Meeting),
                                                        .PublishDate = Date.Now})

                     moGPMedia.UpdateStatus(result.ID, MediaStatus.LiveStrmOK)
                     moGPMedia.SetMediaArchiveURL(result.ID, response.eventStreamUrl)
                  Else
                     moGPMedia.UpdateStatus(med.ID, MediaStatus.LiveStrmOK)
                     moGPMedia.SetMediaArchiveURL(med.ID, response.eventStreamUrl)
                  End If

                  ' The started event is stored as a small XML item so LastLoadedEvent and
                  ' LoadFields show it as current.
                  Dim elmt = New XElement("chosenEvent")
                  elmt.SetAttributeValue("ID", moChosenEvent.UID)
                  elmt.SetAttributeValue("Name", moChosenEvent.Name)
                  If moLoadedEventList.ContainsKey(moChosenEvent.UID) Then
                     moLoadedEventList(moChosenEvent.UID) = New GPMeetingListItem(elmt)
                  Else
                     moLoadedEventList.Add(moChosenEvent.UID, New GPMeetingListItem(elmt))
                  End If

                  moLastEncoderStatus = moGPDClient.GetEncoderStatusAPI(moChosenEvent.UID)
                  mdLastConnectAttempt = DateTime.Now

                  frmMain.StreamURL = streamURL


                  ' The viewer belongs to the main form, so the call is marshalled onto that
                  ' form's thread when needed, with the URL passed as the delegate argument.
                  If Not Main.App.MainForm.InvokeRequired Then
                     Main.App.MainForm.OpenMediaViewerForLocalFile(streamURL, 0, MediaViewerMode.SideBar)
                  Else
                     Main.App.MainForm.Invoke(New Action(Of String)(Sub(x) Main.App.MainForm.OpenMediaViewerForLocalFile(x, 0, MediaViewerMode.SideBar)), {streamURL})
                  End If

                  SendProgressToWorker(senderW, "Event started......")

               End If
            End If
         End If
      Catch ex As Exception
         SendVerboseToWorker(senderW, "Error starting meeting", "Error - " & progMessage & ": " & ex.Message, ex)
         Throw
      End Try

      If Not M2Common.Util.Empty(workerError) Then Throw New Exception(workerError)

   End Sub

   ''' <summary>
   ''' Builds one agenda item per row returned for the event and sends them all in one call. The
   ''' call is keyed by the first row's remote clip UID. When no rows come back, nothing is sent.
   ''' </summary>
   Public Sub AgendaSyncAPI(EventUID As String)
      Dim AgendaList As List(Of ElteVia.Models.PresentationModels.TallerioModels.AgendaSyncApi)
      AgendaList = moGPIntegration.GetAgendaSyncAPI(EventUID)

      If AgendaList IsNot Nothing AndAlso AgendaList.Count > 0 Then
         Dim MyRoot As New Root
         MyRoot.items = New List(Of item)
         MyRoot.attendees = New List(Of attendees)
         Dim TitleToUpdate As String
         For Each Agenda In AgendaList

            Dim itm As New item
            itm.id = Agenda.AgendaItemUID
            ' A blank title falls back to the cached agenda row's formatted title, looked up by
            ' the numeric agenda item ID.
            If Agenda.Title Is Nothing Or String.IsNullOrEmpty(Agenda.Title) Then
               Dim AgendaRow As M2Common.DB_1_0.AgendaItemRow
               AgendaRow = Main.Data.Cache.AgendaItem.FindByAgendaItemID(Agenda.AgendaItemID)
               TitleToUpdate = Main.Data.Cache.Util.GetItemTitle(AgendaRow, True, False, True)
            Else
               TitleToUpdate = Agenda.Title
            End If
            itm.title = TitleToUpdate
            itm.origin = "NULL"
            itm.layout = "section"
            itm.agendaid = Agenda.AgendaItemUID
            itm.createdat = Agenda.Updated
            itm.updatedat = DateTime.Now
            itm.motionscount = 0
            itm.position = 1
            itm.note = 0
            itm.peak_guid = "null"
            itm.agendanumber = ""
            ' A row whose parent UID equals its own is top-level and gets an empty parent_id.
            If Agenda.AgendaItemUID <> Agenda.ParentAgendaItemUID Then
               itm.parent_id = Agenda.ParentAgendaItemUID
            Else
               itm.parent_id = ""
            End If
            itm.mema_guid = EventUID
            itm.is_note_private = False
            itm.metadata = New Dictionary(Of String, String) _
              From {{"department", Agenda.MeetingGroupFormalName}, {"suggested_action", "Notes"}}

            itm.foreignid = 0
            itm.visibility = ""

            ' A non-zero media position becomes the entry time through Convert.ToInt32, which
            ' rounds a fractional value; zero is sent as -1.
            If Agenda.Mediapostion <> 0 Then
               itm.entrytime = Convert.ToInt32(Agenda.Mediapostion)
            Else
               itm.entrytime = "-1"
            End If

            itm.type = "agenda"
            MyRoot.items.Add(itm)

         Next
         ' The attendee list goes out empty.
         moGPDClient.AgendaSyncAPI(MyRoot, AgendaList.Item(0).ClipSyncDetailsAPI.RemoteClipUId)
      End If
   End Sub

   ''' <summary>
   ''' Packs a command and optional trim bounds into a request and sends it asynchronously; the
   ''' exception callback only logs, so callers get no error back. An omitted Date arrives as Date's
   ''' minimum value, not null.
   ''' </summary>
   Private Sub SendRemoteCommand(Cmd As MediaEncoderRemoteCommand, Optional trimStart As Date = Nothing, Optional trimEnd As Date = Nothing, Optional trimStartPosMs As Long? = Nothing, Optional trimEndPosMs As Long? = Nothing)
      Dim oReq As New MinuteTraqMisc.EncoderRemoteCommandModel()
      oReq.CommandType = Cmd
      oReq.TrimStart = trimStart
      oReq.TrimEnd = trimEnd
      oReq.TrimStartPosMs = trimStartPosMs
      oReq.TrimEndPosMs = trimEndPosMs

      mEncoderService = New EncoderPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
      mEncoderService.SendRemoteCommandAsync(0, oReq, Sub(ex) M2Common.ExUtil.ExLog(ex))
   End Sub

   ''' <summary>
   ''' Disables input and runs DoStopEncoderWork off the UI thread; OnStopWorkerComplete decides
   ''' whether the popup stays open.
   ''' </summary>
   Private Sub StopEncoderInBackground()
      ToggleAllInputControlsEnable(Me, False)

      Dim loadWorker As New BackgroundWorker
      loadWorker.WorkerReportsProgress = True
      AddHandler loadWorker.DoWork, AddressOf DoStopEncoderWork
      AddHandler loadWorker.ProgressChanged, AddressOf OnWorkerProgress
      AddHandler loadWorker.RunWorkerCompleted, AddressOf OnStopWorkerComplete
      loadWorker.RunWorkerAsync()

   End Sub

   ''' <summary>
   ''' Stops the current event. With a data client and a chosen event, it publishes the meeting's
   ''' recording media and stores the archive URL and clip id. It then clears the stream state,
   ''' refreshes the status and pushes the agenda back. Clearing moChosenEvent last keeps Start
   ''' disabled until another event is picked.
   ''' </summary>
   Public Sub DoStopEncoderWork(ByVal sender As Object, ByVal evArgs As System.ComponentModel.DoWorkEventArgs)
      Dim progMessage = "Stopping encoder "
      Dim senderW = DirectCast(sender, BackgroundWorker)
      Try
         Me.Invoke(New Action(Sub() Me.ControlBox = False))

         If moGPMSClient IsNot Nothing Then
            SendProgressToWorker(senderW, progMessage)
            moGPMSClient.StopMeeting()
            moLoadedEventList.Clear()
            msInitialDesiredEventUID = Nothing
         End If

         If moGPDClient IsNot Nothing AndAlso moChosenEvent IsNot Nothing Then
            SendProgressToWorker(senderW, progMessage)


            Dim TallerioSync = moGPIntegration.GetMeetingByRemoteEventId(moChosenEvent.ID)

            Dim Medi = moGPMedia.GetRecordingView(TallerioSync.MeetingID)
            If Medi IsNot Nothing Then
               ' Status moves to the publish state before the stop call, so the media is already
               ' marked if stopping then throws.
               moGPMedia.UpdateStatus(Medi.ID, MediaStatus.PublishMsg)
               Dim archiveUrl = moGPDClient.StopMeetingAPI(moChosenEvent.UID)
               moGPMedia.SetMediaArchiveURL(Medi.ID, archiveUrl)
               ' The archive URL is prefixed with "https:" so it parses as an absolute Uri, e.g.
               ' "//host/v?clip_id=42" gives query "?clip_id=42" and clipId "42".
               Dim clipId = Web.HttpUtility.ParseQueryString(New Uri("https:" & archiveUrl).Query).Item("clip_id")
               moGPIntegration.UpdateMeeting(New MeetingSyncUpdateModel() With {.MeetingID = TallerioSync.MeetingID, .GPEventRemoteID = TallerioSync.EventSyncDetails.GPRemoteID, .GUID = moChosenEvent.UID, .GPClipRemoteID = clipId, .RemoteClipUId = TallerioSync.ClipSyncDetails.RemoteClipUId})

            End If

            moLoadedEventList.Clear()
            msInitialDesiredEventUID = Nothing

            streamURL = Nothing

            frmMain.StreamURL = Nothing

            If moGPDClient Is Nothing Then
               ConnectGPClient()
            End If
            ' Fetched while moChosenEvent is still set, since the call needs its UID.
            moLastEncoderStatus = moGPDClient.GetEncoderStatusAPI(moChosenEvent.UID)
            AgendaSyncAPI(moChosenEvent.UID)
            moChosenEvent = Nothing

         End If
      Catch ex As Exception
         SendVerboseToWorker(senderW, "Error stopping encoder", "Error - " & progMessage & ": " & ex.Message, ex)
         Throw
      End Try
   End Sub

   ''' <summary>
   ''' ReportProgress needs WorkerReportsProgress, which each starter sets; the event is raised on
   ''' the UI thread that started the worker, where OnWorkerProgress reads the ProgressState.
   ''' </summary>
   Public Sub SendProgressToWorker(ByVal wkr As System.ComponentModel.BackgroundWorker, ByVal progMessage As String)
      wkr.ReportProgress(0, New ProgressState With {.ProgressMessage = progMessage})
   End Sub
   Public Sub SendVerboseToWorker(ByVal wkr As System.ComponentModel.BackgroundWorker, ByVal progMessage As String, ByVal verbMessage As String, ByVal er As Exception)
      wkr.ReportProgress(0, New ProgressState With {.ProgressMessage = progMessage, .VerboseMessage = verbMessage, .ErrorObject = er})
   End Sub

   Private msMisconfigurationError As String = "Unable to load record due to missing configuration settings."

   ''' <summary>
   ''' Creates the data client once from the host and preshared key in the system settings; later
   ''' calls do nothing. Missing settings or an empty host throw the misconfiguration message, as a
   ''' load error in the worker or straight out of RefreshButtons on the UI thread.
   ''' </summary>
   Public Sub ConnectGPClient()
      If moGPDClient Is Nothing Then
         If Main.App.TallerioSystemSettings IsNot Nothing AndAlso Not M2Common.Util.Empty(Main.App.TallerioSystemSettings.TallerioPlatformHost) Then
            moGPDClient = TallerioPlatformClient.GPDataClient.CreateAndConnect(Main.App.TallerioSystemSettings.TallerioPlatformHost,
                                Main.App.TallerioSystemSettings.MemaPresharedKey,
                                     Main.App.TallerioSystemSettings.MemaPresharedKeyType)
         Else
            Throw New Exception(msMisconfigurationError)
         End If

      End If
   End Sub

   ''' <summary>
   ''' Redraws from current state: the title, the event label (the loaded event, else the chosen
   ''' one), the dropdown, an optional preselection and the buttons. The completion handlers pass
   ''' False for clearMessage, so an error shown during the work stays visible.
   ''' </summary>
   Private Sub LoadFields(clearMessage As Boolean, eventUIDToSelect As String)


      Dim CamName = If(moRecord Is Nothing, "Encoder", moRecord.Name)
      Dim CamIP = If(moRecord Is Nothing, "", moRecord.InternalIP)
      ' Before any status arrives, the title reads e.g. "Encoder - Loading ..." when no camera was
      ' given.
      Dim RecordingStatus = If(moLastEncoderStatus Is Nothing, "Loading ...", moLastEncoderStatus.EncoderStatus.ToString)
      Dim EventName As String = If(moChosenEvent Is Nothing, "", moChosenEvent.Name)
      If moLoadedEventList.Any Then
         EventName = moLoadedEventList.First.Value.Name
      End If

      lblTitle.Text = String.Format("{0} - {1}", CamName, RecordingStatus)

      lblEventTitle.Text = EventName

      If clearMessage Then lblMessage.Visible = False
      ' On the first call from Load the list is still empty, because the worker has not filled it
      ' yet.
      cboEvent.DictionaryToValueList(Of EventData)(moEventList, Function(x) x.Name)
      If Not M2Common.Util.Empty(eventUIDToSelect) Then
         SelectEventInDropDown(eventUIDToSelect)
      End If
      RefreshButtons()
      ' The connected text appears only once a status other than None exists, so the loading
      ' messages stay until then.
      If Not moLastEncoderStatus Is Nothing AndAlso moLastEncoderStatus.EncoderStatus <> GPEncoderStatus.EncoderState.None Then
         lblProgress.Text = String.Format("Connected to {0} at {1}", CamName, CamIP)
      End If

   End Sub

   ''' <summary>
   ''' Selects the item whose value equals the given UID, but only when an initial UID was supplied,
   ''' the list has items and no event is chosen yet, so an existing choice is left alone.
   ''' </summary>
   Private Sub SelectEventInDropDown(eventUIDToSelect As String)
      If Not String.IsNullOrEmpty(msInitialDesiredEventUID) AndAlso cboEvent.Items.Count > 0 AndAlso moChosenEvent Is Nothing Then
         Dim ee = cboEvent.Items.GetEnumerator
         Do While ee.MoveNext
            If ee.Current.DataValue.ToString = eventUIDToSelect Then
               cboEvent.SelectedValue = eventUIDToSelect
            End If

         Loop
      End If
   End Sub

   ''' <summary>
   ''' Fetches the status for the initial UID and shows only one of Start or Stop, centred. Mixed,
   ''' Recording and Paused count as running: Stop shows and the dropdown locks. Otherwise Start
   ''' shows, enabled only with a chosen event. The encoder call is synchronous, so a UI handler
   ''' waits on it.
   ''' </summary>
   Private Sub RefreshButtons()

      ConnectGPClient()
      moLastEncoderStatus = moGPDClient.GetEncoderStatusAPI(msInitialDesiredEventUID)

      Try
         If moLastEncoderStatus Is Nothing Then

            btnStop.Enabled = False
            btnStop.Visible = False

            Dim offsetY = btnStart.Location.Y
            ' Centres horizontally: a parent 300 wide and button 100 wide gives x = 150 - 50 =
            ' 100; a half-pixel result is rounded when converted to Integer.
            btnStart.Location = New Point((btnStart.Parent.Size.Width / 2) - (btnStart.Width() / 2), offsetY)

            btnStart.Enabled = (moChosenEvent IsNot Nothing)
            btnStart.Visible = True
         ElseIf moLastEncoderStatus.EncoderStatus = GPEncoderStatus.EncoderState.Mixed OrElse moLastEncoderStatus.EncoderStatus = GPEncoderStatus.EncoderState.Recording OrElse moLastEncoderStatus.EncoderStatus = GPEncoderStatus.EncoderState.Paused Then
            btnStart.Enabled = False
            btnStart.Visible = False
            cboEvent.Enabled = False
            cboEvent.ReadOnly = True

            Dim offsetY = btnStop.Location.Y
            btnStop.Location = New Point((btnStop.Parent.Size.Width / 2) - (btnStop.Width() / 2), offsetY)

            btnStop.Enabled = True
            btnStop.Visible = True
         Else

            btnStop.Enabled = False
            btnStop.Visible = False

            Dim offsetY = btnStart.Location.Y
            btnStart.Location = New Point((btnStart.Parent.Size.Width / 2) - (btnStart.Width() / 2), offsetY)

            btnStart.Enabled = (moChosenEvent IsNot Nothing)
            btnStart.Visible = True
         End If
      Catch ex As Exception
         Throw
      End Try

   End Sub

   ''' <summary>
   ''' Walks the control tree depth-first and sets Enabled only on buttons, text boxes, date boxes
   ''' and combo boxes; containers are left alone, since a disabled container would disable its
   ''' children whatever the flag.
   ''' </summary>
   Private Sub ToggleAllInputControlsEnable(ByVal con As Control, ByVal enabled As Boolean)
      For Each conChildControl As Control In con.Controls
         ToggleAllInputControlsEnable(conChildControl, enabled)
      Next
      If TypeOf con Is Button OrElse TypeOf con Is Infragistics.Win.Misc.UltraButton OrElse
               TypeOf con Is GarnoDor.Controls.TextBox OrElse TypeOf con Is GarnoDor.Controls.DateBox OrElse
         TypeOf con Is GarnoDor.Controls.ComboTextBox Then
         con.Enabled = enabled
      End If
   End Sub

   ''' <summary>
   ''' The close box stays hidden until the event list loads. A misconfiguration makes this first
   ''' LoadFields throw from ConnectGPClient before the worker starts.
   ''' </summary>
   Private Sub frmGPEvent_Load(sender As Object, e As EventArgs) Handles Me.Load

      Me.ControlBox = False

      LoadFields(True, msInitialDesiredEventUID)

      OpenRecordInBackground()

   End Sub

   Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
      StartEncoderInBackground()

   End Sub


   Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
      StopEncoderInBackground()

   End Sub

   ''' <summary>
   ''' Payload for ProgressChanged: the step text goes to lblProgress, and a non-empty verbose text
   ''' shows lblMessage; OnWorkerProgress does not read ErrorObject.
   ''' </summary>
   Public Class ProgressState
      Public ProgressMessage As String
      Public VerboseMessage As String
      Public ErrorObject As Exception
   End Class

   Private Sub OnWorkerProgress(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
      If e IsNot Nothing AndAlso e.UserState IsNot Nothing AndAlso TypeOf e.UserState Is ProgressState Then
         Dim objProgState = DirectCast(e.UserState, ProgressState)

         lblProgress.Text = objProgState.ProgressMessage

         ' An empty verbose message hides lblMessage, so a plain progress step clears an earlier
         ' error text.
         If M2Common.Util.Empty(objProgState.VerboseMessage) Then
            lblMessage.Visible = False
         Else
            lblMessage.Visible = True
            lblMessage.Text = objProgState.VerboseMessage
         End If
      End If
   End Sub

   ''' <summary>
   ''' Detaches the handlers and selects the loaded event if there is one, else the caller's initial
   ''' UID. Input is then re-enabled, even after a failed load.
   ''' </summary>
   Private Sub OnLoadWorkerComplete(sender As Object, e As RunWorkerCompletedEventArgs)
      If TypeOf sender Is BackgroundWorker Then
         Dim seder = DirectCast(sender, BackgroundWorker)
         RemoveHandler seder.DoWork, AddressOf DoOpenRecordWork
         RemoveHandler seder.ProgressChanged, AddressOf OnWorkerProgress
         RemoveHandler seder.RunWorkerCompleted, AddressOf OnLoadWorkerComplete
      End If

      Dim strDestinationUIDToAssign = msInitialDesiredEventUID
      If moLoadedEventList.Any Then
         strDestinationUIDToAssign = moLoadedEventList.First.Key
      End If

      LoadFields(False, strDestinationUIDToAssign)
      ToggleAllInputControlsEnable(Me, True)

   End Sub

   ''' <summary>
   ''' A failure keeps the popup open with the fields reloaded and the close box back; success
   ''' closes it, leaving LastLoadedEvent and LastEncoderStatus readable.
   ''' </summary>
   Private Sub OnStartWorkerComplete(sender As Object, e As RunWorkerCompletedEventArgs)
      If TypeOf sender Is BackgroundWorker Then
         Dim seder = DirectCast(sender, BackgroundWorker)
         RemoveHandler seder.DoWork, AddressOf DoStartEncoderWork
         RemoveHandler seder.ProgressChanged, AddressOf OnWorkerProgress
         RemoveHandler seder.RunWorkerCompleted, AddressOf OnStartWorkerComplete
      End If
      If e IsNot Nothing AndAlso e.Error IsNot Nothing Then

         LoadFields(False, Nothing)
         ToggleAllInputControlsEnable(Me, True)
         Me.ControlBox = True
      Else
         Me.Close()
      End If

   End Sub

   ''' <summary>
   ''' Same pattern as the start handler: stay open on error, close on success.
   ''' </summary>
   Private Sub OnStopWorkerComplete(sender As Object, e As RunWorkerCompletedEventArgs)
      If TypeOf sender Is BackgroundWorker Then
         Dim seder = DirectCast(sender, BackgroundWorker)
         RemoveHandler seder.DoWork, AddressOf DoStopEncoderWork
         RemoveHandler seder.ProgressChanged, AddressOf OnWorkerProgress
         RemoveHandler seder.RunWorkerCompleted, AddressOf OnStopWorkerComplete
      End If
      If e IsNot Nothing AndAlso e.Error IsNot Nothing Then

         LoadFields(False, Nothing)
         ToggleAllInputControlsEnable(Me, True)
         Me.ControlBox = True
      Else
         Me.Close()
      End If
   End Sub

   ''' <summary>
   ''' Disposes the meeting-service client and drops both references, swallowing any error; the data
   ''' client is released without being disposed.
   ''' </summary>
   Private Sub TryDisposeGPClients()
      Try
         If moGPMSClient IsNot Nothing Then
            moGPMSClient.Dispose()
            moGPMSClient = Nothing
         End If
         If moGPDClient IsNot Nothing Then
            moGPDClient = Nothing
         End If
      Catch ex As Exception

      End Try
   End Sub


   ''' <summary>
   ''' Clearing the selection clears the chosen event; a value not in moEventList leaves it as it
   ''' was. RefreshButtons runs every time, so Start tracks whether an event is chosen.
   ''' </summary>
   Private Sub cboEvent_SelectionChanged(sender As Object, e As EventArgs) Handles cboEvent.SelectionChanged
      If cboEvent.SelectedValue Is Nothing Then
         moChosenEvent = Nothing
      Else
         Dim eUid As String = cboEvent.SelectedValue.ToString
         If moEventList.ContainsKey(eUid) Then
            moChosenEvent = moEventList(eUid)
            Dim elmt = New XElement("chosenEvent")
            elmt.SetAttributeValue("ID", moChosenEvent.UID)
            elmt.SetAttributeValue("Name", moChosenEvent.Name)
            moLoadedEventList.Clear() ' the choice replaces an earlier one (LastLoadedEvent is the first)
            If moLoadedEventList.ContainsKey(moChosenEvent.UID) Then
               moLoadedEventList(moChosenEvent.UID) = New GPMeetingListItem(elmt)
            Else
               moLoadedEventList.Add(moChosenEvent.UID, New GPMeetingListItem(elmt))
            End If
         End If
         lblEventTitle.Text = If(moChosenEvent Is Nothing, "", moChosenEvent.Name)

      End If

      RefreshButtons()

   End Sub

End Class
