' Keeps a TCP client session with a meeting server and a local mirror of its state: agenda,
' current items, votes, attendance, notes, timer, speaker queue and cached file downloads. Start
' saves the credentials, hashing the password if it is plain text, and launches a background
' worker (DoWork). The worker connects, sends an authenticate request, then reads one message at a
' time, passes it through HandleReceivedMessage to a handler for its type, and sends a heartbeat
' every five seconds. After a failure it reconnects, unless one message type has failed more than
' ten times in thirty seconds, in which case it calls Stop. Each handled message is also queued
' for the UI to pull with CheckClientMessages, and outgoing requests go through SendMessage, which
' retries and reconnects. Option Compare Text makes plain string = comparisons, such as resource
' path matching, case-insensitive.
Option Compare Text

Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Messages
Imports EBoardroom.Logic
Imports EBoardroom.Mapping
Imports M2Common.Model.Abstraction

Imports System.Net.Sockets
Imports M2Common

''' <summary>
''' The IVoteManager members expose the vote state below, and IEBCurrentItemProvider exposes the
''' current minutes item id through a private property at the end of the class.
''' </summary>
Public Class EBClient
	Implements IVoteManager, IEBCurrentItemProvider

	''' <summary>
	''' Shared by every instance; ServerInfoProviders creates and starts it on first access.
	''' </summary>
	Private Shared moServerInfoProviders As CombinedServerInfoProvider = Nothing

	''' <summary>
	''' Stays Nothing until the first StartConnection; the Connection property stands in a
	''' placeholder connection while it is Nothing.
	''' </summary>
	Private mConnection As IConnection
	Private mLogger As EBLogger
	Private moWorker As Threading.Thread
	Private msServer As String = "localhost"
	Private miPortNum As Integer = 8100
	''' <summary>
	''' Username and password are kept so that every StartConnection, including automatic
	''' reconnects, can authenticate again; Start stores the password as an MD5 hex string.
	''' </summary>
	Private msSavedUserName As String
	Private msSavedPassword As String
	''' <summary>
	''' Cleared by Start and set by a socket failure in StartConnection or by a rejected login in
	''' HandleAuthenticate.
	''' </summary>
	Private moConnectionLastError As Exception
	''' <summary>
	''' Written by the worker thread in QClientMessage and read by the UI in CheckClientMessages, so
	''' both lock on the queue itself.
	''' </summary>
	Private mClientMessages As New Queue(Of MessageWrapper)
	''' <summary>
	''' In-progress downloads keyed by transfer id; an entry is added when a FileTransferRequest
	''' arrives and removed by CloseFileTransfer.
	''' </summary>
	Private moFileTranfers As New Dictionary(Of Guid, FileTransfer)
	Private moMeetingInfo As New MeetingInfoMessage
	Private moVoteInfo As EBVoteInfo
	Private mVoteHistory As EBVoteInfoCollection
	''' <summary>
	''' Guards replacement of mVoteHistory in HandleVoteMessage.
	''' </summary>
	Private mVoteHistoryLock As New Object
	Private mAttendanceInfo As EBUsersCollection
	Private moSpeakerQueue As EBSpeakerQueue
	Private mStickyNotes As EBUserNotesCollection
	Private msVideoURL As String
	Private mCurrentItems As New AgendaCurrentItemsMessage
	''' <summary>
	''' Holds the item that was current before the first current item last changed; HandleStatus and
	''' HandleAgendaCurrentItem update it.
	''' </summary>
	Private miPreviousMinutesItemID As Int64
	Private mFileResources As FileResourceList
	Private mTimerInfo As EBTimerInfo

       ''' <summary>
       ''' Shared, so it is one flag for all instances: Start sets it before the worker launches,
       ''' the inner loop of DoWork runs while it is true, and Stop clears it.
       ''' </summary>
       Private Shared EBClientRunningFlag As Boolean = False

       Public Event ClientStopped(sError As String)
	Public Event ConnectionStatusChanged()

	Public ReadOnly Property Connection As IConnection
		Get
			' Before the first connection, callers get a placeholder from ConnectionFactory
			' instead of Nothing, so members such as CanUse and Credentials can be read at any
			' time.
			Return If(mConnection Is Nothing, ConnectionFactory.CreateEmptyConnection, mConnection)
		End Get
	End Property

       Public ReadOnly Property IsOffline As Boolean
           Get
               Dim con = Me.Connection

               Return con.IsOffline

           End Get
       End Property

       Public ReadOnly Property Credentials As CredentialsMessage Implements Logic.IVoteManager.Credentials
           Get
               Return If(Connection Is Nothing, New CredentialsMessage("{no user}"), Connection.Credentials)
           End Get
       End Property
       Private ReadOnly Property Logger As EBLogger
           Get
               ' Created lazily, and the current connection is assigned again on every access so
               ' log calls go through whichever connection StartConnection last opened.
               If mLogger Is Nothing Then mLogger = New EBLogger
               mLogger.Connection = Connection
               Return mLogger
           End Get
       End Property

       Public Property Server As String
           Get
               Return msServer
           End Get
           Set(value As String)
               ' Accepts "host" or "host:port". For "srv:9000", msServer becomes "srv" and
               ' miPortNum becomes 9000; for "srv:abc" or plain "srv" the host changes and the
               ' previous port stays.
               If value IsNot Nothing Then
                   Dim sValues() As String
                   sValues = value.Split(":"c)

                   If sValues.Length > 0 Then
                       msServer = sValues(0)
                   End If
                   If sValues.Length > 1 Then
                       If IsNumeric(sValues(1)) Then
                           miPortNum = Convert.ToInt32(sValues(1))
                       End If
                   End If
               End If
           End Set
       End Property

       Public Property PortNum As Integer
           Get
               Return miPortNum
           End Get
           Set(value As Integer)
               miPortNum = value
           End Set
       End Property

       Public ReadOnly Property IsRunning() As Boolean
           Get

               ' Stop sets moWorker to Nothing before the thread ends, so IsRunning turns False as
               ' soon as Stop gets past its lock.
               Return moWorker IsNot Nothing AndAlso moWorker.IsAlive
           End Get
       End Property

       Public ReadOnly Property ConnectionStatus() As EBClientStatus
           Get
               ' Checks are ordered: no live worker means Stopped, a live worker with an unusable
               ' connection means Running, and only then does the authentication state decide
               ' between Connected, InvalidCredentials and Authenticated.
               If Not IsRunning Then
                   Return EBClientStatus.Stopped
               ElseIf Not Connection.CanUse Then
                   Return EBClientStatus.Running
               Else
                   Select Case Credentials.Authenticated
                       Case EBAuthenticated.Pending
                           Return EBClientStatus.Connected
                       Case EBAuthenticated.No
                           Return EBClientStatus.InvalidCredentials
                       Case EBAuthenticated.Yes
                           Return EBClientStatus.Authenticated
                       Case Else
                           Return EBClientStatus.Stopped
                   End Select
               End If
           End Get
       End Property

       Public ReadOnly Property ConnectionStatusFriendlyName As String
           Get
               Select Case ConnectionStatus
                   Case EBClientStatus.Stopped
                       Return "Stopped"
                   Case EBClientStatus.Running
                       Return "Offline"
                   Case EBClientStatus.Connected
                       Return "Authenticating"
                   Case EBClientStatus.InvalidCredentials
                       Return "Invalid Credentials"
                   Case EBClientStatus.Authenticated
                       Return "Active"
                   Case Else
                       ' Covers any enum value not listed above by returning its name.
                       Return [Enum].GetName(GetType(EBClientStatus), ConnectionStatus)
               End Select
           End Get
       End Property

       Public ReadOnly Property ConnectionLastError As Exception
           Get
               Return moConnectionLastError
           End Get
       End Property

       Public ReadOnly Property Timer As EBTimerInfo
           Get
               ' Created lazily; HandleTimerUpdate replaces it whenever the server sends a timer
               ' update.
               If mTimerInfo Is Nothing Then mTimerInfo = New EBTimerInfo
               Return mTimerInfo
           End Get
       End Property

		Public Property VoteInfo() As Logic.EBVoteInfo Implements Logic.IVoteManager.VoteInfo
           Get
               Return moVoteInfo
           End Get
           Set(value As Logic.EBVoteInfo)
               moVoteInfo = value
           End Set
       End Property

       Public ReadOnly Property SpeakerQueue() As EBSpeakerQueue
           Get
               ' Until a SpeakerQueueStatusUpdate has been received, each call returns a new queue
               ' bound to this client, and that queue is not stored.
               If moSpeakerQueue Is Nothing Then
                   Return New EBSpeakerQueue(Me)
               End If
               Return moSpeakerQueue
           End Get
       End Property

       Public Shared Property LastConnectedAgencyName As String
       Public Shared Property LastConnectedAgencyServer As String

       Public Function CheckClientMessages() As MessageWrapper
           ' Takes one handled message per call, oldest first, and returns Nothing when the queue
           ' is empty; the lock matches QClientMessage on the worker thread.
           SyncLock mClientMessages
               If mClientMessages.Count > 0 Then
                   Return mClientMessages.Dequeue
               End If
           End SyncLock
           Return Nothing
       End Function

       Public Shared ReadOnly Property ServerInfoProviders As CombinedServerInfoProvider
           Get
               If moServerInfoProviders Is Nothing Then
                   ' Combines three discovery sources: UDP broadcast, a local file with default
                   ' port 8100, and a web service that receives the values
                   ' LastConnectedAgencyServer and LastConnectedAgencyName hold on first access.
                   moServerInfoProviders = New CombinedServerInfoProvider(New UDPBroadcastServerInfoProvider,
                                                                          New LocalFileServerInfoProvider(8100),
                                                                          New WebServiceServerInfoProvider(LastConnectedAgencyServer,
                                                                                                           LastConnectedAgencyName))
                   moServerInfoProviders.Start()
               End If
               Return moServerInfoProviders
           End Get
       End Property

       Public Shared Function LocateEBServers() As List(Of EBServerInfo)
           'right now there is a 500 ms wait period while udp is listening for the 1st time.
           'We have to wait now on 1st call to this function. On subsequent calls, the list will be
           'already populated.
           Dim lists As New List(Of EBServerInfo)
           ' A Static local keeps its value across calls, so only the first call can wait, and
           ' only when the providers have found nothing yet.
           Static bFirst As Boolean = True
           Dim bWaited As Boolean = False
           If bFirst Then
               bWaited = True
           End If
           bFirst = False
           If bWaited Then
               If ServerInfoProviders.GetItems.ToList.Count = 0 Then
                   Threading.Thread.Sleep(500)
               End If
           End If
           For Each oItem In ServerInfoProviders.GetItems.ToList
               ' Removes duplicates by IP address only, so two servers on one host with different
               ' ports appear once, as whichever was listed first.
               If Not lists.Exists(Function(oEbsearcher) oEbsearcher.IPEndPoint.Address.Equals(oItem.IPEndPoint.Address)) Then
                   lists.Add(oItem)
               End If
           Next
           Return lists
       End Function

       Public ReadOnly Property VideoURL As String
           Get
               Return msVideoURL
           End Get
       End Property

       Public ReadOnly Property UserNotes As EBUserNotesCollection
           Get
               ' With no notes received yet, each call returns a new empty collection that is not
               ' stored.
               Return If(mStickyNotes Is Nothing, New EBUserNotesCollection, mStickyNotes)
           End Get
       End Property

       Public ReadOnly Property Attendance As EBUsersCollection
           Get
               ' With no attendance list received yet, each call returns a new empty collection
               ' that is not stored.
               Return If(mAttendanceInfo Is Nothing, New EBUsersCollection, mAttendanceInfo)
           End Get
       End Property

       ''' <summary>
       ''' Does nothing while a worker is already alive, so a second Start does not replace the
       ''' saved credentials or the server.
       ''' </summary>
       Public Sub Start(Server As String, UserName As String, Password As String)
           If Not IsRunning Then
               ' A value that is already MD5 hex, such as a remembered hash, is stored as it is,
               ' so it is not hashed a second time.
               If Not M2Common.Util.IsMD5BinHex(Password) Then
                   Password = M2Common.Util.HashMD5BinHex(Password)
               End If
               ' The assignment goes through the Server property setter, so a "host:port" argument
               ' also sets PortNum.
               Me.Server = Server
               Me.msSavedUserName = UserName
               Me.msSavedPassword = Password
               moConnectionLastError = Nothing

               ' Must be set before the thread starts, or DoWork would skip its inner loop and end
               ' at once.
               EBClientRunningFlag = True

               moWorker = New Threading.Thread(AddressOf DoWork)
               moWorker.Name = "EB Client - " & UserName
               ' A background thread does not keep the process alive after the application exits.
               moWorker.IsBackground = True
               moWorker.Start()
           End If
       End Sub

       Public Sub [Stop](Optional sErrorCode As String = "")
           Dim t As Threading.Thread

           ' Every step below runs even if an earlier one throws, so a failing close or file
           ' delete cannot stop the teardown.
           On Error Resume Next

           StopConnection()
           t = moWorker
           moVoteInfo = Nothing
           If mAgenda IsNot Nothing Then
               ' The agenda gets an empty root instead of Nothing, so code that holds the
               ' ChangeTrackedItem still reads an object.
               mAgenda.Item = New OutlineRoot()
           End If
           mVoteHistory = Nothing
           mStickyNotes = Nothing
           mAttendanceInfo = Nothing

           ' Stop can run on the UI thread and on the worker (from DoWork's Finally) at the same
           ' time; only the first caller gets past this point, and later callers exit here.
           SyncLock Me
               If moWorker Is Nothing Then Exit Sub
               moWorker = Nothing
           End SyncLock

           For Each oFileTransfer In FileTransfers
               ' Incomplete downloads have their partial files deleted; complete ones are moved
               ' into the cache folder.
               CloseFileTransfer(oFileTransfer, Not oFileTransfer.IsComplete)
           Next

           ' Clearing the flag ends DoWork's inner loop, and the short sleep gives the worker time
           ' to see it before the events and the abort.
           EBClientRunningFlag = False
           Threading.Thread.Sleep(100)


           RaiseEvent ConnectionStatusChanged()

           RaiseEvent ClientStopped(sErrorCode)

           ' A worker that is still alive after the pause is aborted; DoWork catches
           ' ThreadAbortException and leaves its outer loop.
           If t.IsAlive Then
               t.Abort()
               t.Interrupt()
           End If


       End Sub

       ''' <summary>
       ''' Closes any current connection, opens a new TcpClient to Server:PortNum and sends the
       ''' authenticate request. The login result arrives later as an AuthenticateRequest message
       ''' for HandleAuthenticate.
       ''' </summary>
       Private Sub StartConnection(Optional AutoReconnect As Boolean = True)
           StopConnection()

           Dim Counter As Int64 = 0

           Try
               mConnection = ConnectionFactory.CreateClientToServerConnection(New TcpClient(Server, PortNum), msSavedUserName)
               ' AutoReconnect is passed down, so the False given by TryReconnect keeps a failed
               ' authenticate send from starting another reconnect inside this one.
               SendMessage(EBMessageType.AuthenticateRequest,
                            New AuthenticateMessage With {.UserLogin = msSavedUserName,
                                                          .Password = msSavedPassword}, AutoReconnect)
           Catch ex As SocketException
               ' Recorded for ConnectionLastError, then rethrown so DoWork's retry loop or
               ' TryReconnect sees the failure.
               moConnectionLastError = ex
               EBDiagnostic.LogMessage(Counter, "StartConnection - Error - " & ex.Message)
               Throw ex
           Finally

               ' Raised on success and on failure, so the UI refreshes ConnectionStatus either
               ' way.
               RaiseEvent ConnectionStatusChanged()
           End Try


       End Sub
       Private Sub StopConnection(Optional Reason As String = Nothing)
           ' Closing errors are ignored, including when Connection is still the placeholder.
           On Error Resume Next
           Connection.Close(Reason, False)
           RaiseEvent ConnectionStatusChanged()
       End Sub
       Private Sub DoWork()
           ' Stays 0 unless one message type passes the error threshold; a nonzero value makes the
           ' outer loop stop instead of reconnecting, and makes Finally call Stop with an error
           ' text.
           Dim CriticalError As EBMessageType
           ' Handler failures keyed by message type, kept for the life of this worker so the
           ' threshold can look back over a 30 second window.
           Dim oErrorTimeStamps As New Dictionary(Of EBMessageType, List(Of DateTime))


           Logger.Log("EB Client Started", False)
           Try

               ' Each pass reconnects and processes messages; a failure other than an abort waits
               ' 500 ms and tries again, unless CriticalError has been set.
               While (True)

                   Try
                       StartConnection()
                       While EBClientRunningFlag

                           ' A Static local in an instance method lasts for the life of this
                           ' client, across reconnects; it starts at MinValue so the first pass
                           ' sends a heartbeat at once.
                           Static nextPingTime As DateTime = DateTime.MinValue

                           Dim message As MessageWrapper

                           ' Errors that the connection has queued are thrown here, ending the
                           ' inner loop so the outer loop reconnects.
                           CheckConnectionErrors()

                           Connection.ReadMessageSync()
                           ' Reads one message synchronously and then takes it from the
                           ' connection's queue; the result may be Nothing when nothing arrived.
                           message = Connection.CheckMessages
                           ' Up to five tries per message: a "non-blocking socket operation could
                           ' not be completed immediately" failure waits 200 ms and tries the same
                           ' message again, any other failure is recorded and rethrown, and
                           ' success leaves the loop. Five would-block failures in a row end the
                           ' loop without the message being handled.
                           For i As Integer = 5 To 1 Step -1
                               Try
                                   If message IsNot Nothing Then
                                       HandleReceivedMessage(message)
                                   End If
                                   Exit For
                               Catch ex As Threading.ThreadAbortException
                                   Throw
                               Catch ex As Exception
                                   If ex.Message.ToLower.Contains("a non-blocking socket operation could not be completed immediately") Then
                                       Threading.Thread.Sleep(200)
                                   Else
                                       RecordMessageError(oErrorTimeStamps, message)
                                       ' For example, the eleventh failure of the same message
                                       ' type within 30 seconds sets CriticalError; the rethrow
                                       ' then reaches the outer catch, which leaves the loop
                                       ' instead of retrying.
                                       If GetErrorsInTimeFrame(oErrorTimeStamps, message.MessageType, 30) > 10 Then
                                           CriticalError = message.MessageType
                                       End If
                                       Throw
                                   End If
                               End Try
                           Next

                           If Now >= nextPingTime Then
                               ' A heartbeat goes out at most every five seconds; the server's
                               ' Heartbeat reply is handled by HandleStatus.
                               nextPingTime = Now.AddSeconds(5)
                               SendMessage(EBMessageType.Heartbeat, Nothing)
                           End If

                           ' Sleeps only when idle, so a burst of messages is read without delay.
                           If message Is Nothing Then Threading.Thread.Sleep(50)

                       End While
                       ' Reached once EBClientRunningFlag is cleared; Finally still runs but calls
                       ' Stop only if the flag is still set.
                       Return
                   Catch tx As Threading.ThreadAbortException
                       Logger.Log("EB Client Stopping (Thread Abort Received)", False)
                       Exit While
                   Catch ex As Exception
                       Logger.Log("ERROR in EBClient Worker Thread: " & ex.Message, True)
                       ' A nonzero CriticalError means the threshold above was passed, so the
                       ' worker stops instead of reconnecting.
                       If CriticalError = 0 Then
                           Threading.Thread.Sleep(500)
                       Else
                           Exit While
                       End If
                   End Try
               End While
           Finally
               ' Ends the session with a message for the user after repeated failures; otherwise
               ' Stop is called only if nothing has cleared the running flag, such as after an
               ' abort.
               If CriticalError <> 0 Then
                   Logger.Log("EB Client Disconnecting due to multiple errors with message " & CriticalError.ToString, True)
                   [Stop]("e-Boardroom has received multiple errors. Your session has been terminated to avoid further issues.")
               Else
                   If EBClientRunningFlag Then [Stop]()
               End If
           End Try

       End Sub

       Private Sub HandleReceivedMessage(oMessage As MessageWrapper)
           ' Until the credentials are valid, only authenticate and disconnect messages are
           ' processed; any other message is dropped without being queued for the UI.
           If Credentials.IsValidUser OrElse oMessage.MessageType = EBMessageType.AuthenticateRequest OrElse oMessage.MessageType = EBMessageType.DisconnectRequest Then
               ' An error body from the server is logged, and the message is still dispatched by
               ' its type.
               If oMessage.HasData(Of ExceptionMessage) Then
                   Logger.Log("SERVER SENT ERROR : " & oMessage.MessageBody.TextValue, True)
               End If
               Select Case oMessage.MessageType
                   Case EBMessageType.DisconnectRequest
                       HandleDisconnect(oMessage)
                   Case EBMessageType.AuthenticateRequest
                       HandleAuthenticate(oMessage)
                   Case EBMessageType.MeetingInfo
                       HandleMeetingInfo(oMessage)
                   Case EBMessageType.CreateVoteMessage
                       HandleVoteMessage(oMessage)
                   Case EBMessageType.VoteRequestMessage
                       HandleVoteMessage(oMessage)
                   Case EBMessageType.VoteSubmitMessage
                       HandleVoteMessage(oMessage)
                   Case EBMessageType.BroadcastVoteEndRequest
                       HandleVoteMessage(oMessage)
                   Case EBMessageType.BroadcastVoteEvent
                       HandleVoteMessage(oMessage)
                   Case EBMessageType.VoteRequestResponseMessage
                       HandleVoteMessage(oMessage)
                   Case EBMessageType.AttendanceList
                       ' The mapper receives the current list as a fallback when the message
                       ' cannot be mapped.
                       mAttendanceInfo = MessageWrapperMapper.TryGetAttendanceInfo(oMessage, mAttendanceInfo)
                   Case EBMessageType.AgendaSendFullResponse, EBMessageType.AgendaSendChangesResponse
                       HandleAgendaUpdate(oMessage)
                   Case EBMessageType.AgendaCurrentItemSet
                       HandleAgendaCurrentItem(oMessage)
                   Case EBMessageType.FileListRequest
                       HandleFileList(oMessage)
                   Case EBMessageType.FileTransferRequest, EBMessageType.FileTransferBytes
                       HandleFileMessage(oMessage)
                   Case EBMessageType.TimerUpdate
                       HandleTimerUpdate(oMessage)
                   Case EBMessageType.ReloadVideoURL
                       ' Only a successful reply replaces the stored video URL.
                       If Not oMessage.IsError Then
                           msVideoURL = oMessage.MessageBody.TextValue
                       End If
                   Case EBMessageType.SpeakerQueueStatusUpdate
                       ' The mapped queue is given this client, and the message body, when it is a
                       ' SpeakerQueueMessage, gets this client as its current item provider so it
                       ' can read the current minutes item id.
                       moSpeakerQueue = MessageWrapperMapper.TryMap(Of SpeakerQueueMessage, EBSpeakerQueue)(oMessage, moSpeakerQueue, Nothing)
                       moSpeakerQueue.SetClient(Me)
                       Dim smOutgoing = TryCast(oMessage.MessageBody, SpeakerQueueMessage)
                       If smOutgoing IsNot Nothing Then
                           smOutgoing.CurrentItemProvider = Me
                       End If
                   Case EBMessageType.GetStickyNotes
                       RefreshStickyNotes(oMessage)
                   Case EBMessageType.GetDocumentAnnotations
                       RefreshAnnotations(oMessage)
                   Case EBMessageType.Heartbeat
                       ' A heartbeat reply that cannot be mapped reaches HandleStatus as Nothing,
                       ' which throws, so it counts as a handler failure for the Heartbeat type.
                       HandleStatus(MessageWrapperMapper.TryMap(Of StatusResponseMessage)(oMessage.MessageBody, Nothing))
                   Case EBMessageType.VersionRequest
                       HandleClientVersionReceived(oMessage)
               End Select
               ' Every processed message is queued for the UI, including types without their own
               ' case above.
               QClientMessage(oMessage)
           End If

       End Sub
       ''' <summary>
       ''' Reconciles local state with the server's heartbeat reply: the stale vote flag, the list
       ''' of current items and the agenda item count.
       ''' </summary>
       Private Sub HandleStatus(statusResponseMessage As StatusResponseMessage)
           If statusResponseMessage Is Nothing Then
               Throw New Exception("Status Response not received")
           End If

           ' Only a vote that has gone more than 15 seconds without an update is ended locally
           ' when the server reports no vote in progress.
           If IsVoting AndAlso VoteInfo.SecondsSinceLastUpdated > 15 AndAlso
              Not statusResponseMessage.IsVoting Then
               'If we thought we were voting but the server says we are not voting, then lets end the vote
               moVoteInfo.VoteEnd(False)
           End If

           Dim oldMinutesCurrentItemID As Int64 = MinutesCurrentItemID
           If Not statusResponseMessage.CurrentItems.IsEmpty Then
               ' Merges in place, because MinutesCurrentItems returns the stored array itself.
               ' Local {5} with server {7, 9}: index 0 overwrites 5 with 7, index 1 is past the
               ' end so the array grows to {7, 9}. Local {1, 2, 3} with server {4} gives {4, 2,
               ' 3}, since extra local entries are kept.
               For i = 0 To statusResponseMessage.CurrentItems.Count - 1
                   If i < MinutesCurrentItems.Length Then
                       If statusResponseMessage.CurrentItems(i) <> MinutesCurrentItems(i) Then
                           MinutesCurrentItems(i) = statusResponseMessage.CurrentItems(i)
                       End If
                   Else
                       Dim items As Int64() = MinutesCurrentItems
                       ReDim Preserve items(i)
                       items(i) = statusResponseMessage.CurrentItems(i)
                       mCurrentItems.Items = items
                   End If
               Next
           End If
           ' The previous item is tracked by the first entry only, the same as in
           ' HandleAgendaCurrentItem.
           If MinutesCurrentItemID <> oldMinutesCurrentItemID Then
               miPreviousMinutesItemID = oldMinutesCurrentItemID
           End If


           ' A different outline item count means the local agenda has drifted, so a full agenda
           ' is requested instead of waiting for changes.
           If mAgenda IsNot Nothing AndAlso mAgenda.Item.TotalItemCount <> statusResponseMessage.TotalOutlineItems Then
               SendMessage(EBMessageType.AgendaSendFullRequest, Nothing)
           End If

       End Sub

       Private Sub HandleDisconnect(message As MessageWrapper)
           Dim reason As String = "Unknown"
           ' The reason defaults to "Unknown" when the body is not a DisconnectMessage.
           Dim dm = MessageWrapperMapper.TryMap(Of DisconnectMessage)(message, Nothing, True)
           If dm IsNot Nothing Then reason = dm.Reason

           Connection.Close("Disconnect Received: " & reason, True)
       End Sub
       Private Sub HandleAuthenticate(message As MessageWrapper)
           ' The server's credentials replace the local ones, falling back to the current ones if
           ' mapping fails; the event lets the UI show Authenticated or InvalidCredentials before
           ' a rejected login stops the client.
           Connection.Credentials = MessageWrapperMapper.TryMap2(Of CredentialsMessage)(message, Connection.Credentials)
           RaiseEvent ConnectionStatusChanged()
           If Not Credentials.IsValidUser Then
               moConnectionLastError = New Exception("Invalid User Name or Password")
               [Stop]()

           End If
       End Sub

       ''' <summary>
       ''' Up to five sends: three failures each wait 100 ms and retry; on the fourth failure a
       ''' single reconnect is tried if AutoReconnect allows it and, if it works, the send is tried
       ''' once more; any further failure, or a failed reconnect, is thrown. A connection error
       ''' raised by CheckConnectionErrors after the send counts as a failure too.
       ''' </summary>
       Public Function SendMessage(message As MessageWrapper, Optional AutoReconnect As Boolean = True, Optional IgnoreIfNotConnected As Boolean = False) As Boolean
           'If we are not connected and nonconnected messages are okay, we just ignore and don't send
           If IgnoreIfNotConnected AndAlso Not Connection.CanUse Then Return False
           Dim Retries As Integer = 3
           Dim DidReconnect As Boolean = False

           Do
               Try
                   Connection.SendMessageNow(message)
                   CheckConnectionErrors()
                   Return True
               Catch ex As Exception
                   If Retries > 0 Then
                       Retries -= 1
                       System.Threading.Thread.Sleep(100)
                   Else
                       If Not DidReconnect AndAlso AutoReconnect AndAlso TryReconnect() Then
                           DidReconnect = True
                       Else
                           Throw ex
                       End If
                   End If
               End Try
           Loop While True

       End Function
       ''' <summary>
       ''' Wraps the type and body in a MessageWrapper; the body may be Nothing for bodiless
       ''' requests such as heartbeats.
       ''' </summary>
       Public Function SendMessage(Message As EBMessageType, Data As IEBoardroomMessage, Optional AutoReconnect As Boolean = True, Optional IgnoreIfNotConnected As Boolean = False) As Boolean
           Return SendMessage(New MessageWrapper(Message, Data), AutoReconnect, IgnoreIfNotConnected)
       End Function

       ''' <summary>
       ''' Converts a local model object to its message form with ToDTO before sending.
       ''' </summary>
       Public Function SendMessage(Of T As IEBoardroomMessage)(messageType As EBMessageType, messageBody As ITransferable(Of T), Optional AutoReconnect As Boolean = True, Optional IgnoreIfNotConnected As Boolean = False) As Boolean
           Return SendMessage(messageType, messageBody.ToDTO(), AutoReconnect, IgnoreIfNotConnected)
       End Function

	''' <summary>
	''' Reconnects without nested auto-reconnect and returns True on success; on failure it logs and
	''' returns the default False.
	''' </summary>
	Private Function TryReconnect() As Boolean
		Try
			StartConnection(False)
			Logger.Log("RECONNECTED!", False)
			Return True
		Catch ex As Exception
			Logger.Log("RECONNECT FAILED: " & ex.Message, False)
		End Try
	End Function

	''' <summary>
	''' The worker-side half of the queue that CheckClientMessages reads, under the same lock.
	''' </summary>
	Private Sub QClientMessage(oMessage As MessageWrapper)
		SyncLock (mClientMessages)
			mClientMessages.Enqueue(oMessage)
		End SyncLock
	End Sub

	Private Sub HandleMeetingInfo(message As MessageWrapper)
		' Unmappable bodies keep the previous meeting info because it is passed as the fallback.
		moMeetingInfo = MessageWrapperMapper.TryMap(Of MeetingInfoMessage)(message, moMeetingInfo, False)

		'At this point, see if a commonManager has been instantiated. If not, do it with the info provided by the server
		If Not M2Common.ExUtil.ExUtilInitialized(False) Then
			Try
				' The typed DataSet gets one user row from the credentials and one agency row from
				' the meeting info; after AcceptChanges, Agency(0) is that agency and the UserID
				' filter finds that user, so both rows passed to the initializer come from here.
				' Any failure is ignored, and the meeting info stays mapped.
				Dim db As New M2Common.DB

				Dim UA As M2Common.DB.UserAccountRow = db.UserAccount.NewUserAccountRow
				UA.UserID = Credentials.UserID
				UA.UserName = Credentials.UserName
				UA.FirstName = ""
				UA.LastName = ""
				db.UserAccount.AddUserAccountRow(UA)


				Dim ag As M2Common.DB.AgencyRow = db.Agency.NewAgencyRow
				ag.AgencyID = moMeetingInfo.AgencyID
				ag.AgencyName = moMeetingInfo.AgencyName
				db.Agency.AddAgencyRow(ag)
				db.AcceptChanges()
				M2Common.ExUtil.ExUtilInitialize("MinuteTraq",
					db.ErrorTranslation, db.Agency(0), Util.FindRowT(Of M2Common.DB.UserAccountRow)(db.UserAccount, "UserID=" & Credentials.UserID, Nothing, DataViewRowState.CurrentRows),
					Nothing, Nothing, "https://admin.example"
					)
			Catch ex As Exception

			End Try
		End If
	End Sub
	Public ReadOnly Property MeetingInfo As MeetingInfoMessage
		Get
			Return moMeetingInfo
		End Get
	End Property

   ''' <summary>
   ''' The wrapper records when the agenda last changed; readers can lock AgendaLock, the same
   ''' object HandleAgendaUpdate holds while it replaces or merges the outline.
   ''' </summary>
   Private mAgenda As ChangeTrackedItem(Of OutlineRoot)
   Private mAgendaLock As New Object
   Public Sub HandleAgendaUpdate(message As MessageWrapper)
     SyncLock AgendaLock
       Dim soAgenda = MessageWrapperMapper.TryMap(Of OutlineMessage)(message, Nothing, True)
       ' A body that is not an outline message leaves the agenda as it is.
       If soAgenda Is Nothing Then Return
       If mAgenda Is Nothing Then
         mAgenda = New ChangeTrackedItem(Of OutlineRoot)
       End If
       ' A full response, or no agenda to merge into, rebuilds the outline from the message; a
       ' changes response merges into the existing outline instead.
       If (message.MessageType = EBMessageType.AgendaSendFullResponse) OrElse (mAgenda.Item Is Nothing) Then
         mAgenda.Item = Mapping.OutlineMappingUtil.ToOutlineRoot(soAgenda) 'this resets all attached properties of the item
         'there is a bug with agenda merge where the highlight item for an undo is not always set up.
         'Therefore we call agenda merge first and then only accept the update if the total count reported by the server
         'is correct. This is less efficient than just merging until the changes cause an unrecoverable ID mapping error
         '(once the bug is worked out) we should just start calling the merge command alone
       ElseIf message.MessageType = EBMessageType.AgendaSendChangesResponse Then
         If soAgenda.MergeInto(mAgenda.Item, soAgenda.TotalItemCount) Then
           mAgenda.SetUpdatedNow()
         Else
           SendMessage(EBMessageType.AgendaSendFullRequest, Nothing)
         End If
       End If
     End SyncLock
     On Error Resume Next
   End Sub

   Public ReadOnly Property Agenda() As OutlineRoot
           Get
               ' Nothing until the first agenda message arrives.
               Return If(mAgenda Is Nothing, Nothing, mAgenda.Item)
           End Get
       End Property

   Public ReadOnly Property AgendaLock As Object
     Get
       Return mAgendaLock
     End Get
   End Property

   Public ReadOnly Property AgendaUpdated() As Date
           Get
               ' Date.MinValue until an agenda has been received.
               Return If(mAgenda Is Nothing, Date.MinValue, mAgenda.LastUpdated)
           End Get
       End Property

       Public Sub SetCurrentAgendaItems(CurrentItems() As Int64)
           ' Only asks the server; the local current items change when the server sends
           ' AgendaCurrentItemSet back or reports them in a heartbeat reply.
           SendMessage(EBMessageType.AgendaCurrentItemSet, New AgendaCurrentItemsMessage With {.Items = CurrentItems})
       End Sub

       Public Sub SetCurrentAgendaItems(CurrentItemID As Int64)
           SendMessage(EBMessageType.AgendaCurrentItemSet, New AgendaCurrentItemsMessage With {.Items = New Int64() {CurrentItemID}})
       End Sub

       Public Sub HandleAgendaCurrentItem(message As MessageWrapper)
           Dim oldMinuteID As Int64 = MinutesCurrentItemID
           ' Replaces the whole list, keeping the old one if mapping fails; the previous id
           ' changes only when the first entry changes.
           mCurrentItems = MessageWrapperMapper.TryMap(Of AgendaCurrentItemsMessage)(message, mCurrentItems, False)
           If MinutesCurrentItemID <> oldMinuteID Then
               miPreviousMinutesItemID = oldMinuteID
           End If
       End Sub

       Public ReadOnly Property IsMultipleItemsCurrent As Boolean
           Get
               Return MinutesCurrentItems.Length > 1
           End Get
       End Property

       Public ReadOnly Property MinutesCurrentItems As Int64()
           Get
               ' The stored array is returned as it is, not copied, which is how HandleStatus can
               ' write into it; with no items a new empty array is returned.
               Return If(mCurrentItems.Items Is Nothing, New Int64() {}, mCurrentItems.Items)
           End Get
       End Property

       Public ReadOnly Property MinutesCurrentItemID As Int64
           Get
               Try

                   ' 0 stands for no current item, and also covers any failure while reading the
                   ' array.
                   If MinutesCurrentItems.IsEmpty Then
                       Return 0
                   End If
                   Return MinutesCurrentItems(0)
               Catch ex As Exception
                   Return 0
               End Try

           End Get
       End Property

       Public ReadOnly Property MinutesPreviousItemID As Int64
           Get
               Return miPreviousMinutesItemID
           End Get
       End Property

       Public ReadOnly Property MinutesCurrentItem As OutlineItem
           Get
               ' Looks up the first current item in the agenda outline by its id.
               Return Agenda.FindItemByID(MinutesCurrentItemID)
           End Get
       End Property

       Private Sub CloseFileTransfer(oTransfer As FileTransfer, Optional DeleteFile As Boolean = False)
           ' Each step runs even if an earlier one fails, so the transfer is still removed from
           ' the dictionary when Close throws.
           On Error Resume Next
           oTransfer.Close()
           SyncLock moFileTranfers
               moFileTranfers.Remove(oTransfer.FileTransferID)
           End SyncLock
           If DeleteFile Then
               If IO.File.Exists(oTransfer.LocalPath) Then
                   IO.File.Delete(oTransfer.LocalPath)
               End If
           Else
			If oTransfer.IsComplete Then
				' A finished download is moved to its cache path (the folder is created first),
				' and then the resource is localized again so its LocalPath points at the cached
				' copy.
				oTransfer.LocalPath = M2Common.Util.MoveFile(oTransfer.LocalPath, GetCachedFileResourcePath(oTransfer.ResourcePath, True), True)
				LocalizeFileResource(oTransfer.ResourcePath)
			End If
		End If
	End Sub
       Private Function StartFileTransfer(oFileData As FileTransferMessage) As FileTransfer
           ' The transfer is registered under its id so later FileTransferBytes messages can find
           ' it.
           Dim oTransfer As New FileTransfer(oFileData)
           SyncLock moFileTranfers
               moFileTranfers.Add(oTransfer.FileTransferID, oTransfer)
           End SyncLock
           Return oTransfer
       End Function
       Public ReadOnly Property FileTransfers As FileTransfer()
           Get
               SyncLock moFileTranfers
                   ' Returns a snapshot array, so callers can loop over it while the worker adds
                   ' or removes transfers.
                   Return moFileTranfers.Values.ToArray
               End SyncLock
           End Get
       End Property

       Public Function FileResourceStatus(ResourcePath As String) As String
           Dim oResource As EBFileResource = GetFileResource(ResourcePath)
           ' Checks run in order: unknown resource, active download, confidential resource for a
           ' user who is neither clerk nor voter, not cached yet, cached.
           If oResource Is Nothing Then Return "Unavailable"

           Dim oTrans = GetFileTransfer(ResourcePath)
           If oTrans IsNot Nothing Then
               ' For example 250 of 1000 bytes received gives "Downloading 25 %".
               Return "Downloading " & CInt(oTrans.Received / oTrans.FinalSize * 100) & " %"
           ElseIf oResource.Permission = EBFileResourcePermission.Confidential AndAlso Not Credentials.IsClerk AndAlso Not Credentials.IsVoter Then
               Return "Unavailable"
           ElseIf Util.Empty(oResource.LocalPath) Then
               Return "Available"
           Else
               Return "Downloaded"
           End If
       End Function
       Public Function GetFileTransfer(ResourcePath As String) As FileTransfer
           For Each oFl In FileTransfers
               ' Under Option Compare Text this match ignores case; the first matching transfer is
               ' returned.
               If oFl.ResourcePath = ResourcePath Then Return oFl
           Next
           Return Nothing
       End Function
       Public Function IsFileResourceReady(ResourcePath As String) As Boolean
           Dim oFile As EBFileResource = GetFileResource(ResourcePath)
           ' True only for a known resource that reports itself as local.
           Return oFile IsNot Nothing AndAlso (oFile.IsLocal)
       End Function

       Public Function GetFileResource(ResourcePath As String) As EBFileResource
           Dim resources As FileResourceList = mFileResources
           ' Nothing before the first file list arrives.
           If resources Is Nothing Then Return Nothing
           SyncLock resources
               Return If(Not resources.ContainsKey(ResourcePath), Nothing, resources(ResourcePath))
           End SyncLock
       End Function

       Public ReadOnly Property FileRootPath As String
           Get
               ' The cache lives under the user's temp folder.
               Return System.IO.Path.GetTempPath & "e-Boardroom\Files\"
           End Get
       End Property

       ''' <summary>
       ''' Both the cache root and root plus ResourcePath are normalized with GetFullPath, and any
       ''' path that does not start with the root is refused: "..\x.pdf" resolves above the Files
       ''' folder and throws IOException. The returned value is the plain concatenation, not the
       ''' normalized form.
       ''' </summary>
       Public Function GetCachedFileResourcePath(ResourcePath As String, Optional VerifyFolder As Boolean = False) As String
           Dim sRootFullPath As String = IO.Path.GetFullPath(FileRootPath)
           Dim sResourceFullPath As String = IO.Path.GetFullPath(FileRootPath & ResourcePath)
           If Not sResourceFullPath.StartsWith(sRootFullPath, StringComparison.OrdinalIgnoreCase) Then
               Throw New IO.IOException("Resource path is outside the file cache folder: " & ResourcePath)
           End If
           GetCachedFileResourcePath = FileRootPath & ResourcePath
           If VerifyFolder Then M2Common.Util.VerifyFolder(IO.Path.GetDirectoryName(GetCachedFileResourcePath))
       End Function

       Public ReadOnly Property FileResources As EBFileResource()
           Get
               SyncLock mFileResources
                   ' Snapshot taken under a lock on the resource list object itself.
                   Return mFileResources.Values.ToArray
               End SyncLock
           End Get
       End Property


       Private Sub HandleFileList(message As MessageWrapper)
           ' A failure while mapping the list or checking any resource skips to the next statement
           ' instead of ending the handler.
           On Error Resume Next
           ' The new list replaces the old one, and each resource is then checked against the
           ' cache so files already downloaded are reused.
           mFileResources = MessageWrapperMapper.TryMap(Of FileResourceListMessage, FileResourceList)(message, mFileResources, Nothing)
           For Each oFile In FileResources
               LocalizeFileResource(oFile)
           Next
       End Sub
       Private Sub LocalizeFileResource(ResourcePath As String)
           LocalizeFileResource(GetFileResource(ResourcePath))
       End Sub
       ''' <summary>
       ''' A cached file is kept only if it was written no earlier than the resource's Modified time
       ''' and has exactly its FileSize. A 2048-byte resource with a 2000-byte cached file has its
       ''' LocalPath cleared and the file deleted; with no cached file, LocalPath is not changed.
       ''' </summary>
       Private Sub LocalizeFileResource(oFile As EBFileResource)
           If oFile Is Nothing Then Exit Sub
           Try

               Dim sLocalPath As String = GetCachedFileResourcePath(oFile.ResourcePath)
               Dim oInfo As New IO.FileInfo(sLocalPath)
               If oInfo.Exists Then
                   If oInfo.LastWriteTime >= oFile.Modified AndAlso oInfo.Length = oFile.FileSize Then
                       oFile.LocalPath = sLocalPath
                   Else
                       oFile.LocalPath = Nothing
                       oInfo.Delete()
                   End If
               End If

           Catch ex As Exception
               Logger.Log("Error Localizing File Resource: " & ex.Message, True)
           End Try
       End Sub

       Private Sub HandleFileMessage(oMessage As MessageWrapper)
           Dim oTMsg As FileTransferMessage
           Dim oCMsg As FileTransferChunkMessage
           Dim nTransID As Guid
           Dim oFileTransfer As FileTransfer

           ' An error message cancels every unfinished download, deleting its partial file, and
           ' then requests each of those resources again.
           If oMessage.IsError Then
               ' The keys are copied first because closing a transfer removes it from the
               ' dictionary, which would break a loop over Keys.
               Dim openTransfers As New List(Of Guid)
               Dim pausedResources As New List(Of String)

               For Each iTransID In moFileTranfers.Keys
                   openTransfers.Add(iTransID)
               Next

               'Close active files being downloaded
               For Each FileTransferID As Guid In openTransfers
                   Dim fileTransferInstance As FileTransfer = moFileTranfers(FileTransferID)

                   If Not fileTransferInstance.IsComplete Then
                       'Close the current file transfer...
                       Try
                           fileTransferInstance = moFileTranfers(FileTransferID)
                           CloseFileTransfer(moFileTranfers(FileTransferID), True)
                       Catch ex As Exception
                           Logger.Log(ex.Message, True)
                       Finally
                           ' Runs even if closing failed, so the entry is gone from the dictionary
                           ' and the resource is still queued to be requested again.
                           If moFileTranfers.ContainsKey(FileTransferID) Then
                               moFileTranfers.Remove(FileTransferID)
                           End If

                           If fileTransferInstance IsNot Nothing Then
                               pausedResources.Add(fileTransferInstance.ResourcePath)
                           End If
                       End Try
                   End If
               Next

               'Request to resume all the paused transfers

               For Each resourcePath In pausedResources
                   SendMessage(EBMessageType.FileTransferChunkRequest, New FileRequestMessage With {
                               .ResourcePath = resourcePath
                                   })
               Next

           Else
               ' The body is tried as both message types; whichever one maps supplies the transfer
               ' id to look up.
               oTMsg = MessageWrapperMapper.TryMap(Of FileTransferMessage)(oMessage, Nothing, True)
               oCMsg = MessageWrapperMapper.TryMap(Of FileTransferChunkMessage)(oMessage, Nothing, True)

               If oTMsg IsNot Nothing Then
                   nTransID = oTMsg.FileTransferID
               ElseIf oCMsg IsNot Nothing Then
                   nTransID = oCMsg.FileTransferID
               End If
               oFileTransfer = Nothing
               If moFileTranfers.ContainsKey(nTransID) Then
                   oFileTransfer = moFileTranfers(nTransID)
               End If

               ' A new transfer starts only on FileTransferRequest; bytes for an unknown transfer
               ' id are ignored.
               If oFileTransfer IsNot Nothing OrElse oMessage.MessageType = EBMessageType.FileTransferRequest Then
                   If (oFileTransfer IsNot Nothing) AndAlso (oMessage.MessageType = EBMessageType.FileTransferRequest) Then
                       'Ignore redundant FileTransferRequest
                   Else
                       If oCMsg IsNot Nothing Then EBDiagnostic.LogMessage("Received file bytes", oCMsg.FileChunk.Length.ToString)
                       Select Case oMessage.MessageType
                           Case EBMessageType.FileTransferRequest
                               oFileTransfer = StartFileTransfer(oTMsg)
                           Case EBMessageType.FileTransferBytes
                               oFileTransfer.AppendBytes(oCMsg)
                       End Select
                       ' Completion is checked after either step, and a complete transfer is
                       ' closed at once, which moves the file into the cache.
                       If oFileTransfer.IsComplete Then
                           CloseFileTransfer(oFileTransfer)
                       End If
                       'Clear the RAM space used while downloading the file
                       If oCMsg IsNot Nothing Then
                           oCMsg.FileChunk = Nothing
                           oCMsg = Nothing
                       End If
                       oTMsg = Nothing
                   End If
               End If

           End If

       End Sub
       Public Sub RequestFile(ResourcePath As String)
           ' Nothing is requested while a download for that path is already in progress.
           If GetFileTransfer(ResourcePath) Is Nothing Then
               SendMessage(EBMessageType.FileTransferChunkRequest, New FileRequestMessage With {.ResourcePath = ResourcePath}, True)
           End If
       End Sub

       Public Sub RequestFileList()
           SendMessage(EBMessageType.FileListRequest, Nothing)
       End Sub
		Public Function GetVoteInfoFromHistory(MinutesItemID As Int64) As EBVoteInfo Implements Logic.IVoteManager.GetVoteInfoFromHistory
			' The active vote answers directly when it is on this item; 0 means no item and
			' returns Nothing; anything else is looked up in the history.
			If (IsVoting) AndAlso (VoteInfo IsNot Nothing) AndAlso (VoteInfo.VoteItemID = MinutesItemID) Then
				Return VoteInfo
			ElseIf MinutesItemID = 0 Then
				Return Nothing
			Else
				'Get the item off of hte agenda. If it is a motion, then use the parent
				Dim item As OutlineItem = Agenda.FindItemByID(MinutesItemID)
				If (item IsNot Nothing) AndAlso (item.ItemType = MinutesItemType.Motion) Then
					item = TryCast(Agenda.GetItemParent(item), OutlineItem)
				End If
				Return GetVoteInfoFromHistory({MinutesItemID}, True)
			End If
		End Function

       Public Function GetVoteInfoFromHistory(aVotingItems() As Int64, Optional fReturnNullIfNoResults As Boolean = True) As EBVoteInfo
		' The current vote is returned when its item list matches, even after it has ended; with
		' no history received yet the result is Nothing.
		If (VoteInfo IsNot Nothing) AndAlso Util.ArraysEqual(VoteInfo.VoteItems, aVotingItems, False) Then
			Return Me.VoteInfo
      ElseIf mVoteHistory Is Nothing Then
        Return Nothing
      Else
        Return mVoteHistory.GetVoteInfo(aVotingItems, Nothing, False)
      End If
    End Function
    Public ReadOnly Property IsVoting As Boolean Implements Logic.IVoteManager.IsVoting
      Get
        Return VoteInfo IsNot Nothing AndAlso VoteInfo.IsVoting
      End Get
    End Property
    ''' <summary>
    ''' The default property. fReturnTrueIfReviewingVote skips the IsVoting test so an ended vote
    ''' still matches; only the first vote item is compared.
    ''' </summary>
    Default Public ReadOnly Property IsVotingOn(iMinutesItemID As Int64, Optional fReturnTrueIfReviewingVote As Boolean = False) As Boolean Implements Logic.IVoteManager.IsVotingOn
      Get
        If (Not fReturnTrueIfReviewingVote) AndAlso Not IsVoting Then
          Return False
        ElseIf VoteInfo Is Nothing Then
          Return False
        ElseIf VoteInfo.VoteItems Is Nothing OrElse VoteInfo.VoteItems.Length = 0 Then
          Return False
        Else
          Return VoteInfo.VoteItems(0) = iMinutesItemID
        End If
      End Get
    End Property

    Public ReadOnly Property MyVote As EBVote
      Get
        ' NoVote whenever no vote is in progress, even if this user voted in the last one.
        If IsVoting Then
          Return VoteInfo.GetUserVote(Credentials.UserID)
        Else
          Return EBVote.NoVote
        End If
      End Get
    End Property

    Public ReadOnly Property HasMover As Boolean
      Get
        Return VoteInfo IsNot Nothing AndAlso VoteInfo.HasMover
      End Get
    End Property
    Public ReadOnly Property HasSeconder As Boolean
      Get
        Return VoteInfo IsNot Nothing AndAlso VoteInfo.HasSeconder
      End Get
    End Property
	Public Function VoteStart(Items() As Int64, Optional voteStartArgs As EBStartVoteArgs = Nothing) As EBVoteInfo
		' Throws before anything is built or sent when the credentials lack vote-start permission.
		If Not Credentials.CanStartVote Then Throw New Exception("You do not have permission to start a vote")

		Dim newVoteInfo As New EBVoteInfo(Items)
		If voteStartArgs IsNot Nothing Then
			newVoteInfo.MoverID = voteStartArgs.MoverID
			newVoteInfo.SeconderID = voteStartArgs.SeconderID

			' Mover and seconder votes are recorded only when their ids are above 0.
			If voteStartArgs.MoverID > 0 Then newVoteInfo.SetUserVote(voteStartArgs.MoverID, voteStartArgs.MoverVote)
			If voteStartArgs.SeconderID > 0 Then newVoteInfo.SetUserVote(voteStartArgs.SeconderID, voteStartArgs.SeconderVote)
		End If

		' VoteInfo is not set here; it changes when the server's vote messages reach
		' HandleVoteMessage, and the caller gets the locally built object.
		SendMessage(Of VoteInfoMessage)(EBMessageType.CreateVoteMessage, newVoteInfo)

		Return newVoteInfo
	End Function

       Public Sub VoteSend(Vote As EBVote)
           ' Only sends the vote; local vote state changes when the server broadcasts the result.
           SendMessage(EBMessageType.VoteSubmitMessage, New VoteSubmitMessage With {.Vote = Vote})
       End Sub
       Public Sub VoteEnd(Optional cancelled As Boolean = False)
           ' Requests the end of the vote; the local vote ends when the server's broadcast
           ' arrives.
           SendMessage(EBMessageType.BroadcastVoteEndRequest, New VoteEndRequestMessage With {.Cancelled = cancelled})
       End Sub
       Private Sub HandleVoteMessage(message As MessageWrapper)
           ' Vote info and history are each mapped from the message, with the current values as
           ' fallbacks when the message does not carry them.
           VoteInfo = MessageWrapperMapper.TryGetVoteInfo(message, VoteInfo, True)

           SyncLock mVoteHistoryLock
               mVoteHistory = MessageWrapperMapper.TryGetVoteHistory(message, mVoteHistory)
           End SyncLock

           If message.MessageType = EBMessageType.BroadcastVoteEvent Then
               ' For a broadcast event, the vote is read back from the updated history by its item
               ' list, with the current vote as the fallback, and is marked with the time the
               ' client received it.
               VoteInfo = mVoteHistory.GetVoteInfo(VoteInfo.VoteItems, VoteInfo, False)
               VoteInfo.LastUpdatedClient = Now
           End If
       End Sub

       Private Sub RefreshStickyNotes(message As MessageWrapper)
           mStickyNotes = MessageWrapperMapper.TryGetUserNotes(message, mStickyNotes)
       End Sub

       Private Sub RefreshAnnotations(oMessage As MessageWrapper)
       End Sub

			Private Sub HandleTimerUpdate(message As MessageWrapper)
           'Here we will handle broadcast from the server for a timer update
           mTimerInfo = MessageWrapperMapper.TryGetTimer(message, mTimerInfo)
       End Sub

       ''' <summary>
       ''' Set by the host application; HandleClientVersionReceived compares it with the server's
       ''' version.
       ''' </summary>
       Private miClientVersion As System.Version

       Public Property ClientVersion As System.Version
           Set(value As System.Version)
               miClientVersion = value
           End Set
           Get
               Return miClientVersion
           End Get
       End Property

       ''' <summary>
       ''' Invoked to close the hosting form when an update has been scheduled to run on exit.
       ''' </summary>
       Private moFormClose As Action
       Public Property FormCloseAction As Action
           Get
               Return moFormClose
           End Get
           Set(value As Action)
               moFormClose = value
           End Set
       End Property

       ''' <summary>
       ''' Client 2.1 with server 2.3 and available 2.3 runs the update check; with available 2.4 it
       ''' warns the user to update; client 2.5 with server 2.3 warns that the presenter should
       ''' update; equal versions, a missing ClientVersion or a test run show nothing.
       ''' </summary>
       Private Sub HandleClientVersionReceived(message As MessageWrapper)
           Dim vim = MessageWrapperMapper.TryMap(Of VersionInfoMessage)(message, Nothing, True)

           If vim Is Nothing Then Exit Sub

           Dim serverVersion = vim.ServerVersion.ToSystemVersion
           Dim availableVersion = vim.AvailableVersion.ToSystemVersion
           Dim currentClientVersion = Me.ClientVersion

           If currentClientVersion IsNot Nothing AndAlso Not M2Common.Util.IsRunningTests Then
               Dim message2 = "You are currently running version " & currentClientVersion.ToString & " while the presenter is running version " & serverVersion.ToString & ". This may result in unexpected behavior."
               If currentClientVersion.CompareTo(serverVersion) < 0 AndAlso serverVersion.CompareTo(availableVersion) = 0 Then 'if client version is less than server version, and the server version is the same as available version, then show a dialog asking if they want to update now
                   ' If the update check schedules an install on exit, the app is set to reopen
                   ' this session on next start, options are saved, and the form is closed through
                   ' FormCloseAction.
                   Main.App.CheckForUpdates(False, True)

                   If Main.App.RunUpdateOnExit Then
                       Main.App.LaunchEboardroomOnNextStartup = True
                       Main.App.SaveUserOptions()

                       If FormCloseAction IsNot Nothing Then
                           FormCloseAction.Invoke()
                       End If
                   End If
               ElseIf currentClientVersion.CompareTo(serverVersion) < 0 AndAlso serverVersion.CompareTo(availableVersion) <> 0 Then 'if client version is less than server version, and the server version is different than the available version, assume that the user has not installed the latest version, recommend they install the latest version
                   message2 &= " It is highly recommended that you update to version " & serverVersion.ToString & " as soon as possible."
                   ' MsgBox blocks until dismissed, so it runs on a thread pool thread to keep the
                   ' message loop reading; SystemModal keeps the box above other windows.
                   Threading.ThreadPool.QueueUserWorkItem(Sub(state) MsgBox(message2, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal, "Software Version Conflicts"))
               ElseIf currentClientVersion.CompareTo(serverVersion) > 0 Then 'if client version is greater than server version, recommend the presenter and attendee install the latest version
                   message2 &= " It is highly recommended that the presenter update to version " & currentClientVersion.ToString & " as soon as possible."
                   Threading.ThreadPool.QueueUserWorkItem(Sub(state) MsgBox(message2, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.SystemModal, "Software Version Conflicts"))
               End If
           End If

       End Sub

       ''' <summary>
       ''' Appends the current time to the list for the message's type, creating the list on that
       ''' type's first failure.
       ''' </summary>
       Private Sub RecordMessageError(oErrorTimeStamps As Dictionary(Of EBMessageType, List(Of DateTime)), oMessage As MessageWrapper)
           If Not oErrorTimeStamps.ContainsKey(oMessage.MessageType) Then
               oErrorTimeStamps.Add(oMessage.MessageType, New List(Of DateTime))
           End If
           oErrorTimeStamps(oMessage.MessageType).Add(DateTime.Now)
       End Sub
       ''' <summary>
       ''' Counts failures of one type no older than iSeconds: with iSeconds 30, a failure 31
       ''' seconds ago is not counted and one 29 seconds ago is. Unknown types give 0.
       ''' </summary>
       Private Function GetErrorsInTimeFrame(oErrorTimeStamps As Dictionary(Of EBMessageType, List(Of DateTime)), iMessageType As EBMessageType, iSeconds As Integer) As Integer
           If Not oErrorTimeStamps.ContainsKey(iMessageType) Then Return 0
           Dim iStartTime As New DateTime
           iStartTime = DateTime.Now
           iStartTime = iStartTime.AddSeconds(-iSeconds)

           Dim iErrorCount As Integer = 0
           Dim iErrorList As List(Of DateTime) = oErrorTimeStamps(iMessageType)
           For Each iTime In iErrorList
               If iTime >= iStartTime Then
                   iErrorCount += 1
               End If
           Next

           Return iErrorCount
       End Function

	''' <summary>
	''' Every error the connection has queued is logged, and only the last one is rethrown, so
	''' callers see one exception per check.
	''' </summary>
	Private Sub CheckConnectionErrors()
		Dim recentErrors = Connection.DequeueErrors
		For Each item In Util.Ne(recentErrors)
			Logger.Log(item.Error.Message, True)
		Next
		If recentErrors IsNot Nothing AndAlso recentErrors.Count > 0 Then
			recentErrors.LastOrDefault.ThrowError()
		End If
	End Sub

	''' <summary>
	''' Private, so the current minutes item id is reachable here only through the
	''' IEBCurrentItemProvider interface.
	''' </summary>
	Private ReadOnly Property EBClient_CurrentMinutesItemID As Long Implements IEBCurrentItemProvider.CurrentMinutesItemID
		Get
			Return MinutesCurrentItemID
		End Get
	End Property

   End Class
