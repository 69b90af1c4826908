' Runs a TCP message server on port 8100 that admits client connections, checks their credentials
' and keeps the shared meeting state: vote, vote history, timer, agenda outline, current items,
' file list, speaker queue and video URL. Each client change is applied to that state and then
' sent on to every authenticated connection. Some messages go only to the clerk's own connection.
' A background worker started by Start loops until the shared running flag is cleared. Each pass
' answers UDP locator requests on the same port number, accepts pending TCP clients and drains
' each connection's inbound messages into per-type handlers. File transfers and delayed deliveries
' to the clerk run on thread-pool threads. The connection list, vote history, sticky notes and
' file list each have their own lock. Text comparisons with "=" in this file ignore case because
' of Option Compare Text.
Option Compare Text

Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Logic
Imports EBoardroom.Mapping
Imports EBoardroom.Messages
Imports M2Common
Imports M2Common.Main
Imports M2Common.Model.Abstraction
Imports M2Common.Model.Logic
Imports MinuteTraq.EBoardroom
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
Imports System.Text
Imports System.IO
Imports System.Xml

Partial Public Class EBServer
	Implements EBoardroom.IEBAuthenticationProvider, IEBCurrentItemProvider

	''' <summary>
	''' Idle wait in milliseconds for a worker pass that found no new clients and no messages; it is
	''' also the retry interval for delayed deliveries to the clerk.
	''' </summary>
	Private Const SERVER_POLL_INTERVAL As Integer = 50
	Private moWorker As Thread
	''' <summary>
	''' One port number serves both the TCP listener and the UDP locator socket. TCP and UDP port
	''' spaces are separate, so the two do not collide.
	''' </summary>
	Private miPortNum As Integer = 8100
	Private moListener As TcpListener
	Private moFormatter As New BinaryFormatter()
	Private moLocator As UdpClient
	Private msLocatorDescription As String

	''' <summary>
	''' Shared across all instances. Clearing it ends the worker loop and any pending clerk-delivery
	''' retry loops.
	''' </summary>
	Public Shared EBServerRunningFlag As Boolean = False
	Private msAgencyServer As String
	Private msAgencyName As String

	''' <summary>
	''' Sorted display names built by FillBoardMemberNames. They are joined with commas into every
	''' locator reply.
	''' </summary>
	Private maBoardMemberLogins As String()

	''' <summary>
	''' Receives credential checks and lookups. This class's own IEBAuthenticationProvider members
	''' forward to it unchanged.
	''' </summary>
	Private mAuthenticationProvider As EBoardroom.IEBAuthenticationProvider


	''' <summary>
	''' Replaced wholesale by HandleTimer and InitializeTimer, so other code should read it through
	''' the Timer property rather than cache it.
	''' </summary>
	Private moTimer As New EBTimerInfo

	''' <summary>
	''' Guarded by SyncLock on the list itself. Loops work on array snapshots from Connections so
	''' that CloseConnection can remove entries while they iterate.
	''' </summary>
	Private moConnections As New List(Of IConnection)

	Private mMeetingInfo As New MeetingInfoMessage()
	Private mVideoURL As New VideoMessage()
	Private mFileResources As New FileResourceList()
	Private mVoteInfo As New EBVoteInfo()
	Private mLocalIpAddress As String
	''' <summary>
	''' Nothing until MergeVoteHistory adopts the first non-null history. Merges into it happen
	''' under mVoteHistoryLock.
	''' </summary>
	Friend mVoteHistory As EBVoteInfoCollection
	Private mVoteHistoryLock As New Object
	''' <summary>
	''' Its first item is reported as CurrentMinutesItemID.
	''' </summary>
	Private mCurrentItems As New AgendaCurrentItemsMessage()
	Private mUsers As New EBUsersCollection()
	''' <summary>
	''' Nothing until a clerk sends an Outline or merge message. OutlineRequest replies with
	''' whatever is stored, including Nothing.
	''' </summary>
	Private mOutline As OutlineMessage
	Private mStickyNotes As UserNoteDetail()
	Private mStickyNotesLock As New Object

	''' <summary>
	''' Created on first use by the SpeakerQueue property.
	''' </summary>
	Private moSpeakerQueue As EBSpeakerQueue

	Private mSpeakerSignupHandler As SpeakerSignupHandler
	Private mSpeakerQueueSyncHelper As EBSpeakerQueueSyncHelper
	Private mSettings As EBSettings
	Public Event LogWrite(ByVal Text As String)

	''' <summary>
	''' The local IP address is computed once here and reused in every locator reply, so address
	''' changes after construction are not reported.
	''' </summary>
	Public Sub New(ByVal oAuthenticationProvider As EBoardroom.IEBAuthenticationProvider, ByVal settings As EBSettings,
				   ByVal speakerSignupHandler As SpeakerSignupHandler,
				   ByVal speakerQueueSyncHelper As EBSpeakerQueueSyncHelper)
		mAuthenticationProvider = oAuthenticationProvider
		mSettings = settings
		mSpeakerSignupHandler = speakerSignupHandler
		mSpeakerQueueSyncHelper = speakerQueueSyncHelper
		mLocalIpAddress = GetLocalIpAddress()
	End Sub

	Friend Property VoteInfo() As EBVoteInfo
		Get
			Return mVoteInfo
		End Get
		Set(ByVal Value As EBVoteInfo)
			mVoteInfo = Value
		End Set
	End Property

	''' <summary>
	''' Creates the queue on first access and passes this server to it.
	''' </summary>
	Private ReadOnly Property SpeakerQueue() As EBSpeakerQueue
		Get
			If moSpeakerQueue Is Nothing Then
				moSpeakerQueue = New EBSpeakerQueue(Me)
			End If
			Return moSpeakerQueue
		End Get
	End Property

	Public ReadOnly Property Timer() As EBTimerInfo
		Get
			Return moTimer
		End Get
	End Property

	Public Property LocatorDescription() As String
		Get
			Return msLocatorDescription
		End Get
		Set(ByVal Value As String)
			msLocatorDescription = Value
		End Set
	End Property


	''' <summary>
	''' Rebuilds both the locator name list and the user collection from attendance rows that have a
	''' UserID.
	''' </summary>
	Public Sub FillBoardMemberInfo(ByVal ds As DB)
		FillBoardMemberNames(ds)
		mUsers.Fill(ds.Attendance.FindTableRows(Of DB_1_0.AttendanceRow)("UserID IS NOT null", "", DataViewRowState.None).ToArray())
	End Sub


	Public Property AgencyServer() As String
		Get
			Return msAgencyServer
		End Get
		Set(ByVal Value As String)
			msAgencyServer = Value
		End Set
	End Property

	Public Property AgencyName() As String
		Get
			Return msAgencyName
		End Get
		Set(ByVal Value As String)
			msAgencyName = Value
		End Set
	End Property

	''' <summary>
	''' Yields 0 when no meeting info exists, and that value is what locator replies then carry.
	''' </summary>
	Private ReadOnly Property MeetingID() As Integer
		Get
			If mMeetingInfo Is Nothing Then
				Return 0
			Else
				Return mMeetingInfo.MeetingID
			End If
		End Get
	End Property

	''' <summary>
	''' Reflects the worker thread's liveness, not EBServerRunningFlag. Between Start and the
	''' thread's first run, or after the flag clears, the two can differ.
	''' </summary>
	Public ReadOnly Property IsRunning() As Boolean
		Get
			Return moWorker IsNot Nothing AndAlso moWorker.IsAlive
		End Get
	End Property


	''' <summary>
	''' Returns a copy taken under the lock, so callers can enumerate it while connections are added
	''' or removed.
	''' </summary>
	Public ReadOnly Property Connections() As IConnection()
		Get
			SyncLock moConnections
				Return moConnections.ToArray()
			End SyncLock
		End Get
	End Property

	''' <summary>
	''' Only connections with valid credentials and Authenticated status qualify. Every
	''' SendMessageAll broadcast goes through this filter, so a freshly accepted client receives
	''' nothing broadcast until it authenticates.
	''' </summary>
	Public ReadOnly Property ConnectionsValidUsers() As IConnection()
		Get
			SyncLock moConnections
				Return moConnections.FindAll(Function(oItem As IConnection) oItem.Credentials.IsValidUser AndAlso oItem.Status = EBConnectionStatus.Authenticated).ToArray()
			End SyncLock
		End Get
	End Property

	''' <summary>
	''' Returns True only when the connection reports Closed and has already been removed from the
	''' list. If taking the copy throws, it answers False and a file transfer using it keeps going.
	''' </summary>
	Private Function IsConnectionFullyClosed(ByVal connection As IConnection) As Boolean
		If connection.Status = EBConnectionStatus.Closed Then
			Try
				Return Not moConnections.ToArray().Contains(connection)
			Catch ex As Exception
				Return False
			End Try
		End If
		Return False
	End Function


	''' <summary>
	''' Prefixes a 12-hour clock time with hundredths, for example 14:05:09.123 becomes "02:05:09.12
	''' - text". It only raises LogWrite and does not write to EBDiagnostic.
	''' </summary>
	Private Sub Log(ByVal Text As String)
		Text = Now().ToString("hh:mm:ss.ff") & " - " & Text
		RaiseEvent LogWrite(Text)
	End Sub

	''' <summary>
	''' Sends the text unchanged to both EBDiagnostic and the LogWrite event.
	''' </summary>
	Private Sub LogRelay(ByVal Text As String)
		EBDiagnostic.LogMessage(Text)
		RaiseEvent LogWrite(Text)
	End Sub

	' This function allows the real time vote results to be true
	' or false 
	Public Sub SetRealTimeVoteResults(ByVal fValue As Boolean)
		' Both the settings object and the broadcast meeting info must carry the flag, because
		' clients learn of it only through the MeetingInfo message sent next.
		mSettings.ShowVoteResultsInRealTime = fValue
		mMeetingInfo.ShowVoteResultsInRealTime = fValue

		SendMessageAll(EBMessageType.MeetingInfo, mMeetingInfo)
	End Sub

	''' <summary>
	''' An empty filter selects every UserComment row. The array is replaced as a whole under the
	''' lock so readers never see a partly built list.
	''' </summary>
	Public Sub RefreshStickyNotes(ByVal ds As DB)
		SyncLock mStickyNotesLock
			mStickyNotes = ds.UserComment().FindTableRows(Of DB_1_0.UserCommentRow)("", "", DataViewRowState.None).Select(Function(c)
																															   Return c.ToDetailModel()
																														   End Function).ToArray()
		End SyncLock
	End Sub

	Public Sub RefreshAnnotations(ByVal ds As DB, ByVal fReplaceAll As Boolean)
	End Sub
#Region "Service Control Functions"

	''' <summary>
	''' Order matters: the vote is reset, the listener and locator are opened, and the running flag
	''' is set before the worker starts. If the flag were set later, DoWork's loop condition would
	''' be false and the thread would exit at once.
	''' </summary>
	Public Sub Start()
		mVoteInfo.Reset()
		' An address of 0 is IPAddress.Any, so the listener accepts clients on every local
		' interface.
		moListener = New TcpListener(New IPEndPoint(0, miPortNum))
		' The port is free again as soon as a stopped server's connections close (their TIME_WAIT holds it on Linux).
		moListener.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
		moListener.Start()

		' Opens the UDP socket that answers discovery requests on the same port number.
		StartLocator()

		EBServerRunningFlag = True
		moWorker = New Thread(AddressOf DoWork)
		' As a background thread the worker does not keep the process alive on exit.
		moWorker.IsBackground = True
		moWorker.Name = "EB Server Worker"
		moWorker.Start()

		EBDiagnostic.Initialize("CLERK")
	End Sub

	''' <summary>
	''' Binds a UDP socket to the server port. A short send and receive timeout keeps one locator
	''' exchange from stalling the worker loop.
	''' </summary>
	Private Sub StartLocator()
		moLocator = New UdpClient(miPortNum)
		moLocator.EnableBroadcast = True

		'NOTE: Set the send timeout based on the diagnostic method description here:
		'https://docs.microsoft.com/en-us/dotnet/api/system.net.sockets.udpclient.dontfragment?view=netframework-4.7.2
		'[The DontFragment property can be used during network diagnostics. These diagnostic methods must send 
		'datagrams and expect a response. If no response is received within the expected time frame, the sending 
		'application can try again with a larger TimeToLive value.]
		'I am also setting the receivetimeout which if left at the default of 0, will block which is not what we want.
		moLocator.Client.SendTimeout = 500
		moLocator.Client.ReceiveTimeout = 500
	End Sub

	''' <summary>
	''' On Error Resume Next lets every teardown step run even if an earlier one throws. Connections
	''' are closed before the flag is cleared. The 100 ms pause, two poll intervals, gives the
	''' worker a chance to leave its loop before it is aborted.
	''' </summary>
	Public Sub [Stop]()
		On Error Resume Next

		StopLocator()


		If moListener IsNot Nothing Then
			moListener.Stop()
			moListener = Nothing
		End If

		' Iterates a snapshot because CloseConnection removes each entry from moConnections. Each
		' close also broadcasts the reduced online-user list to those still connected.
		For Each oConnection In Connections
			Me.CloseConnection(oConnection, "Service Stopping")
		Next

		moConnections.Clear()

		EBServerRunningFlag = False
		Thread.Sleep(100)

		' A local copy is used because moWorker is cleared here while the thread may still be
		' finishing.
		Dim lWorker As Thread = moWorker
		If lWorker IsNot Nothing Then
			If lWorker.IsAlive Then
				lWorker.Abort()
				lWorker.Interrupt()
			End If
			moWorker = Nothing
		End If

	End Sub

	Private Sub StopLocator()
		If moLocator IsNot Nothing Then
			moLocator.Close()
			moLocator = Nothing
		End If
	End Sub

	''' <summary>
	''' Worker loop. It polls locator requests, new clients and connection traffic, and sleeps only
	''' after a pass with nothing to do.
	''' </summary>
	Private Sub DoWork()
		Dim fAnyDataReceived As Boolean = False

		Log("EB Server Started")
		Try

			Do While EBServerRunningFlag
				CheckLocatorRequests()
				' VB "Or" does not short-circuit, so CheckNewConnections and ServiceConnections
				' both run on every pass. fAnyDataReceived stays False, so the sleep is skipped
				' exactly when a client was accepted or a message was processed.
				If Not (fAnyDataReceived Or Me.CheckNewConnections() Or Me.ServiceConnections()) Then
					Thread.Sleep(SERVER_POLL_INTERVAL)
				End If
			Loop
		Catch ex As ThreadAbortException
			' Stop's Abort of a still-running worker lands here.
			Log("EB Server Stopping (Thread Abort Received)")
			EBDiagnostic.LogMessage("EB Server Stopping (Thread Abort Received)")
		Catch ex As Exception
			Log("ERROR in EBServer Worker Thread: " & ex.Message)
			EBDiagnostic.LogMessage("ERROR in EBServer Worker Thread: " & ex.Message)
		Finally
			' If the loop ended through an exception while the flag was still set, Stop tears
			' everything down. When Stop itself ended the loop, the flag is already False and Stop
			' is not entered again.
			If EBServerRunningFlag Then Me.Stop()
		End Try
	End Sub

	''' <summary>
	''' Chooses an IPv4, non-loopback address on an interface that is up and has a gateway. A DHCP
	''' address reached past the first test returns at once. Otherwise a DNS-eligible manual address
	''' beats a non-eligible one. Example: non-eligible manual A is kept first, eligible manual B
	''' replaces it, and a DHCP address C is then returned. Returns an empty string when nothing
	''' qualifies.
	''' </summary>
	Public Function GetLocalIpAddress() As String
		Dim currentUseableAddress As UnicastIPAddressInformation = Nothing
		For Each oInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
			If oInterface.OperationalStatus <> OperationalStatus.Up Then
				Continue For
			End If

			Dim properties As IPInterfaceProperties = oInterface.GetIPProperties()
			' Interfaces without any gateway address are skipped entirely.
			If properties.GatewayAddresses.Count = 0 Then
				Continue For
			End If

			For Each unicastAddress As UnicastIPAddressInformation In properties.UnicastAddresses
				If unicastAddress.Address.AddressFamily = AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(unicastAddress.Address) Then
					Try
					' A non-eligible address is kept only if nothing has been chosen yet. An
					' eligible address, or any address seen after one was chosen, falls to the
					' origin test below.
					If Not unicastAddress.IsDnsEligible AndAlso currentUseableAddress Is Nothing Then
						currentUseableAddress = unicastAddress
					Else
						If unicastAddress.PrefixOrigin <> PrefixOrigin.Dhcp Then
							If currentUseableAddress Is Nothing OrElse Not currentUseableAddress.IsDnsEligible Then
								currentUseableAddress = unicastAddress
							End If
						Else
							Return unicastAddress.Address.ToString()
						End If
					End If
					Catch ex As NotImplementedException
						' Mono knows no DNS eligibility or prefix origin: the first such address serves.
						Return unicastAddress.Address.ToString()
					End Try
				End If
			Next
		Next

		Return If(currentUseableAddress IsNot Nothing, currentUseableAddress.Address.ToString(), String.Empty)
	End Function

	''' <summary>
	''' Answers one queued discovery datagram per worker pass. Its content is ignored. The reply is
	''' tab-separated: machine name, locator description, comma-joined board member names, local IP
	''' and meeting ID.
	''' </summary>
	Private Sub CheckLocatorRequests()
		Try
			' Checking Available first means Receive is called only when a datagram is waiting, so
			' the worker never blocks here.
			If moLocator Is Nothing OrElse moLocator.Available <= 0 Then Exit Sub
			Dim oClientAddress As New IPEndPoint(IPAddress.Broadcast, miPortNum)
			' Receive overwrites oClientAddress with the sender's endpoint, so the reply goes back
			' to the requester and not to the broadcast address it was created with.
			Dim oBytes() As Byte = moLocator.Receive(oClientAddress)

			Dim lLogins As String = String.Join(",", maBoardMemberLogins) 'Adding LoginName 
			oBytes = UTF8Encoding.UTF8.GetBytes(My.Computer.Name + vbTab + LocatorDescription + vbTab + lLogins + vbTab + mLocalIpAddress + vbTab + CStr(MeetingID))

			moLocator.Send(oBytes, oBytes.Length, oClientAddress)
		Catch ex As Exception
			Log("Error Checking Locator Requests: " + ex.Message)
			' String.Contains compares exactly and ignores Option Compare. When that socket error
			' appears, the socket is closed and bound again to the same port for the next pass.
			If ex.Message.Contains("An existing connection was forcibly closed by the remote host") Then
				StopLocator()
				StartLocator()
			End If
		End Try
	End Sub

	''' <summary>
	''' Accepts every pending client in one pass. Each is wrapped with the local user's name for the
	''' server side and added under the lock. Returns True if at least one client was accepted.
	''' </summary>
	Private Function CheckNewConnections() As Boolean
		Dim fAnyConnections As Boolean = False

		Do While moListener IsNot Nothing AndAlso moListener.Pending()
			Dim oConnection As IConnection = ConnectionFactory.CreateServerToClientConnection(moListener.AcceptTcpClient(), M2Common.Main.Master.CurrentUser.UserName)
			SyncLock moConnections
				moConnections.Add(oConnection)
			End SyncLock

			' New connections start without valid credentials. DispatchReceivedMessage accepts
			' only authenticate and disconnect requests from them.
			EBDiagnostic.LogMessage("User Connected - " & oConnection.Credentials.UserName)

			fAnyConnections = True
		Loop

		Return fAnyConnections
	End Function

	''' <summary>
	''' Removal happens first, so later snapshots, broadcasts and file-transfer cancellation checks
	''' no longer see the connection. On Error Resume Next lets the log entry and the online-user
	''' broadcast still happen if closing fails.
	''' </summary>
	Private Sub CloseConnection(ByVal connection As IConnection, Optional ByVal Reason As String = Nothing)
		On Error Resume Next
		SyncLock moConnections
			moConnections.Remove(connection)
		End SyncLock

		If Not connection.IsClosed Then connection.Close(Reason, False)

		EBDiagnostic.LogMessage("User disconnected - " & connection.Credentials.UserName)

		'Updating Users Profile when someon goes offline
		SendUsersOnline()
	End Sub

	''' <summary>
	''' Two passes over separate snapshots. The first drains received messages and may close
	''' connections. The second, taken afterwards, starts async sends and reads only on survivors
	''' and skips connections already busy. Returns whether any message was processed.
	''' </summary>
	Private Function ServiceConnections() As Boolean
		Dim anyMessage As Boolean = False

		'Service connections.
		For Each oConnection In Connections
			' The non-short-circuit "Or" makes every connection get serviced even after an earlier
			' one produced a message.
			anyMessage = anyMessage Or Me.ServiceConnection(oConnection)
		Next

		For Each connection In Connections
			If Not connection.IsSending Then
				connection.SendMessagesAsync()
			End If
			If Not connection.IsReceiving Then
				connection.ReadMessageAsync()
			End If
		Next

		Return anyMessage
	End Function

	''' <summary>
	''' Processes at most 10 messages per connection per pass so one busy client cannot starve the
	''' others. Example: 25 queued messages are handled as 10, 10 and then 5 over three passes. Any
	''' exception closes the connection.
	''' </summary>
	Private Function ServiceConnection(ByVal connection As IConnection) As Boolean
		Dim anyMessage As Boolean = False

		Dim messageCountdown As Integer = 10 'Don't allow an infinite number of messages to process for a given connection at any given time.
		Try
			Do
				Dim message As MessageWrapper = connection.CheckMessages()
				If message Is Nothing Then Exit Do
				anyMessage = True
				messageCountdown -= 1
				Me.DispatchReceivedMessage(connection, message)
			Loop While messageCountdown > 0

			' The dead-connection check comes after draining, so messages already received are
			' still dispatched.
			If connection.IsConnectionDead() Then
				Me.CloseConnection(connection, "Connection Timeout Period Elapsed")
			End If
			' Rethrows the last queued I/O error, which the Catch below turns into a logged close.
			Me.CheckConnectionErrors(connection)

		Catch ex As Exception
			Log("Error Receving Message from Established Connection: " & ex.Message)
			If Not connection.IsClosed Then CloseConnection(connection, ex.Message)
		End Try


		Return anyMessage
	End Function


#End Region

#Region "Message Handler Dispatcher"
	Private Sub DispatchReceivedMessage(ByVal oConnection As IConnection, ByVal message As MessageWrapper)

		' Before authentication only authenticate and disconnect requests are dispatched. Other
		' messages are dropped with no reply.
		If oConnection.Credentials.IsValidUser OrElse
		   message.MessageType = EBMessageType.AuthenticateRequest OrElse
		   message.MessageType = EBMessageType.DisconnectRequest Then

			Try
				Select Case message.MessageType
					' Log and exception text from one client is relayed to every authenticated
					' user.
					Case EBMessageType.LogText, EBMessageType.ExceptionText
						SendMessageAll(message.MessageType, message.MessageBody)

					Case EBMessageType.AuthenticateRequest
						HandleAuthenticate(oConnection, message)

					Case EBMessageType.StatusRequest
						HandleStatus(oConnection)

					Case EBMessageType.DisconnectRequest
						HandleDisconnect(oConnection, message)
					Case EBMessageType.Ping
						HandlePing(oConnection, message)

					' All seven vote message types go to HandleVote, which checks permissions and
					' branches on the type itself.
					Case EBMessageType.VoteStart
						HandleVote(oConnection, message)
					Case EBMessageType.VoteInfo
						HandleVote(oConnection, message)
					Case EBMessageType.VoteSubmit
						HandleVote(oConnection, message)
					Case EBMessageType.VoteEnd
						HandleVote(oConnection, message)
					Case EBMessageType.VoteHistoryUpdate
						HandleVote(oConnection, message)
					Case EBMessageType.VotePrompt
						HandleVote(oConnection, message)
					Case EBMessageType.VoteHistory
						HandleVote(oConnection, message)
					' All five timer types share HandleTimer, which picks the timer action from
					' the type.
					Case EBMessageType.TimerStart
						HandleTimer(oConnection, message)
					Case EBMessageType.TimerRestart
						HandleTimer(oConnection, message)
					Case EBMessageType.TimerPause
						HandleTimer(oConnection, message)
					Case EBMessageType.TimerStop
						HandleTimer(oConnection, message)
					Case EBMessageType.TimerInfo
						HandleTimer(oConnection, message)
					Case EBMessageType.FileResourceListRequest
						SendFileList(oConnection, True)
					Case EBMessageType.FileResourceRequest
						HandleFileRequest(oConnection, message)
					Case EBMessageType.Outline, EBMessageType.OutlineMergeToServer
						HandleAgendaUpdate(oConnection, message)
					Case EBMessageType.OutlineRequest
						oConnection.EnqueueMessage(EBMessageType.Outline, mOutline)
					Case EBMessageType.AgendaCurrentItemsUpdate
						HandleAgendaCurrentItem(oConnection, message)
					Case EBMessageType.VideoURLUpdate
						HandleVideoUpdate(oConnection, message)
					' Speaker-queue requests from members are forwarded to the clerk's connection,
					' with delayed retry if the clerk is not connected.
					Case EBMessageType.SpeakerQueueAction
						SendMessageToMinutesMakerClerk(message, True)
					Case EBMessageType.SpeakerQueueItemRequest
						SendMessageToMinutesMakerClerk(message, True)
					' The signup is recorded locally before being forwarded to the clerk.
					Case EBMessageType.SpeakerSignupRequest
						mSpeakerSignupHandler.AddSpeakerFromDigitalBoardroom(message)
						SendMessageToMinutesMakerClerk(message, True)
					Case EBMessageType.SpeakerSignupItemRequest
						mSpeakerSignupHandler.SendSpeakerSignupItems(oConnection, message)
					Case EBMessageType.SpeakerQueueAdd, EBMessageType.SpeakerQueueNextSpeaker,
						EBMessageType.SpeakerQueueStopSpeaking, EBMessageType.SpeakerQueueRemove, EBMessageType.SpeakerQueueReorder
						HandleSpeakerQueueAction(oConnection, message)
					Case Else
						' Unknown types are only logged. The sender receives no reply.
						Log("UNRECOGNIZED MESSAGE TYPE: " & CInt(message.MessageType))
				End Select
			Catch ex As Exception
				' A handler exception, including the permission refusals thrown by handlers, is
				' logged and returned to the sender under the original message type, so the client
				' can tie the error to its request.
				ExLog(ex, MTErrorLevel.Error, True)
				oConnection.EnqueueMessage(message.MessageType, New ExceptionMessage() With {.ErrorMessage = ex.Message})
			End Try
		End If

	End Sub
#End Region

#Region "Message Handlers"

	''' <summary>
	''' Valid users only. While a vote is open the reply is a VotePrompt with missing votes filled
	''' in. Otherwise it is a status message with the current items, the voting flag and the outline
	''' item count, which is 0 without an outline.
	''' </summary>
	Private Sub HandleStatus(ByVal oConnection As IConnection)
		If oConnection.Credentials.IsValidUser Then
			If mVoteInfo.IsVoting Then
				mVoteInfo.FillNoVotes(mUsers)
				oConnection.EnqueueMessage(EBMessageType.VotePrompt, mVoteInfo)
			Else
				Dim itemCount As Integer = 0
				If mOutline IsNot Nothing Then
					itemCount = mOutline.TotalItemCount
				End If

				Dim oResponse As New StatusResponseMessage() With {.CurrentItems = mCurrentItems.Items, .IsVoting = mVoteInfo.IsVoting, .TotalOutlineItems = itemCount}

				oConnection.EnqueueMessage(EBMessageType.StatusRequest, oResponse)
			End If
		End If
	End Sub

	''' <summary>
	''' Login, password and agency data are written into the connection's own credentials object,
	''' which the provider validates in place. On success the echoed credentials and startup data
	''' are queued.
	''' </summary>
	Private Sub HandleAuthenticate(ByVal oConnection As IConnection, ByVal message As MessageWrapper)
		If message IsNot Nothing Then
			Dim oRequest As AuthenticateMessage = TryCast(message.MessageBody, AuthenticateMessage)

			If oRequest IsNot Nothing Then
				oConnection.Credentials.SetUserLoginAndPassword(oRequest.UserLogin, oRequest.Password)
				oConnection.Credentials.AgencyServer = Me.AgencyServer
				oConnection.Credentials.AgencyName = Me.AgencyName

				mAuthenticationProvider.AuthenticateNewConnection(oConnection.Credentials)

				If oConnection.Credentials.IsValidUser Then
					'grant permission
					oConnection.EnqueueMessage(EBMessageType.AuthenticateRequest, oConnection.Credentials)

					SendStartupData(oConnection)
				Else
					'Reject
					oConnection.SendMessageNow(New MessageWrapper(EBMessageType.AuthenticateRequest, oConnection.Credentials))
					CloseConnection(oConnection, "Invalid User Name or Password")
				End If
			End If
		End If
	End Sub

	Private Sub HandleDisconnect(ByVal oConnection As IConnection, ByVal oMessage As MessageWrapper)
		Dim disconnectRequest As DisconnectMessage = MessageWrapperMapper.TryMap(Of DisconnectMessage)(oMessage, New DisconnectMessage(), False)
		' The reason text sent by the client is appended to the close reason that gets logged.
		CloseConnection(oConnection, "Disconnect Received from Client - " & disconnectRequest.Reason)
	End Sub

	Private Sub HandlePing(ByVal oConnection As IConnection, ByVal oMessage As MessageWrapper)
		' Ping replies echo the same wrapper back to the sender.
		oConnection.EnqueueMessage(oMessage)
	End Sub
#End Region

#Region "Data Send Methods"

	Private Sub SendClientVersionInfo(ByVal oConnection As IConnection)
		' The version message pairs this program's client version with the latest version named in
		' the auto-update information.
		Dim lVersionNode As XmlNode = Main.App.AutoUpdateInfo(False)
		Dim lVersionInfo As New VersionInfoMessage
		lVersionInfo.ServerVersion = New VersionNumber(MinuteTraqApp.ClientVersion)
		lVersionInfo.AvailableVersion = New VersionNumber(Main.App.GetAutoUpdateLatestAvailableVersion(lVersionNode))
		oConnection.EnqueueMessage(EBMessageType.VersionInfo, lVersionInfo)
	End Sub

	Private Sub SendUsersOnline()

		' Lists authenticated, valid, non-offline connections. The user named "MIBEVEL_EBKiosk"
		' and the local user's own ID are removed. Under Option Compare Text the name test ignores
		' case.
		Dim lUserList As UserOnlineView() = ConnectionsValidUsers.Where(Function(c) Not c.IsOffline).Select(Function(c) New UserOnlineView With {.UserID = c.Credentials.UserID, .UserName = c.Credentials.UserName}).ToArray()

		lUserList = lUserList.Where(Function(u) Not u.UserName = "MIBEVEL_EBKiosk" AndAlso Not u.UserID = M2Common.Main.Master.CurrentUser.UserID).ToArray
		SendMessageAll(EBMessageType.OnlineUsers, New UsersOnlineMessage() With {.UsersOnline = lUserList})
	End Sub

	Public Sub SendAttendanceInfo()
		SendMessageAll(EBMessageType.Attendance, mUsers)
	End Sub

	Public Sub SendFileAll(ByVal Description As String, ByVal oFile As EBFileResource)
		' Each authenticated user gets a separate thread-pool transfer of the file.
		For Each c In ConnectionsValidUsers
			SendFile(c, oFile)
		Next
	End Sub

	Public Sub SendFile(ByVal oConnection As IConnection, ByVal oFile As EBFileResource)
		' Runs on the thread pool so a large file does not stall the worker loop. The connection
		' and the file travel as a two-element object array.
		ThreadPool.QueueUserWorkItem(AddressOf SendFileInternal, New Object() {oConnection, oFile})
	End Sub

	''' <summary>
	''' Sends a start message, then numbered chunks beginning at order 1, until Read returns 0.
	''' Chunk size adapts: it starts at 50,000, a send under 100 ms adds 50,000, a send over 200 ms
	''' removes 50,000, and anything between leaves it. For example 50,000 → 100,000 → 150,000 →
	''' 100,000. Bounds are 50,000 and 5,000,000. Errors, including cancellation, are only logged.
	''' </summary>
	Private Sub SendFileInternal(ByVal stateArray As Object)
		Dim oStream As FileStream = Nothing
		Try

			Dim values As Object() = CType(stateArray, Object())
			Dim oConnection As IConnection = CType(values(0), IConnection)
			Dim oFile As EBFileResource = CType(values(1), EBFileResource)
			Dim oFileInfo As New FileInfo(oFile.LocalPath)
			If Not oFileInfo.Exists Then
				Throw New Exception("ERROR Sending File because file does not exist: " & oFile.ResourcePath)
			End If


			Dim lChunkSize As Integer = 50000
			' 5,000,000 bytes (indices 0 to 4999999), matching the largest chunk size allowed
			' below.
			Dim buff(4999999) As Byte
			Dim lCount As Integer = 0
			oStream = File.OpenRead(oFile.LocalPath)
			Dim oFileTransfer As FileTransferMessage = oFile.CreateFileTransferMessage()
			Dim oFileTransferChunk As FileTransferChunkMessage = Nothing

			oConnection.SendMessageNow(New MessageWrapper(EBMessageType.FileResourceStart, oFileTransfer))
			Dim lOrder As Integer = 0
			Dim lTotalBytesSent As Integer = 0

			EBDiagnostic.LogMessage("Starting File Transfer", oFileTransfer.FileSize.ToString())
			Do
				lCount = oStream.Read(buff, 0, lChunkSize)
				If lCount > 0 Then
					oFileTransferChunk = oFileTransfer.CreateChunkMessage()
					' Each chunk gets a new array of exactly lCount bytes because the message
					' keeps a reference while the shared buffer is refilled by the next Read.
					Dim dat(lCount - 1) As Byte
					Array.Copy(buff, dat, lCount)
					lOrder += 1
					oFileTransferChunk.FileChunk = dat
					oFileTransferChunk.ChunkSize = dat.Length
					oFileTransferChunk.ChunkOrder = lOrder
					lTotalBytesSent += dat.Length
					EBDiagnostic.LogMessage("Sending File Bytes", dat.Length.ToString(), lTotalBytesSent.ToString())
					Dim startTime As DateTime = Now()

					oConnection.SendMessageNow(New MessageWrapper(EBMessageType.FileResourceChunk, oFileTransferChunk))

					Dim elapsedTime As Double = Now.Subtract(startTime).TotalMilliseconds
					If elapsedTime < 100 Then
						'If sent very quickly, increase chunk size up to 5 MB.
						'Size increases by 50K each time.
						lChunkSize = Math.Min(5000000, lChunkSize + 50000)
					ElseIf elapsedTime > 200 Then
						'If taking a big longer, decrease chunk down to 50k in 50K increments.
						lChunkSize = Math.Max(50000, lChunkSize - 50000)
					End If

					' Dropping the reference after the send frees the chunk's memory before the
					' next read.
					oFileTransferChunk.FileChunk = Nothing
					' Checked after each chunk, so closing the connection stops the transfer
					' within one chunk.
					If IsConnectionFullyClosed(oConnection) Then
						Throw New Exception("File Transfer cancelled because the Connection was closed.")
					End If

				End If
			Loop While lCount <> 0

		Catch ex As Exception
			Log("ERROR SENDING FILE: " & ex.Message)
		Finally
			If oStream IsNot Nothing Then oStream.Close()
		End Try
	End Sub

	''' <summary>
	''' The new resource is broadcast with the whole list to every authenticated user, without
	''' re-reading file details from disk.
	''' </summary>
	Public Sub AddFileResource(ByVal ResourcePath As String, ByVal LocalPath As String, ByVal Description As String, ByVal Permission As EBFileResourcePermission)
		SyncLock mFileResources
			mFileResources.Add(ResourcePath, New EBFileResource(ResourcePath, LocalPath, Description, Permission))
		End SyncLock

		SendFileList()
	End Sub

	''' <summary>
	''' Removal is not broadcast. Clients see it only with the next list that is sent.
	''' </summary>
	Public Sub RemoveFileResource(ByVal ResourcePath As String)
		SyncLock mFileResources
			mFileResources.Remove(ResourcePath)
		End SyncLock
	End Sub

	Public ReadOnly Property FileResources() As EBFileResource()
		Get
			SyncLock mFileResources
				Return mFileResources.Values.ToArray()
			End SyncLock
		End Get
	End Property

	''' <summary>
	''' With RefreshList, each entry's modified time and size are re-read from disk and entries
	''' whose file is gone are removed. That loop runs over the FileResources snapshot, so removal
	''' during it is allowed. Example: a resource whose local file was deleted is absent from the
	''' list sent. The list goes to one connection or to all authenticated users.
	''' </summary>
	Private Sub SendFileList(Optional ByVal oConnection As IConnection = Nothing, Optional ByVal RefreshList As Boolean = False)
		If RefreshList Then
			For Each oResource In FileResources
				Dim fi As New FileInfo(oResource.LocalPath)
				If fi.Exists Then
					oResource.Modified = fi.LastWriteTime
					oResource.FileSize = fi.Length
				Else
					RemoveFileResource(oResource.ResourcePath)
				End If
			Next
		End If

		If oConnection IsNot Nothing Then
			oConnection.EnqueueMessage(EBMessageType.FileResourceListRequest, mFileResources)
		Else
			SendMessageAll(EBMessageType.FileResourceListRequest, mFileResources)
		End If
	End Sub

	Public ReadOnly Property MeetingInfo() As MeetingInfoMessage
		Get
			Return mMeetingInfo
		End Get
	End Property

	''' <summary>
	''' Without a connection argument the meeting info goes to all authenticated users.
	''' </summary>
	Private Sub SendMeetingInfo(Optional ByVal oConnection As IConnection = Nothing)
		If oConnection IsNot Nothing Then
			oConnection.EnqueueMessage(EBMessageType.MeetingInfo, mMeetingInfo)
		Else
			SendMessageAll(EBMessageType.MeetingInfo, mMeetingInfo)
		End If

	End Sub

	''' <summary>
	''' The clerk's connection is the first authenticated one whose UserID equals the local current
	''' user's. If none is found and retry is allowed, delivery is handed to a pool thread and False
	''' is returned, meaning it has not been delivered yet.
	''' </summary>
	Public Function SendMessageToMinutesMakerClerk(ByVal message As MessageWrapper, Optional ByVal RetryIfClerkNotConnected As Boolean = True) As Boolean

		For Each oConnection In Me.Connections
			If oConnection.Status = EBConnectionStatus.Authenticated AndAlso oConnection.Credentials.UserID = M2Common.Main.Master.CurrentUser.UserID Then
				oConnection.EnqueueMessage(message)
				Return True
			End If
		Next
		If RetryIfClerkNotConnected Then
			ThreadPool.QueueUserWorkItem(AddressOf SendMessageToMinutesMakerClerkThreadEntry, message)
		End If
		Return False
	End Function

	''' <summary>
	''' Sleeps one poll interval before each try and calls the sender with retry off, so only this
	''' loop retries. It gives up once the server stops.
	''' </summary>
	Public Sub SendMessageToMinutesMakerClerkThreadEntry(ByVal objMessage As Object)
		Dim oMessage As MessageWrapper = DirectCast(objMessage, MessageWrapper)

		Do
			Thread.Sleep(SERVER_POLL_INTERVAL)
		Loop While EBServerRunningFlag AndAlso Not SendMessageToMinutesMakerClerk(oMessage, False)
	End Sub

	''' <summary>
	''' Every broadcast overload ends in the array overload. A transferable is converted to its DTO,
	''' wrapped once and enqueued as the same wrapper on each authenticated connection.
	''' </summary>
	Private Overloads Sub SendMessageAll(Of T As IEBoardroomMessage)(ByVal messageType As EBMessageType, ByVal message As Mapping.ITransferable(Of T))
		'Enqueue message for all valid users.
		SendMessageAll(New MessageWrapper(messageType, message.ToDTO()))
	End Sub

	Private Overloads Sub SendMessageAll(ByVal messageType As EBMessageType, ByVal messageBody As IEBoardroomMessage)
		'Enqueue message for all valid users.
		SendMessageAll(New MessageWrapper(messageType, messageBody))
	End Sub

	Private Overloads Sub SendMessageAll(ByVal message As MessageWrapper)
		Me.SendMessageAll(Me.ConnectionsValidUsers, message)
	End Sub

	Private Overloads Sub SendMessageAll(ByVal aConnections As IConnection(), ByVal oMessage As MessageWrapper)
		For Each oConnection In aConnections
			oConnection.EnqueueMessage(oMessage)
		Next
	End Sub

	''' <summary>
	''' Every queued I/O error is logged, but only the last is rethrown, so ServiceConnection closes
	''' the connection once.
	''' </summary>
	Private Sub CheckConnectionErrors(ByVal connection As IConnection)
		Dim errors As MessageIOResult() = connection.DequeueErrors()
		For Each lMessage In errors
			Log(lMessage.Error.Message)
		Next
		If errors.Count() > 0 Then
			errors.LastOrDefault().ThrowError()
		End If
	End Sub

#End Region

#Region "Message Edit Handlers"
	''' <summary>
	''' The message body is mapped onto the existing timer, with that timer as the fallback, and
	''' local time is synced. Then only the action matching the type runs, and TimerInfo applies
	''' none. The connection is not read here, so it can be Nothing.
	''' </summary>
	Public Sub HandleTimer(ByVal oConnect As IConnection, ByVal oMessage As MessageWrapper)
		moTimer = MessageWrapperMapper.TryMap(Of TimerMessage, EBTimerInfo)(oMessage.MessageBody, moTimer, Nothing)

		moTimer.SyncLocalTime(True)

		If oMessage.MessageType = EBMessageType.TimerStart Then
			moTimer.StartTimer()
		End If

		If oMessage.MessageType = EBMessageType.TimerStop Then
			moTimer.StopTimer()
		End If

		If oMessage.MessageType = EBMessageType.TimerPause Then
			moTimer.PauseTimer()
		End If

		If oMessage.MessageType = EBMessageType.TimerRestart Then
			moTimer.ResumeTimer()
		End If

		SendMessageAll(EBMessageType.TimerInfo, moTimer)
	End Sub


	''' <summary>
	''' VoteEnd requires a clerk or chairperson. VoteStart skips this check because HandleVoteStart
	''' does its own. Every other vote type requires a voter or clerk.
	''' </summary>
	Public Sub HandleVote(ByVal oConnection As IConnection, ByVal message As MessageWrapper)

		Try
			If message.MessageType = EBMessageType.VoteEnd Then
				If Not oConnection.Credentials.IsClerk AndAlso Not oConnection.Credentials.IsChairperson Then
					Throw New Exception("You do not have permission to stop the vote.")
				End If
			Else
				If message.MessageType <> EBMessageType.VoteStart AndAlso (Not oConnection.Credentials.IsVoter And Not oConnection.Credentials.IsClerk) Then
					Throw New Exception("You do not have permissions to vote.")
				End If
			End If

			If (message.MessageType = EBMessageType.VoteStart) Then
				' A refused start leaves without merging or broadcasting, though the Finally still
				' inspects the history.
				If Not HandleVoteStart(oConnection, message) Then Exit Sub
			ElseIf (message.MessageType = EBMessageType.VoteSubmit) Then
				Dim voteSubmit As VoteSubmitMessage = MessageWrapperMapper.TryMap(Of VoteSubmitMessage)(message, Nothing, False)
				mVoteInfo.Vote(oConnection.Credentials.UserID, voteSubmit.Vote)
				' "Finish the vote when everyone has voted": the last present voter's vote ends it as End Vote does.
				Dim aPresent = mUsers.GetPresentVoters().ToArray()
				' Requires at least one present voter. Example: with three present voters, the
				' third vote leaves no Undefined entry and the vote ends.
				If mSettings.AutoStopVote AndAlso aPresent.Length > 0 AndAlso aPresent.All(Function(a) mVoteInfo.GetUserVote(a.UserID) <> EBVote.Undefined) Then
					mVoteInfo.VoteEnd(False)
					' Replacing the message reroutes the reply below: the finished vote goes to
					' the clerk instead of being broadcast as a submitted vote.
					message = New MessageWrapper(EBMessageType.VoteEnd, New VoteEndRequestMessage())
				End If
			ElseIf (message.MessageType = EBMessageType.VoteEnd) Then
				HandleVoteEnd(message)

			ElseIf (message.MessageType = EBMessageType.VoteInfo) Then
				' Only the mover, the seconder and their own votes are copied from the message.
				' Any other votes it carries are ignored.
				Dim oVote As EBVoteInfo = MessageWrapperMapper.TryMap(Of VoteInfoMessage, EBVoteInfo)(message, Nothing, Nothing)

				If oVote Is Nothing Then Exit Sub

				mVoteInfo.MoverID = oVote.MoverID
				mVoteInfo.SeconderID = oVote.SeconderID


				If (oVote.MoverID > 0) Then mVoteInfo.SetUserVote(oVote.MoverID, oVote.GetUserVote(oVote.MoverID))
				If (oVote.SeconderID > 0) Then mVoteInfo.SetUserVote(oVote.SeconderID, oVote.GetUserVote(oVote.SeconderID))
			ElseIf message.MessageType = EBMessageType.VoteHistoryUpdate Then
				' An update merges into the history but leaves the current vote object alone.
				MergeVoteHistory(MessageWrapperMapper.TryGetVoteHistory(message, Nothing), False)
			ElseIf message.MessageType = EBMessageType.VoteHistory Then
				' A full history also rebuilds the current vote from it. The result stored for the
				' current item is then copied onto it.
				MergeVoteHistory(MessageWrapperMapper.TryGetVoteHistory(message, Nothing), True)

				Dim singleVote As EBVoteInfo = mVoteHistory.GetVoteInfo(New Long() {mVoteInfo.VoteItemID}, Nothing, False)
				If (singleVote IsNot Nothing) Then
					mVoteInfo.Result = singleVote.Result
				End If

			End If

			' For every type except VoteHistory, a current vote that has items is merged into the
			' history, keeping the two in step after each change.
			If message.MessageType <> EBMessageType.VoteHistory Then
				SyncLock mVoteHistoryLock
					If mVoteInfo.VoteItems.Count > 0 Then
						mVoteHistory.Merge(mVoteInfo)
					End If
				End SyncLock
			End If

			mVoteInfo.FillNoVotes(mUsers)
			' Ended votes go only to the clerk, history messages broadcast the whole history, and
			' everything else broadcasts the current vote.
			If message.MessageType = EBMessageType.VoteEnd Then
				SendMessageToMinutesMakerClerk(New MessageWrapper(message.MessageType, mVoteInfo.ToDTO()), True)
			ElseIf message.MessageType = EBMessageType.VoteHistory Or
				   message.MessageType = EBMessageType.VoteHistoryUpdate Then
				SendMessageAll(message.MessageType, mVoteHistory)
			Else
				SendMessageAll(message.MessageType, mVoteInfo)
			End If
		Finally
			' Runs on every exit, including the early Exit Sub paths and exceptions.
			EBInspector.Inspect(mVoteHistory)
		End Try
	End Sub

	''' <summary>
	''' The first non-null history is adopted as it is, and later ones are merged into it. With
	''' refreshVoteInfo, mVoteInfo is rebuilt from the history for the current vote's items, and the
	''' current object is passed along to that lookup.
	''' </summary>
	Private Sub MergeVoteHistory(ByVal newHistory As EBVoteInfoCollection, ByVal refreshVoteInfo As Boolean)
		SyncLock mVoteHistoryLock
			If newHistory IsNot Nothing Then
				If mVoteHistory Is Nothing Then
					mVoteHistory = newHistory
					EBInspector.Inspect(mVoteHistory)
				Else
					mVoteHistory.Merge(newHistory)
					EBInspector.Inspect(mVoteHistory)
				End If
			End If

			If refreshVoteInfo Then
				mVoteInfo = mVoteHistory.GetVoteInfo(mVoteInfo.VoteItems, mVoteInfo, False)
			End If
		End SyncLock
	End Sub

	''' <summary>
	''' Anyone with CanStartVote may start a vote. Without it, a voter may start one only when
	''' starting is not limited to clerks and chairpersons. Example: a voter without CanStartVote
	''' while that setting is off is allowed. Returns False to suppress the broadcast.
	''' </summary>
	Public Function HandleVoteStart(ByVal oConnection As IConnection, ByVal message As MessageWrapper) As Boolean

		If Not oConnection.Credentials.CanStartVote Then
			If Not oConnection.Credentials.IsVoter Then
				Return False
			End If
			If mSettings.OnlyClerksAndChairpersonCanStartVote Then
				Return False
			End If
		End If

		Dim vote As EBVoteInfo = MessageWrapperMapper.TryMap(Of VoteInfoMessage, EBVoteInfo)(message, Nothing, Nothing)
		If vote Is Nothing Then Return False

		' When starting is restricted and the starter is not the local user, any mover and
		' seconder supplied in the message are dropped.
		If (oConnection.Credentials.UserID <> M2Common.Main.Master.CurrentUser.UserID AndAlso mSettings.OnlyClerksAndChairpersonCanStartVote) Then
			vote.MoverID = 0
			vote.SeconderID = 0
		End If

		' The new vote is built from the history for the requested items, so a vote reopened on an
		' item already in the history starts from that history entry.
		Dim newVoteInfo As EBVoteInfo = mVoteHistory.GetVoteInfo(vote.VoteItems, vote, True)
		newVoteInfo.VoteStart()

		If (vote.MoverID > 0) Then
			newVoteInfo.MoverID = vote.MoverID
			newVoteInfo.SetUserVote(vote.MoverID, vote.GetUserVote(vote.MoverID))
		End If

		If (vote.SeconderID > 0) Then
			newVoteInfo.SeconderID = vote.SeconderID
			newVoteInfo.SetUserVote(vote.SeconderID, vote.GetUserVote(vote.SeconderID))
		End If

		mVoteInfo = newVoteInfo

		' A voting starter who is not the chairperson is recorded as having voted and as mover,
		' overriding any mover copied above.
		If (oConnection.Credentials.IsVoter AndAlso Not oConnection.Credentials.IsChairperson) Then
			mVoteInfo.SetUserVote(oConnection.Credentials.UserID, EBVote.Voted)
			mVoteInfo.MoverID = oConnection.Credentials.UserID
		End If

		mVoteInfo.FillNoVotes(mUsers)

		Return True

	End Function

	Public Sub HandleVoteEnd(ByVal oMessage As MessageWrapper)
		' The Cancelled flag from the request decides how the vote ends.
		Dim oEndRequest As VoteEndRequestMessage = MessageWrapperMapper.TryMap(Of VoteEndRequestMessage)(oMessage, Nothing, False)
		mVoteInfo.VoteEnd(oEndRequest.Cancelled)
	End Sub

	''' <summary>
	''' Adding without a named speaker adds the requester, but only if the provider knows their
	''' UserID. A failed add returns before the broadcast. Next and Stop also start or stop the
	''' timer when that setting is on. Errors are logged here and never reach the sender.
	''' </summary>
	Public Sub HandleSpeakerQueueAction(ByVal connection As IConnection, ByVal message As MessageWrapper)
		Try
			If message.MessageType = EBMessageType.SpeakerQueueAdd Then
				Dim lSpeaker As SpeakerQueueAddRequestMessage = MessageWrapperMapper.TryMap(Of SpeakerQueueAddRequestMessage)(message, Nothing, True)
				If lSpeaker Is Nothing OrElse lSpeaker.Speaker Is Nothing Then
					If LookupUser(Function(u) u.ID = connection.Credentials.UserID) Is Nothing Then
						Return
					Else
						If Not SpeakerQueue.AddSpeaker(connection) Then
							Return
						End If
					End If
				Else
					If Not SpeakerQueue.AddSpeaker(lSpeaker) Then
						Return
					End If
				End If
			ElseIf message.MessageType = EBMessageType.SpeakerQueueNextSpeaker Then
				SpeakerQueue.NextSpeaker()
				If mSettings.AutoStartTimerForBoardMembers Then
					' A wrapper with no body but the timer type makes HandleTimer run the matching
					' action and broadcast the timer.
					HandleTimer(Nothing, EBMessageType.TimerStart.ToMessageWrapper(Nothing))
				End If
			ElseIf message.MessageType = EBMessageType.SpeakerQueueStopSpeaking Then
				SpeakerQueue.StopCurrentSpeaker()
				If mSettings.AutoStartTimerForBoardMembers Then
					HandleTimer(Nothing, EBMessageType.TimerStop.ToMessageWrapper(Nothing))
				End If
			ElseIf message.MessageType = EBMessageType.SpeakerQueueRemove Then
				Dim lSpeaker As SpeakerQueueRemoveRequestMessage = MessageWrapperMapper.TryMap(Of SpeakerQueueRemoveRequestMessage)(message, Nothing, False)
				If lSpeaker Is Nothing OrElse lSpeaker.Speaker Is Nothing Then Return
				' The timer stops only when the speaker being removed is the one currently
				' speaking.
				If SpeakerQueue.IsSpeaking(lSpeaker.Speaker) Then
					If mSettings.AutoStartTimerForBoardMembers Then
						HandleTimer(Nothing, EBMessageType.TimerStop.ToMessageWrapper(Nothing))
					End If
				End If

				SpeakerQueue.RemoveSpeaker(lSpeaker)

			ElseIf message.MessageType = EBMessageType.SpeakerQueueReorder Then
				Dim update As SpeakerQueueReorderRequestMessage = MessageWrapperMapper.TryMap(Of SpeakerQueueReorderRequestMessage)(message, Nothing, False)
				' A missing DeleteOtherSpeakers value counts as False.
				SpeakerQueue.Reorder(update.Speakers, update.DeleteOtherSpeakers.GetValueOrDefault())
			End If

			SendMessageAll(EBMessageType.SpeakerQueue, SpeakerQueue)

		Catch ex As Exception
			ExLog(ex, MTErrorLevel.Error, True)
		End Try
	End Sub


	''' <summary>
	''' Clerks only. Outline replaces the stored outline, and a merge is applied to it. With nothing
	''' stored, a merge message is adopted whole. The original message is then relayed to all
	''' authenticated users, sender included, even if its body was not an outline.
	''' </summary>
	Public Sub HandleAgendaUpdate(ByVal oConnection As IConnection, ByVal message As MessageWrapper)
		If Not oConnection.Credentials.IsClerk Then
			Throw New Exception("Only Clerks have permissions to update the Agenda.")
		End If

		If message Is Nothing Then
			Exit Sub
		End If

		Dim newUpdates As OutlineMessage = TryCast(message.MessageBody, OutlineMessage)
		If newUpdates IsNot Nothing Then
			If message.MessageType = EBMessageType.Outline OrElse mOutline Is Nothing Then
				mOutline = newUpdates
			ElseIf message.MessageType = EBMessageType.OutlineMergeToServer Then
				mOutline.Merge(newUpdates)
			End If
		End If

		SendMessageAll(message)
	End Sub


	''' <summary>
	''' Clerks only. The body is mapped with the current selection as fallback and then broadcast.
	''' </summary>
	Public Sub HandleAgendaCurrentItem(ByVal oConnection As IConnection, ByVal oMessage As MessageWrapper)
		If Not oConnection.Credentials.IsClerk Then
			Throw New Exception("You do not have permissions to update the Current Agenda Item selection.")
		End If
		mCurrentItems = MessageWrapperMapper.TryMap(Of AgendaCurrentItemsMessage)(oMessage.MessageBody, mCurrentItems)

		'Send the Service to all Connections
		SendMessageAll(EBMessageType.AgendaCurrentItemsUpdate, mCurrentItems)
	End Sub


	Public Sub HandleFileRequest(ByVal oConnection As IConnection, ByVal message As MessageWrapper)
		' The path is looked up in the resource list. An unknown path throws, and the dispatcher
		' returns that text to the requester.
		Dim strResourceRequest As String = MessageWrapperMapper.TryMap(Of FileRequestMessage)(message, Nothing, False).ResourcePath

		If Not mFileResources.ContainsKey(strResourceRequest) Then
			Throw New Exception("The File Resource Path '" & strResourceRequest & "' does not exist.")
		End If

		Dim oResource As EBFileResource = mFileResources(strResourceRequest)
		' Passing True makes the permission check throw, so an unauthorised request never reaches
		' SendFile.
		oResource.CheckPermission(oConnection.Credentials, True)

		'NOTE: This will throw an exception if the EB does not have permissions to access the file.
		SendFile(oConnection, oResource)
	End Sub

	Public Sub HandleVideoUpdate(ByVal oConnection As IConnection, ByVal oMessage As MessageWrapper)
		If Not oConnection.Credentials.IsClerk Then
			Throw New Exception("You do not have permission to update the Video URL.")
		Else
			' The body is mapped with the current video message as fallback, then broadcast.
			mVideoURL = MessageWrapperMapper.TryMap(Of VideoMessage)(oMessage.MessageBody, mVideoURL)

			SendMessageAll(EBMessageType.VideoURLUpdate, mVideoURL)

		End If
	End Sub

#End Region

#Region "Accessor Methods"

	''' <summary>
	''' CanStartVote requires a completed roll call plus clerk or chairperson status, or voter
	''' status when starting is not restricted. Example: a plain voter with the restriction on gets
	''' False. Credentials are updated and re-sent only if one of the three flags changed.
	''' </summary>
	Public Sub UserDataSync(ByVal oConnection As IConnection, ByVal fIsVoter As Boolean, ByVal fIsChairperson As Boolean, ByVal fOnlyClerksAndChairpersonCanStartVote As Boolean, ByVal fRollCallCompleted As Boolean)
		Dim fCanStartVote As Boolean = fRollCallCompleted AndAlso (oConnection.Credentials.IsClerk Or fIsChairperson Or (fIsVoter And Not fOnlyClerksAndChairpersonCanStartVote))
		If oConnection.Credentials.IsVoter <> fIsVoter Or
		   oConnection.Credentials.IsChairperson <> fIsChairperson OrElse
		   oConnection.Credentials.CanStartVote <> fCanStartVote Then

			oConnection.Credentials.IsVoter = fIsVoter
			oConnection.Credentials.IsChairperson = fIsChairperson
			oConnection.Credentials.CanStartVote = fCanStartVote

			oConnection.EnqueueMessage(EBMessageType.AuthenticateRequest, oConnection.Credentials)
		End If
	End Sub


	Public Sub InitializeTimer(ByVal oTimer As EBTimerInfo)
		' Installs the timer without broadcasting it. Clients receive it with the next timer
		' message.
		moTimer = oTimer
		moTimer.SyncLocalTime(True)
	End Sub

#End Region

#Region "Delegate to IAuthenticationProvider"

	''' <summary>
	''' These interface members forward unchanged to the provider given at construction.
	''' </summary>
	Public Sub AuthenticateNewConnection(ByVal e As CredentialsMessage) Implements EBoardroom.IEBAuthenticationProvider.AuthenticateNewConnection
		mAuthenticationProvider.AuthenticateNewConnection(e)
	End Sub

	Public Function GetNewAuthorizedCredentials() As CredentialsMessage() Implements EBoardroom.IEBAuthenticationProvider.GetNewAuthorizedCredentials
		Return mAuthenticationProvider.GetNewAuthorizedCredentials()
	End Function

	Public Function HasNewAuthorizedCredentials() As Boolean Implements EBoardroom.IEBAuthenticationProvider.HasNewAuthorizedCredentials
		Return mAuthenticationProvider.HasNewAuthorizedCredentials()
	End Function

	Public Sub RefreshCredentials(users As IEnumerable(Of UserEBPermissionsView)) Implements EBoardroom.IEBAuthenticationProvider.RefreshCredentials
		mAuthenticationProvider.RefreshCredentials(users)
	End Sub

	Public Function LookupUser(ByVal predicate As Func(Of UserEBPermissionsView, Boolean)) As UserEBPermissionsView Implements EBoardroom.IEBAuthenticationProvider.LookupUser
		Return mAuthenticationProvider.LookupUser(predicate)
	End Function

#End Region

	''' <summary>
	''' Loads the current meeting's detail and the user accounts with those type IDs, builds a
	''' permissions view of each for that meeting, and hands them to the provider.
	''' </summary>
	Public Sub RefreshCredentials(ByVal ds As DB)
		Dim m As MeetingDetail = ds.Meeting().FindByMeetingID(Me.MeetingInfo.MeetingID).ToDetailModel()

		Dim users = ds.UserAccount().FindTableRows(Of DB_1_0.UserAccountRow)("UserTypeID in (10,30)", "", DataViewRowState.None).Select(Function(m1) m1.ToUserEBPermissionsView(m)).ToArray()
		RefreshCredentials(users)
	End Sub

	''' <summary>
	''' Skips deleted rows, rows without a UserID and users without an account. Example: user name
	''' "Board Member" with login "bm1" becomes "Board Member (bm1)". Identical names, compared
	''' without case under Option Compare Text, or a login containing a parenthesis give the login
	''' alone. The list is sorted.
	''' </summary>
	Private Sub FillBoardMemberNames(ByVal ds As DB)
		Dim oBoardMembers As New List(Of String)
		For Each oMember In ds.Attendance()
			If oMember.RowState <> DataRowState.Deleted AndAlso Not oMember.IsUserIDNull() Then
				Dim oAccount As DB_1_0.UserAccountRow = ds.UserAccount.FindByUserID(oMember.UserID)
				If oAccount IsNot Nothing Then
					' only show the login name if the login name and the username are the same
					' eliminates seeing (GreekText) cases
					If oAccount.UserName.Trim() = oAccount.UserLogin.Trim() Or oAccount.UserLogin.Contains("(") Or oAccount.UserLogin.Contains(")") Then
						oBoardMembers.Add(oAccount.UserLogin)
					Else
						oBoardMembers.Add(oAccount.UserName & " (" + oAccount.UserLogin + ")")
					End If
				End If
			End If
		Next

		oBoardMembers.Sort()

		maBoardMemberLogins = oBoardMembers.ToArray()
	End Sub

	''' <summary>
	''' The first current item's ID, or 0 when no selection exists. FirstOrDefault also yields 0 for
	''' an empty item list.
	''' </summary>
	Private ReadOnly Property CurrentMinutesItemID As Long Implements IEBCurrentItemProvider.CurrentMinutesItemID
		Get
			If mCurrentItems Is Nothing Then
				Return 0
			Else
				Return mCurrentItems.Items.FirstOrDefault()
			End If
		End Get
	End Property
End Class
