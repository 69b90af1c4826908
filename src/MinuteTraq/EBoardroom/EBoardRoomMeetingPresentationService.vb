' Tracks the eBoardroom servers found on the network and keeps one client-backed presentation
' service per server address, with one of them marked current and reached through two
' interface-typed properties that fall back to a shared null service. Each per-server service
' wraps an EBClient: it tries to start the connection at most once per 30 seconds, reads the
' client's message queue in passes of about one second, and matches replies there to requests
' blocked in WaitForResponse. Meeting-list calls are answered from the single meeting the client
' knows. RefreshServerList must run before any service exists, and CheckClientMessages must keep
' being called for requests to complete. Two mock classes answer the same interfaces with random
' or fixed data.
Option Compare Text

Imports EBoardroom
Imports EBoardroom.Messages
Imports M2Common
Imports MinuteTraq.MTCUtil.StandardUtil
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports ElteVia.PresentationModels.MeetingModels
Imports ElteVia.PresentationModels.OutlineModels
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports System.IO
Imports AgendaOrMinutesItem = ElteVia.PresentationModels.OutlineModels.AgendaOrMinutesItem

Namespace EBoardroom
''' <summary>
''' Owns the per-server services: it creates them when their address is discovered and disposes them
''' when the address disappears. It also holds which one is current.
''' </summary>
Public Class EBoardRoomMeetingPresentationServiceCollection

    ''' <summary>
    ''' Returned by both current-service getters while no service is current, so callers get an
    ''' object rather than Nothing.
    ''' </summary>
    Private ReadOnly mNullService As New NullService
    Private ReadOnly mForm As Form
    ''' <summary>
    ''' Receives the address-to-description map after every refresh, called through InvokeIfNeeded
    ''' with mForm.
    ''' </summary>
    Private ReadOnly mRefreshServerList As Action(Of Dictionary(Of String, String))
    ''' <summary>
    ''' Server address to description, cleared and rebuilt on each RefreshServerList. Its keys
    ''' decide which services survive a refresh.
    ''' </summary>
    Private ReadOnly mServers As New Dictionary(Of String, String)
    ''' <summary>
    ''' Set through SetCurrentSerivce or by RefreshServerList. It is cleared only when its server
    ''' leaves the network.
    ''' </summary>
    Private mCurrentService As EBoardRoomMeetingPresentationService = Nothing
    Private ReadOnly mServiceList As IList(Of EBoardRoomMeetingPresentationService) = New List(Of EBoardRoomMeetingPresentationService)
    Public ReadOnly Property ServiceList As IList(Of EBoardRoomMeetingPresentationService)
        Get
            Return mServiceList
        End Get
    End Property

    Public Property CurrentEBService As IEBoardroomPresentationService
        Get
            If mCurrentService Is Nothing Then
                Return mNullService
            Else
                Return mCurrentService
            End If
        End Get
        Set(value As IEBoardroomPresentationService)
            SetCurrentSerivce(value)
        End Set
    End Property

    Public Property CurrentSpeakerService As ISpeakerSignupPresentationService
        Get
            If mCurrentService Is Nothing Then
                Return mNullService
            Else
                Return mCurrentService
            End If
        End Get
        Set(value As ISpeakerSignupPresentationService)
            SetCurrentSerivce(value)
        End Set
    End Property

    ''' <summary>
    ''' Stores the new current service and makes a forced start attempt. Force skips only the
    ''' empty-address check, not the 30-second gap in CheckAutoStart. The service is also added to
    ''' mServiceList if it is new there, so FindService and CheckAutoStart_All see it. Passing
    ''' Nothing clears the current service without touching the list.
    ''' </summary>
    Public Sub SetCurrentSerivce(value As IEBoardroomPresentationService)
        mCurrentService = value
        If mCurrentService IsNot Nothing Then
            mCurrentService.CheckAutoStart(True)
        End If
        If (value IsNot Nothing) AndAlso (Not mServiceList.Contains(value)) Then
            mServiceList.Add(value)
        End If
    End Sub

    Public Sub New(form As Form, refreshServerList As Action(Of Dictionary(Of String, String)))
        mForm = form
        mRefreshServerList = refreshServerList
    End Sub

    ''' <summary>
    ''' Example: discovery reports A and B while the list holds services for A and C. B gets a new
    ''' service, and C is disposed and removed. If C was current, the service for the first key in
    ''' mServers becomes current.
    ''' </summary>
    Public Sub RefreshServerList()
        Dim servers = EBClient.LocateEBServers()

        mServers.Clear()
        For Each server In servers
            Dim ip As String = server.IPEndPoint.Address.ToString
            ' Dictionary.Add throws ArgumentException if discovery reports the same address twice.
            ' That ends the refresh before stale services are removed and before the callback
            ' runs.
            mServers.Add(ip, server.Description)
            If FindService(ip) Is Nothing Then
                mServiceList.Add(New EBoardRoomMeetingPresentationService(mForm, ip))
            End If
        Next

        'remove servers no longer on network
        For Each service In mServiceList.ToList()
            ' Under Option Compare Text this string comparison ignores case, as does the match in
            ' FindService.
            If Not mServers.ContainsKey(service.CurrentServer) Then
                If (mCurrentService IsNot Nothing) AndAlso (mCurrentService.CurrentServer = service.CurrentServer) Then
                    mCurrentService = Nothing
                End If
                ' Dispose stops the client if it is running, before the service is dropped from
                ' the list.
                service.Dispose()
                mServiceList.Remove(service)
            End If
        Next

        'make sure we have a current service
        If (mServers.Count > 0) AndAlso (mCurrentService Is Nothing) Then
            ' The first loop created a service for every address in mServers, so this lookup finds
            ' one.
            mCurrentService = CType(FindService(mServers.First.Key), EBoardRoomMeetingPresentationService)
        End If

        InvokeIfNeeded(mForm, mRefreshServerList, mServers)
    End Sub

    ''' <summary>
    ''' Retries only offline clients. Without force, CheckAutoStart also skips services with an
    ''' empty address and those tried less than 30 seconds ago. The lock excludes only other code
    ''' that locks the same service object.
    ''' </summary>
    Public Sub CheckAutoStart_All()
        For Each service In mServiceList
            SyncLock service
                If service.IsOffline Then
                    service.CheckAutoStart()
                End If
            End SyncLock
        Next
    End Sub

    ''' <summary>
    ''' Returns the first service whose address matches, or Nothing. The query runs twice, once for
    ''' Any and once for First.
    ''' </summary>
    Public Function FindService(server As String) As IEBoardroomPresentationService
        Dim svcEnum = From s In mServiceList Where s.CurrentServer = server
        If Not svcEnum.Any Then
            Return Nothing
        Else
            Return svcEnum.First
        End If
    End Function

    ''' <summary>
    ''' Unlike GetLiveMeetings, this does not check whether a service is offline or running. The
    ''' first service in list order whose meeting has the ID wins. It returns Nothing when no
    ''' service has it.
    ''' </summary>
    Public Function FindLiveMeetingAndService(meetingId As Integer) As M2Common.Tuple(Of IEBoardroomPresentationService, MeetingsDisplayModel)
        Dim selectedMeeting As MeetingsDisplayModel = Nothing
        Dim selectedService As IEBoardroomPresentationService = Nothing

        For Each service In mServiceList
            Dim meeting As MeetingsDisplayModel = Nothing
            If service.TryGetMeetingInfo(meeting) AndAlso meeting.Id = meetingId Then
                selectedService = service
                selectedMeeting = meeting
                Exit For
            End If
        Next

        If selectedMeeting Is Nothing Then
            Return Nothing
        End If

        Return New M2Common.Tuple(Of IEBoardroomPresentationService, MeetingsDisplayModel)(selectedService, selectedMeeting)
    End Function

    ''' <summary>
    ''' Collects the meeting of every service that is online and running. Offline or stopped
    ''' services are skipped even if their client still holds meeting info.
    ''' </summary>
    Public Function GetLiveMeetings() As IList(Of MeetingsDisplayModel)
        Dim list As IList(Of MeetingsDisplayModel) = New List(Of MeetingsDisplayModel)
        For Each service In mServiceList
            'get ids for live, running meetings
            Dim meeting As MeetingsDisplayModel = Nothing
            If (Not service.IsOffline) AndAlso service.IsRunning AndAlso service.TryGetMeetingInfo(meeting) Then
                list.Add(meeting)
            End If
        Next
        Return list
    End Function
End Class

''' <summary>
''' Presents one eBoardroom server's meeting through the MinuteTraq presentation interfaces. Meeting
''' and speaker data come from the EBClient's MeetingInfo or from request/reply messages.
''' </summary>
Public Class EBoardRoomMeetingPresentationService
    Implements IMeetingPresentationService, ISpeakerSignupPresentationService, IEBoardroomPresentationService, IDisposable
    Public Structure SpeakerSignupRefreshObject
        Public IsOffline As Boolean
        Public IsErrored As Boolean
        Public StatusMessage As String
        Public SpeakerSignupCommentRequired As Boolean
    End Structure

    Private mCurrentServer As String
    Private ReadOnly mForm As Form
    Private WithEvents mClient As New EBClient

    Public Property CurrentServer As String
        Get
            Return mCurrentServer
        End Get
        Set(value As String)
            ' A new address stops any running client and then makes a forced start attempt at that
            ' address. Setting the same address, in any letter case, does nothing.
            If mCurrentServer <> value Then
                If mClient.IsRunning Then
                    mClient.Stop("")
                End If
                mCurrentServer = value
                CheckAutoStart(True)
            End If
        End Set
    End Property

    Public ReadOnly Property Connection As Global.EBoardroom.Communication.IConnection Implements IEBoardroomPresentationService.Connection
        Get
            Return mClient.Connection
        End Get
    End Property

    Public ReadOnly Property LastConnectedAgencyName As String
        Get
            Return EBClient.LastConnectedAgencyName
        End Get
    End Property

    Public ReadOnly Property IsErrored As Boolean Implements IEBoardroomPresentationService.IsErrored
        Get
            Return mClient.ConnectionLastError IsNot Nothing
        End Get
    End Property

    ''' <summary>
    ''' Reads Message from the last connection error, so it needs IsErrored to be True first.
    ''' </summary>
    Public ReadOnly Property ConnectionLastErrorMessage As String Implements IEBoardroomPresentationService.ConnectionLastErrorMessage
        Get
            Return mClient.ConnectionLastError.Message
        End Get
    End Property

    ''' <summary>
    ''' Field initializers run before this body, so the first start attempt made by the
    ''' CurrentServer setter is not held back by the 30-second gap.
    ''' </summary>
    Public Sub New(form As Form, serverName As String)
        mForm = form
        CurrentServer = serverName
    End Sub

    ''' <summary>
    ''' Builds a new model from the client's current MeetingInfo on every call.
    ''' </summary>
    Public Function TryGetMeetingInfo(ByRef value As MeetingsDisplayModel) As Boolean Implements IEBoardroomPresentationService.TryGetMeetingInfo
        value = New MeetingsDisplayModel(mClient.MeetingInfo)
        Return True
    End Function

    Public ReadOnly Property IsRunning As Boolean Implements IEBoardroomPresentationService.IsRunning
        Get
            Return mClient.IsRunning
        End Get
    End Property

    Public ReadOnly Property SpeakerSignupCommentRequired As Boolean Implements IEBoardroomPresentationService.SpeakerSignupCommentRequired
        Get
            Return mClient.MeetingInfo.SpeakerSignupCommentRequired
        End Get
    End Property

    Public ReadOnly Property IsOffline As Boolean Implements IEBoardroomPresentationService.IsOffline
        Get
            Return mClient.IsOffline
        End Get
    End Property

    ''' <summary>
    ''' Works only with valid client credentials. It opens the application's data connection with
    ''' the credentials' agency server and name unless one is already open. It then asks the server
    ''' for the agency logo, which TryGetLogo returns once the file is local, and sets up
    ''' diagnostics.
    ''' </summary>
    Public Sub Authenticate() Implements IEBoardroomPresentationService.Authenticate
        If mClient.Credentials.IsValidUser Then
            If Not Main.Data.Connected Then
                Main.Data.ConnectSetup(False, mClient.Credentials.AgencyServer, mClient.Credentials.AgencyName, _
                    120000, M2Common.UserType.Admin, "display_station", "<password>", Nothing)
            End If
            mClient.RequestFile("AgencyLogo")
            Global.EBoardroom.EBDiagnostic.Initialize("display_station")
        End If
    End Sub

    ''' <summary>
    ''' Time of the last start attempt. It starts at the same far-past value that the Catch below
    ''' restores, so the first attempt is never held back.
    ''' </summary>
    Dim mDAttemptedConnectTime As Date = #1/2/0001#

    ''' <summary>
    ''' Example: a start at 0 s leaves the client offline, so a call at 10 s does nothing and one at
    ''' 30 s tries again. Force lets an attempt through when CurrentServer is empty, but it never
    ''' shortens the 30-second wait.
    ''' </summary>
    Public Sub CheckAutoStart(Optional force As Boolean = False) Implements IEBoardroomPresentationService.CheckAutoStart
        If mClient.IsOffline AndAlso (force OrElse (Not String.IsNullOrEmpty(CurrentServer))) Then
            If Util.SecondsAgo(mDAttemptedConnectTime) >= 30 Then
                Try
                    ' The time is recorded before Start, so a slow or failing Start still counts
                    ' as an attempt unless the Catch resets it.
                    mDAttemptedConnectTime = Date.Now
                    Global.EBoardroom.EBDiagnostic.LogMessage("Kiosk Auto Connect")
                    mClient.Start(CurrentServer, "display_station", "<password>")

                Catch ex As Exception
                    ' A failed start is logged and the attempt time reset, so the next call can
                    ' retry at once instead of waiting 30 seconds.
                    ExUtil.ExLog(ex, MTErrorLevel.Error, True)
                    mDAttemptedConnectTime = #1/2/0001#
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drains the client queue for about one second per call. Each message is first offered to
    ''' blocked requests, then its type is passed to clientAction through InvokeIfNeeded with the
    ''' form. The pass ends early when the queue is empty. An exception is logged and ends the pass,
    ''' leaving the remaining messages for the next call.
    ''' </summary>
    Public Sub CheckClientMessages(clientAction As Action(Of Global.EBoardroom.EBMessageType)) Implements IEBoardroomPresentationService.CheckClientMessages
        Try
            Dim message As MessageWrapper = Nothing
            Dim timeoutTime = Now.AddMilliseconds(1000)
            Do
                message = mClient.CheckClientMessages

                If message Is Nothing Then
                    'no message in the queue
                    Exit Sub
                End If

                'check pending messages
                CheckPendingMessages(message)

                'check for client messages
                InvokeIfNeeded(mForm, clientAction, message.MessageType)

            Loop Until Now > timeoutTime

        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns False until the client is online and running and the logo requested by Authenticate
    ''' has arrived locally. Bitmap(String) keeps the file open until the bitmap is disposed, so the
    ''' caller owns the bitmap.
    ''' </summary>
    Public Function TryGetLogo(ByRef value As Drawing.Bitmap) As Boolean Implements IEBoardroomPresentationService.TryGetLogo
        If IsOffline OrElse (Not IsRunning) Then
            Return False
        End If

        Dim resource = mClient.GetFileResource("AgencyLogo")
        If Not resource.IsLocal Then
            Return False
        End If

        value = New Bitmap(resource.LocalPath)
        Return True
    End Function

    ''' <summary>
    ''' Sends queued sign-ups in order, but only while the connection status is Connected. A failed
    ''' send puts that message back at the end of the queue and stops. Example: with [a, b, c], if b
    ''' fails then a is sent and the queue becomes [c, b].
    ''' </summary>
    Public Sub ProcessUnsentMessages(ByRef queue As Queue(Of SpeakerSignupCreateModel)) Implements IEBoardroomPresentationService.ProcessUnsentMessages
        If mClient.Connection.Status <> Global.EBoardroom.EBConnectionStatus.Connected Then
            Exit Sub
        End If

        While queue.Count > 0
            Dim message = queue.Dequeue
            Try
                mClient.SendMessage(EBDataConversion.ToMessageWrapper(message), True, False)
            Catch ex As Exception
                queue.Enqueue(message)

                'can't send.. exit function
                Exit Sub
            End Try
        End While
    End Sub


    ''' <summary>
    ''' One request awaiting a reply. Received is the completion flag set by CheckPendingMessages,
    ''' and ResponseData is read only after it is set or the wait times out.
    ''' </summary>
    Public Class PendingRequest
        Public RequestType As Global.EBoardroom.EBMessageType
        Public ExpectedResponseType As Global.EBoardroom.EBMessageType
        Public RequestData As Global.EBoardroom.Messages.IEBoardroomMessage
        Public ResponseData As Global.EBoardroom.Messages.IEBoardroomMessage
        Public Received As Date?
    End Class

    ''' <summary>
    ''' Shared by the thread blocked in WaitForResponse and the thread calling CheckClientMessages.
    ''' Every access is done under SyncLock on the list.
    ''' </summary>
    Private mPendingRequests As New List(Of PendingRequest)

    Public Function GetSpeakerSignupInfo() As SpeakerSignupInfoModel() Implements ElteVia.Services.Interfaces.PresentationServiceInterfaces.ISpeakerSignupPresentationService.GetSpeakerSignupInfo
        Throw New InvalidMeetingServiceException
    End Function

    ''' <summary>
    ''' Only the meeting the client currently holds can be asked for. The call blocks for up to 30
    ''' seconds and returns Nothing if no reply of the expected type arrives in time.
    ''' </summary>
    Public Function GetSpeakerSignupInfo(MeetingID As Integer) As SpeakerSignupInfoModel Implements ElteVia.Services.Interfaces.PresentationServiceInterfaces.ISpeakerSignupPresentationService.GetSpeakerSignupInfo
        If MeetingID <> mClient.MeetingInfo.MeetingID Then
            'wrong meeting
            Throw New InvalidMeetingServiceException
        End If

        ' The reply is matched only when another thread runs CheckClientMessages during the wait.
        ' Called from the thread that polls messages, this always waits the full 30 seconds and
        ' returns Nothing.
        Dim response = CType(WaitForResponse(New PendingRequest() With {
                                 .RequestType = Global.EBoardroom.EBMessageType.SpeakerSignupItems,
                                 .RequestData = New SpeakerSignupItemsRequestMessage() With {.MeetingID = MeetingID},
                                 .ExpectedResponseType = Global.EBoardroom.EBMessageType.SpeakerSignupItems}), SpeakerSignupItemsMessage)

        If response Is Nothing Then Return Nothing
        Return EBDataConversion.ToPresentationModel(response)
    End Function

    Public Function SignupToSpeak(Speaker As SpeakerSignupCreateModel) As SpeakerSignupResponse Implements ISpeakerSignupPresentationService.SignupToSpeak
        Dim response As New SpeakerSignupResponse

        ' Sends only when the client is both running and online. Otherwise nothing is sent and
        ' Success is False.
        If (mClient.IsRunning) And (Not mClient.IsOffline) Then
            response.Success = True
            response.Message = "Thank you for signing up to speak at this meeting."
            mClient.SendMessage(EBDataConversion.ToMessageWrapper(Speaker), True, False)
        Else
            response.Success = False
            response.Message = "Thank you for signing up to speak at this meeting."
        End If

        Return response
    End Function

    Public Function UpdateSpeakers(Speakers() As SpeakerSignupOutlineView) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.UpdateSpeakers
        Throw New NotSupportedException()
    End Function

    Public Function UploadTemporaryClerkCommentsFile(stream As Stream, isMinutesComment As Boolean, fileFormat As String, progressCallback As Action(Of MinuteTraqMisc.FileTransferProgress)) As MinuteTraqMisc.FileToken Implements ISpeakerSignupPresentationService.UploadTemporaryClerkCommentsFile
        Throw New NotSupportedException
    End Function

    Public Function DownloadClerkAgendaCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkAgendaCommentsFile
        Throw New NotSupportedException
    End Function


    Public Function DownloadClerkMinutesCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkMinutesCommentsFile
        Throw New NotSupportedException
    End Function

    ''' <summary>
    ''' The request is registered before it is sent, so even an immediate reply finds it. The wait
    ''' checks every 5 ms for up to 30 seconds. Example: a reply handled at 2 s returns its body,
    ''' while no reply returns Nothing after 30 s. The request is removed either way, so a late
    ''' reply matches nothing.
    ''' </summary>
    Private Function WaitForResponse(request As PendingRequest) As Global.EBoardroom.Messages.IEBoardroomMessage
        SyncLock mPendingRequests
            'add to list
            mPendingRequests.Add(request)
        End SyncLock
        mClient.SendMessage(request.RequestType, request.RequestData, True, False)

        Dim startTime = Date.Now

        'wait for response
        While Not request.Received.HasValue AndAlso (Util.SecondsAgo(startTime) < 30)
            Threading.Thread.Sleep(5)
        End While

        SyncLock mPendingRequests
            'remove from list
            mPendingRequests.Remove(request)
        End SyncLock

        Return request.ResponseData
    End Function

    ''' <summary>
    ''' Matching is by expected message type alone. One message completes every not-yet-received
    ''' request waiting for that type, whatever meeting each asked about. Requests already received
    ''' keep their first reply.
    ''' </summary>
    Private Sub CheckPendingMessages(message As MessageWrapper)
        SyncLock mPendingRequests
            For Each request In mPendingRequests
                If (Not request.Received.HasValue) AndAlso (message.MessageType = request.ExpectedResponseType) Then
                    'set the response data and mark as completed
                    request.Received = DateTime.Now
                    request.ResponseData = message.MessageBody
                End If
            Next
        End SyncLock
    End Sub

#Region " IDisposable Support "
    Private mDisposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the first call stops a running client; every later call finds mDisposedValue set
        ' and does nothing.
        If Not Me.mDisposedValue Then
            If disposing Then
                If (mClient IsNot Nothing) AndAlso (mClient.IsRunning) Then
                    mClient.Stop("")
                End If
            End If
        End If
        Me.mDisposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


    ''' <summary>The meeting the boardroom runs (none while it has not received one).</summary>
    Public Function IMeetingPresentationService_GetList(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModel) Implements IMeetingPresentationService.GetList
        ' A MeetingID of 0 counts the same as having no meeting info.
        If mClient.MeetingInfo Is Nothing OrElse mClient.MeetingInfo.MeetingID = 0 Then Return New List(Of MeetingListItemModel)
        Return New List(Of MeetingListItemModel) From {New MeetingListItemModel With {.Meeting = New MeetingDetailModel With {.ID = mClient.MeetingInfo.MeetingID, .Date = mClient.MeetingInfo.MeetingDate}}}
    End Function

    ''' <summary>The meeting the boardroom runs (none while it has not received one).</summary>
    Public Function IMeetingPresentationService_GetListWithMeetingType(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModelWithMeetingType) Implements IMeetingPresentationService.GetListWithMeetingType
        If mClient.MeetingInfo Is Nothing OrElse mClient.MeetingInfo.MeetingID = 0 Then Return New List(Of MeetingListItemModelWithMeetingType)
        Return New List(Of MeetingListItemModelWithMeetingType) From {New MeetingListItemModelWithMeetingType With {.Meeting = New MeetingDetailModelWithMeetingType With {.ID = mClient.MeetingInfo.MeetingID, .Date = mClient.MeetingInfo.MeetingDate}}}
    End Function

    ''' <summary>
    ''' The meeting the boardroom runs, as a recording summary (none while it has not received one):
    ''' its meeting info gives the ID and date only (no meeting group, type, recording flag or media),
    ''' so it is not marked to be recorded.
    ''' </summary>
    Public Function IMeetingPresentationService_GetRecordingSummaryList(Filter As MeetingListFilter) As List(Of MeetingRecordingSummary) Implements IMeetingPresentationService.GetRecordingSummaryList
        If mClient.MeetingInfo Is Nothing OrElse mClient.MeetingInfo.MeetingID = 0 Then Return New List(Of MeetingRecordingSummary)
        Return New List(Of MeetingRecordingSummary) From {New MeetingRecordingSummary With {.ID = mClient.MeetingInfo.MeetingID, .Date = mClient.MeetingInfo.MeetingDate}}
    End Function

    ''' <summary>The summary of the boardroom's meeting when it is the one asked for; else none.</summary>
    Public Function IMeetingPresentationService_GetRecordingSummaryEnhanced(id As Integer) As MeetingRecordingSummary Implements IMeetingPresentationService.GetRecordingSummaryEnhanced
        ' The list method never reads its filter, so Nothing is passed. FirstOrDefault gives
        ' Nothing when the boardroom's meeting has another ID.
        Return IMeetingPresentationService_GetRecordingSummaryList(Nothing).FirstOrDefault(Function(oMeeting) oMeeting.ID = id)
    End Function

    ''' <summary>The meeting the boardroom runs (none while it has not received one).</summary>
    Public Function IMeetingPresentationService_GetDropdownList(Filter As MeetingListFilter) As List(Of MeetingSummary) Implements IMeetingPresentationService.GetDropdownList
        If mClient.MeetingInfo Is Nothing OrElse mClient.MeetingInfo.MeetingID = 0 Then Return New List(Of MeetingSummary)
        Return New List(Of MeetingSummary) From {New MeetingSummary With {.ID = mClient.MeetingInfo.MeetingID, .Date = mClient.MeetingInfo.MeetingDate}}
    End Function

    ''' <summary>
    ''' The boardroom has no message that sets a recording's start (the media are the MinuteTraq
    ''' server's, 022 MeetingPresentationServiceRemote): nothing is updated.
    ''' </summary>
    Public Function IMeetingPresentationService_UpdateRecordingTimestampStart(meetingID As Integer, startTime As Date, startTimeDelta As UInteger) As Boolean Implements IMeetingPresentationService.UpdateRecordingTimestampStart
        Return False
    End Function

    ''' <summary>The boardroom sends no speaker lists to its clients: Nothing, as the mock speaker service gives.</summary>
    Public Function ISpeakerSignupPresentationService_GetSpeakers(MeetingID As Integer) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakers
        Return Nothing
    End Function

    ''' <summary>The boardroom sends no speaker lists to its clients: Nothing, as the mock speaker service gives.</summary>
    Public Function ISpeakerSignupPresentationService_GetSpeakersForItem(item As TypedLookup) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakersForItem
        Return Nothing
    End Function
End Class

''' <summary>
''' Meeting lists with one random meeting per call. Because each call draws a new ID, GetList,
''' GetListWithMeetingType and GetDropdownList do not agree with each other.
''' </summary>
Friend Class MockMeetingService
    Implements IMeetingPresentationService

    ''' <summary>
    ''' Random.Next(9999) excludes its bound, so mock IDs range from 0 to 9998.
    ''' </summary>
    Private mRandom As New Random


    ''' <summary>One mock meeting, as GetDropdownList gives.</summary>
    Public Function IMeetingPresentationService_GetList(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModel) Implements IMeetingPresentationService.GetList
        Return New List(Of MeetingListItemModel) From {New MeetingListItemModel With {.Meeting = New MeetingDetailModel With {.ID = mRandom.Next(9999), .Date = Date.Now}}}
    End Function

    ''' <summary>One mock meeting, as GetDropdownList gives.</summary>
    Public Function IMeetingPresentationService_GetListWithMeetingType(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModelWithMeetingType) Implements IMeetingPresentationService.GetListWithMeetingType
        Return New List(Of MeetingListItemModelWithMeetingType) From {New MeetingListItemModelWithMeetingType With {.Meeting = New MeetingDetailModelWithMeetingType With {.ID = mRandom.Next(9999), .Date = Date.Now}}}
    End Function

    ''' <summary>The boardroom keeps no recordings: the list is empty.</summary>
    Public Function IMeetingPresentationService_GetRecordingSummaryList(Filter As MeetingListFilter) As List(Of MeetingRecordingSummary) Implements IMeetingPresentationService.GetRecordingSummaryList
        Return New List(Of MeetingRecordingSummary)
    End Function

    ''' <summary>The boardroom keeps no recordings: there is none to give.</summary>
    Public Function IMeetingPresentationService_GetRecordingSummaryEnhanced(id As Integer) As MeetingRecordingSummary Implements IMeetingPresentationService.GetRecordingSummaryEnhanced
        Return Nothing
    End Function

    ''' <summary>One mock meeting.</summary>
    Public Function IMeetingPresentationService_GetDropdownList(Filter As MeetingListFilter) As List(Of MeetingSummary) Implements IMeetingPresentationService.GetDropdownList
        ' A mock meeting, as GetSpeakerSignupInfo gives.
        Return New List(Of MeetingSummary) From {New MeetingSummary With {.ID = mRandom.Next(9999), .Date = Date.Now}}
    End Function

    ''' <summary>The boardroom keeps no recordings: nothing is updated.</summary>
    Public Function IMeetingPresentationService_UpdateRecordingTimestampStart(meetingID As Integer, startTime As Date, startTimeDelta As UInteger) As Boolean Implements IMeetingPresentationService.UpdateRecordingTimestampStart
        Return False
    End Function
End Class

''' <summary>
''' Speaker sign-up with made-up agenda data. The file upload and download methods are not
''' supported.
''' </summary>
Friend Class MockSpeakerService
    Implements ISpeakerSignupPresentationService

    Private mRandom As New Random

    Public Function GetSpeakers(MeetingID As Integer) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakers
        Return Nothing
    End Function

    Public Function GetSpeakersForItem(item As TypedLookup) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakersForItem
        Return Nothing
    End Function

    ''' <summary>
    ''' One meeting with a random ID and 50 items, numbered 1 to 50 as agenda-format lookups and
    ''' titled "Mock item #n".
    ''' </summary>
    Public Function GetSpeakerSignupInfo() As SpeakerSignupInfoModel() Implements ISpeakerSignupPresentationService.GetSpeakerSignupInfo
        Dim model As New SpeakerSignupInfoModel
        model.Meeting = New MeetingSummary
        With model.Meeting
            .ID = mRandom.Next(9999)
            .Date = Date.Now
        End With
        Dim items As New List(Of AgendaOrMinutesItem)
        For i As Int32 = 1 To 50
            Dim afItem As New AgendaOrMinutesItem
            afItem.Item = New TypedLookup(i, MinuteTraqMisc.Enums.M2Table.tblAgendaFormatI)
            afItem.Title = "Mock item #" & i.ToString
            items.Add(afItem)
        Next
        model.Items = items.ToArray

        Return New SpeakerSignupInfoModel() {model}
    End Function

    ''' <summary>
    ''' Uses the given meeting ID. The 50 item titles cycle on i Mod 3: for example, items 1 and 4
    ''' get the second title, 2 and 5 the third, and 3 and 6 the first.
    ''' </summary>
    Public Function GetSpeakerSignupInfo(MeetingID As Integer) As SpeakerSignupInfoModel Implements ISpeakerSignupPresentationService.GetSpeakerSignupInfo
        Dim model As New SpeakerSignupInfoModel
        model.Meeting = New MeetingSummary
        With model.Meeting
            .ID = MeetingID
            .Date = Date.Now
        End With
        Dim items As New List(Of AgendaOrMinutesItem)
        For i As Int32 = 1 To 50
            Dim afItem As New AgendaOrMinutesItem
            afItem.Item = New TypedLookup(i, MinuteTraqMisc.Enums.M2Table.tblAgendaFormatI)
            ' Each title begins with the item number, so titles sharing the same text stay
            ' distinct.
            If i Mod 3 = 0 Then
                afItem.Title = i.ToString & ". Authorize the Supervisor to Execute Amendment #11 of the 2011 Amended Groundwater Monitoring Protocol and the Natural " _
                    & "Resource Management Plan Amendment for The Meadows Golf Course (formally known as Golf at the Meadows)"
            ElseIf i Mod 3 = 1 Then
                afItem.Title = i.ToString & ". Authorize Purchase and Installation of Synthetic Turf Fields from the Town of Riverton Contract with Northline Sports Inc."
            Else
                afItem.Title = i.ToString & ". Resolution Adopting Amendments to Town Code Section 140-4 to Add an Additional Ex-Officio Member to the Community " _
                    & "Preservation Fund Advisory Board"
            End If
            items.Add(afItem)
        Next
        model.Items = items.ToArray

        Return model
    End Function

    Public Function UploadTemporaryClerkCommentsFile(stream As Stream, isMinutesComment As Boolean, fileFormat As String, progressCallback As Action(Of MinuteTraqMisc.FileTransferProgress)) As MinuteTraqMisc.FileToken Implements ISpeakerSignupPresentationService.UploadTemporaryClerkCommentsFile
        Throw New NotSupportedException
    End Function

    Public Function DownloadClerkAgendaCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkAgendaCommentsFile
        Throw New NotSupportedException
    End Function

    Public Function DownloadClerkMinutesCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkMinutesCommentsFile
        Throw New NotSupportedException
    End Function

    ''' <summary>The mock takes every sign-up, with the boardroom service's thanks.</summary>
    Public Function ISpeakerSignupPresentationService_SignupToSpeak(Speaker As SpeakerSignupCreateModel) As SpeakerSignupResponse Implements ISpeakerSignupPresentationService.SignupToSpeak
        Return New SpeakerSignupResponse With {.Success = True, .Message = "Thank you for signing up to speak at this meeting."}
    End Function

    ''' <summary>The mock keeps no speakers: the speakers come back as given.</summary>
    Public Function ISpeakerSignupPresentationService_UpdateSpeakers(Speakers As SpeakerSignupOutlineView()) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.UpdateSpeakers
        Return Speakers
    End Function
End Class

End Namespace
