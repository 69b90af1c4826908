' Wraps the kiosk's speaker-signup back ends behind one object: a collection of EBoardRoom meeting
' services, an agency info client and a remote cloud speaker client, all built from the shared
' KioskConfigurationSettings. The constructor fills in the agency if the settings lack one,
' creates the services, then queues PollingLoop on the thread pool. Each second that loop checks
' auto-start, unsent messages and client messages under a lock on the service collection, and
' about every 30 seconds it pushes a SpeakerSignupRefreshObject to the form and refreshes the
' server list. Remote calls set or clear mIsRemoteClientOnline, which IsConnected and
' ConnectionStatusMessage read to choose between Live, Cloud and Not connected. Option Compare
' Text makes string comparisons here case-insensitive, so an agency name that differs only in case
' is not treated as a change.
Option Compare Text

#Region " Imports "

Imports System.Threading
Imports M2Common
Imports MinuteTraq.EBoardroom
Imports EBoardroom
Imports MinuteTraq.MTCUtil
Imports LM.Auth.Models
Imports ElteVia.RemoteClient
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports M2Common.MTErrorLevel
Imports ElteVia
Imports MinuteTraqMisc

#End Region

Partial Public Class KioskPresentationService : Implements IDisposable

#Region "Member Variables"

    Public Const UseMock As Boolean = False

    ''' <summary>
    ''' Shared by every instance, so agency and server changes made through one instance are seen by
    ''' all and persisted with Save.
    ''' </summary>
    Private Shared mSettings As New KioskConfigurationSettings

    ''' <summary>
    ''' The meeting the current EBoardRoom service reports as live; mCurrentMeeting is the one the
    ''' kiosk shows, and IsUsingLiveMeeting is True when their Ids match.
    ''' </summary>
    Private mCurrentLiveMeeting As MeetingsDisplayModel = Nothing
    Private mCurrentMeeting As MeetingsDisplayModel = Nothing

    Private mAgencyService As AgencyInfoPresentationService

    Private mEBoardRoomServices As EBoardRoomMeetingPresentationServiceCollection

    Private mMockSpeakerService As ISpeakerSignupPresentationService
    Private mRemoteSpeakerService As ISpeakerSignupPresentationService
    ''' <summary>
    ''' Signups waiting to be sent; CheckUnsentMessagesInternal locks it, lets the current service
    ''' work on it, then drains it through BestSpeakerService.
    ''' </summary>
    Private ReadOnly mUnsentMessages As New Queue(Of SpeakerSignupCreateModel)

#End Region

#Region " Creation Methods "

    ''' <summary>
    ''' KioskConnectionInfo is read here, so the agency and server in mSettings must already be set,
    ''' and mForm must be assigned before the collection is built.
    ''' </summary>
    Private Sub CreateServices(refreshServerList As Action(Of Dictionary(Of String, String)))
        mEBoardRoomServices = New EBoardRoomMeetingPresentationServiceCollection(mForm, refreshServerList)
        mAgencyService = New AgencyInfoPresentationService(KioskConnectionInfo)

        mMockSpeakerService = New MockSpeakerService

        mRemoteSpeakerService = New SpeakerSignupPresentationServiceRemote(KioskConnectionInfo, ClientLocalFileHelper.Instance, Function() True)
    End Sub


    ''' <summary>
    ''' Uses the live meeting's own speaker service only when the kiosk shows the live meeting and
    ''' the current EBoardRoom service is online; otherwise it uses the remote cloud client. A
    ''' NullService replaces a Nothing result, so callers never receive Nothing.
    ''' </summary>
    Private ReadOnly Property BestSpeakerService As ISpeakerSignupPresentationService
        Get

            Dim onlineService As ISpeakerSignupPresentationService = Nothing
            If IsUsingLiveMeeting AndAlso Not mEBoardRoomServices.CurrentEBService.IsOffline Then
                onlineService = mEBoardRoomServices.CurrentSpeakerService
            Else
                onlineService = mRemoteSpeakerService
            End If

            If onlineService Is Nothing Then
                Return New NullService
            Else
                Return onlineService
            End If

        End Get
    End Property

#End Region

#Region "Properties"

    Public ReadOnly Property IsUsingLiveMeeting As Boolean
        Get
            'If the CurrentLiveMeeting is Nothing false
            'If the connection is not False
            'If the CurrentMeeting is nothing true (CurrentMeeting is set to Nothing when you refresh)
            'If the CurrentMeeting is equal to the CurrentLiveMeeting true
            'Else False
            If CurrentLiveMeeting Is Nothing OrElse Not IsConnected Then Return False
            ' Reading CurrentMeeting can call TryGetMeetingInfo with mCurrentLiveMeeting ByRef.
            ' Example with live meeting Id 7: a current meeting of Id 7 or Nothing gives True, and
            ' Id 9 gives False.
            If CurrentMeeting Is Nothing OrElse CurrentLiveMeeting.Id = CurrentMeeting.Id Then Return True
            Return False
        End Get
    End Property
    Public ReadOnly Property ConnectionStatusMessage As String
        Get
            ' Live takes priority over Cloud, and Cloud reflects only whether the last remote call
            ' succeeded, not a fresh check.
            Return IifT(IsUsingLiveMeeting, "Live", IifT(mIsRemoteClientOnline, "Cloud", "Not connected"))
        End Get
    End Property

    Public ReadOnly Property IsConnected As Boolean
        Get
            ' True when either the last remote call succeeded or the current EBoardRoom service is
            ' online.
            Return (mIsRemoteClientOnline OrElse Not mEBoardRoomServices.CurrentEBService.IsOffline)
        End Get
    End Property

    Public ReadOnly Property SpeakerSignupCommentRequired As Boolean
        Get
            ' An offline service never requires a comment, whatever its own setting says.
            Return (Not mEBoardRoomServices.CurrentEBService.IsOffline AndAlso mEBoardRoomServices.CurrentEBService.SpeakerSignupCommentRequired)
        End Get
    End Property

    Public ReadOnly Property CurrentLiveMeeting As MeetingsDisplayModel
        Get
            Return mCurrentLiveMeeting
        End Get
    End Property

    Public Property CurrentMeeting As MeetingsDisplayModel
        Get
            If mCurrentMeeting IsNot Nothing Then
                Return mCurrentMeeting
            Else 'Try to get the latest meeting
                ' mCurrentLiveMeeting is passed ByRef, so this getter can refresh the live
                ' meeting. In this branch mCurrentMeeting is already Nothing, so the getter
                ' returns Nothing and never picks a current meeting by itself.
                If Not TryGetMeetingInfo(mCurrentLiveMeeting) Then
                    'We have no meetings going on right now.  So there can be no CurrentMeeting
                    mCurrentMeeting = Nothing
                End If

                Return mCurrentMeeting
            End If
        End Get
        Set(value As MeetingsDisplayModel)

            If value IsNot Nothing Then 'might not have meeting.
                ' When the chosen meeting is live on some server, that server's meeting object
                ' replaces the value, becomes the live meeting, and its service becomes current,
                ' so later calls go to that server.
                Dim tServiceAndMeetingPair = mEBoardRoomServices.FindLiveMeetingAndService(value.Id)
                If tServiceAndMeetingPair IsNot Nothing AndAlso tServiceAndMeetingPair.Item2.Id = value.Id Then
                    value = tServiceAndMeetingPair.Item2
                    mCurrentLiveMeeting = tServiceAndMeetingPair.Item2
                    mEBoardRoomServices.SetCurrentSerivce(tServiceAndMeetingPair.Item1)
                End If

                mCurrentMeeting = value

            End If

            'Always set this regardless of is value is Nothing
            mCurrentMeeting = value

            'This is to force refresh
            mLastTimeServerListRefreshed = New Date(864000000000)

        End Set
    End Property

    Public ReadOnly Property CurrentServer As String
        Get
            Return mSettings.Server
        End Get
    End Property

    Public Property CurrentAgency As String
        Get
            Return mSettings.Agency
        End Get
        Set(value As String)
            ' The clients are rebuilt only on a real change, because they were created from a
            ' KioskConnectionInfo holding the old agency. The remote client is rebuilt only if it
            ' already exists, so the constructor's early agency set does not create it before
            ' CreateServices. Settings are saved on every set.
            Dim agencyChanged As Boolean = mSettings.Agency <> value
            mSettings.Agency = value
            If agencyChanged Then
                mAgencyService = New AgencyInfoPresentationService(KioskConnectionInfo)
                If mRemoteSpeakerService IsNot Nothing Then
                    mRemoteSpeakerService = New SpeakerSignupPresentationServiceRemote(KioskConnectionInfo, ClientLocalFileHelper.Instance, Function() True)
                End If
            End If

            mSettings.Save()
        End Set
    End Property

#End Region

#Region "Events"


    ''' <summary>
    ''' The snapshot PollingLoop hands to the refreshSetupPage callback; as a Structure it is passed
    ''' by value, so the form gets its own copy.
    ''' </summary>
    Public Structure SpeakerSignupRefreshObject
        Public IsOffline As Boolean
        Public IsErrored As Boolean
        Public ConnectionStatus As String
        Public StatusMessage As String
        Public SpeakerSignupCommentRequired As Boolean
    End Structure

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Order matters: the agency is resolved first and mForm is set before CreateServices, both
    ''' because the services are built from them. Polling starts last, so the loop never sees
    ''' mEBoardRoomServices unset.
    ''' </summary>
    Public Sub New(form As Form, getAgency As Func(Of String, String), clientAction As Action(Of EBMessageType), refreshSetupPage As Action(Of SpeakerSignupRefreshObject),
                   refreshServerList As Action(Of Dictionary(Of String, String)), errorFunction As Action(Of Exception))

        mCurrentMeeting = Nothing
        mCurrentLiveMeeting = Nothing 'would normally set this in an if branch.  Need to set it manually here.  Leaving  the comment in in case circumstance changes.

        'When we first load the app use the config file to find the agency

        If String.IsNullOrEmpty(CurrentAgency) Then
            ' getAgency receives the current empty value; its result is saved by the CurrentAgency
            ' setter and again on the next line.
            CurrentAgency = getAgency(CurrentAgency)
            mSettings.Save()
        End If

        mForm = form
        CreateServices(refreshServerList)

        StartPollingLoop(clientAction, refreshSetupPage, errorFunction)

    End Sub


    Public Function GetLogo() As Image

        Dim logo As Bitmap = Nothing
        ' Prefers the logo held by the current EBoardRoom service. Otherwise the image is
        ' downloaded and copied into a new Bitmap so the fetched image can be disposed. A
        ' RemoteClientException yields Nothing, and other exceptions propagate.
        If Not mEBoardRoomServices.CurrentEBService.TryGetLogo(logo) Then
            Try
                Using fetchedLogo As Image = mAgencyService.GetLogo
                    logo = New Bitmap(fetchedLogo)
                End Using
            Catch ex As RemoteClientException
                logo = Nothing
            End Try
        End If

        Return logo
    End Function

    Public Function GetAgencyInfo() As AgencySettingInfoModel
        Return mAgencyService.GetAgencyInfo()
    End Function

    Public Function TryGetMeetingInfo(ByRef value As MeetingsDisplayModel) As Boolean
        Return mEBoardRoomServices.CurrentEBService.TryGetMeetingInfo(value)
    End Function

    Public Sub HandleAuthenticate()

        ' Refreshes the live meeting before authenticating. If no meeting is selected, the live
        ' one becomes current, and the setter then also switches to its server and forces a status
        ' push.
        If Not TryGetMeetingInfo(mCurrentLiveMeeting) Then
            'We have no meetings going on right now.  So there can be no CurrentMeeting
            mCurrentLiveMeeting = Nothing
        End If

        If CurrentMeeting Is Nothing Then
            CurrentMeeting = CurrentLiveMeeting
        End If

        mEBoardRoomServices.CurrentEBService.Authenticate()

    End Sub

    Public Function GetSpeakerSignupInfo() As SpeakerSignupInfoModel()
        Try
            ' The flag is set before the call, so success leaves it True and a
            ' RemoteClientException clears it. This overload always uses the cloud client and
            ' returns Nothing on failure instead of throwing.
            mIsRemoteClientOnline = True
            Return mRemoteSpeakerService.GetSpeakerSignupInfo
        Catch ex As RemoteClientException
            mIsRemoteClientOnline = False
            Return Nothing
        End Try
    End Function

    Public Function GetLiveMeetingSignupInfo() As IList(Of MeetingsDisplayModel)
        Try
            ' Returns Nothing when GetLiveMeetings throws RemoteClientException, so callers must
            ' handle Nothing as well as a list.
            Return mEBoardRoomServices.GetLiveMeetings
        Catch ex As RemoteClientException
            Return Nothing
        End Try
    End Function

    Private Sub HandleError(ex As Exception)
        ExUtil.ExLog(ex)
    End Sub

    Public Function GetSpeakerSignupInfo(meetingId As Integer) As SpeakerSignupInfoModel
        Try
            ' Unlike the parameterless overload, this one rethrows after clearing the flag. The
            ' flag is cleared even when the failing service is the live meeting's service rather
            ' than the cloud client.
            mIsRemoteClientOnline = True
            Return BestSpeakerService.GetSpeakerSignupInfo(meetingId)
        Catch ex As RemoteClientException
            mIsRemoteClientOnline = False
            Throw
        End Try
    End Function

    Public Function SignupToSpeak(speaker As SpeakerSignupCreateModel) As SpeakerSignupResponse
        Try
            mIsRemoteClientOnline = True
            Return BestSpeakerService.SignupToSpeak(speaker)
        Catch ex As RemoteClientException
            mIsRemoteClientOnline = False
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Changes which EBoardRoom service later calls use, leaving mCurrentMeeting and
    ''' mCurrentLiveMeeting as they were.
    ''' </summary>
    Public Sub ChangeServers(serverName As String)
        Dim service As IEBoardroomPresentationService = mEBoardRoomServices.FindService(serverName)

        mEBoardRoomServices.SetCurrentSerivce(service)
    End Sub

#End Region

#Region "Connection Info"
    ''' <summary>
    ''' Built fresh on each read from mSettings, so each service gets the server, agency and
    ''' security setting current at its creation.
    ''' </summary>
    Private ReadOnly Property KioskConnectionInfo As ConnectionInfo
        Get
            Return New ConnectionInfo With {.ConnectUserLogin = "MIBEVEL_EBKiosk",
                                            .UserName = "MIBEVEL e-Boardroom Kiosk",
                                            .ConnectPassword = "<kiosk-password>",
                                            .ConnectUserType = LM.Auth.Models.UserType.EBSync,
                                            .ConnectServer = CurrentServer,
                                            .ConnectAgency = CurrentAgency,
                                            .Secure = mSettings.IsSecure
                                           }
        End Get
    End Property
#End Region

#Region " Background Polling "

    ''' <summary>
    ''' Starts True, so the cloud is treated as reachable until a remote call fails.
    ''' </summary>
    Private mIsRemoteClientOnline As Boolean = True 'Use this to determine when we fall back to

    Private ReadOnly mForm As Form
    ' The lock object to protect the execution of this loop.
    Private ReadOnly mLockSync As New Object, mLoopingGate As New ManualResetEvent(True)
    ''' <summary>
    ''' Begins the master polling thread
    ''' </summary>
    Private Sub StartPollingLoop(clientAction As Action(Of EBMessageType), refreshSetupPage As Action(Of SpeakerSignupRefreshObject), errorFunction As Action(Of Exception))
        Try

#Region " Thread Safe Start "
            'Thread lock: in a thread safe way see if the writer is already running then start a new thread.
            SyncLock mLockSync
                ' A reset gate makes WaitOne block, so the loop keeps running until
                ' StopPollingLoop sets it.
                mLoopingGate.Reset()

                ' The callbacks travel to the worker in an Object array, in the order PollingLoop
                ' unpacks them.
                Util.ThreadpoolQueueUserWorkItem(AddressOf PollingLoop, New Object() {clientAction, refreshSetupPage, errorFunction}, errorFunction)

            End SyncLock
#End Region

        Catch ex As Exception
            errorFunction(ex)  'Defined in the calling class.  In this case it was in MinuteTraqController
        End Try
    End Sub


    Private Sub StopPollingLoop()
        ' The next WaitOne returns True and the loop ends within about a second; this does not
        ' wait for the worker to finish.
        mLoopingGate.Set()
    End Sub

    Private Sub PollingLoop(callbacks As Object)
        Dim callbackInfo() As Object = TryCast(callbacks, Object())
        ' Unpacked by position: 0 is the client action, 1 the page refresh and 2 the error
        ' handler.
        Dim clientAction = TryCast(callbackInfo(0), Action(Of EBMessageType))
        Dim refreshSetupPage = TryCast(callbackInfo(1), Action(Of SpeakerSignupRefreshObject))
        Dim errorFunction As Action(Of Exception) = callbackInfo(2)

        ' While the gate is reset, WaitOne(1000) returns False after a second, so a pass runs
        ' about once a second. An exception in a pass goes to errorFunction, and the loop
        ' continues.
        Do Until mLoopingGate.WaitOne(1000)

            Try
                'Hold the lock on the list of servers so that the list does not change while
                'we hold the lock.
                SyncLock mEBoardRoomServices
                    'Check for an auto-start event and start the class if true
                    mEBoardRoomServices.CheckAutoStart_All()

                    ' Runs under the collection lock but only queues the send work, so the lock is
                    ' not held while messages are sent.
                    InternalCheckUnsentMessages()

                    mEBoardRoomServices.CurrentEBService.CheckClientMessages(clientAction)

                End SyncLock


                ' Example: after a push at 10:00:00, the next push happens on the first pass after
                ' 10:00:30. The CurrentMeeting setter resets the time so the next pass pushes at
                ' once.
                If Date.Now > mLastTimeServerListRefreshed.Add(TimeSpan.FromSeconds(30)) Then
                    ' The status starts as the default structure, so any field not set below stays
                    ' False or Nothing.
                    Dim status As SpeakerSignupRefreshObject = Nothing

                    ' An errored service reports its last error and shows Cloud or Not connected,
                    ' never Live.
                    If mEBoardRoomServices.CurrentEBService.IsErrored Then
                        status.StatusMessage = mEBoardRoomServices.CurrentEBService.ConnectionLastErrorMessage
                        status.ConnectionStatus = IifT(mIsRemoteClientOnline, "Cloud", "Not connected")
                    Else
                        status.StatusMessage = ConnectionStatusMessage
                        status.ConnectionStatus = ConnectionStatusMessage
                    End If


                    If CurrentLiveMeeting Is Nothing Then
                        status.SpeakerSignupCommentRequired = False
                    Else
                        If CurrentMeeting Is Nothing Then
                            status.SpeakerSignupCommentRequired = False
                        Else
                            ' A comment is required only when the kiosk shows the live meeting and
                            ' that meeting's online service asks for one.
                            status.SpeakerSignupCommentRequired = (CurrentMeeting.Id = CurrentLiveMeeting.Id AndAlso
                                Not mEBoardRoomServices.CurrentEBService.IsOffline AndAlso mEBoardRoomServices.CurrentEBService.SpeakerSignupCommentRequired)
                        End If
                    End If

                    ' PollingLoop runs on a worker thread, so the callback goes through
                    ' InvokeIfNeeded with mForm rather than being called directly.
                    StandardUtil.InvokeIfNeeded(mForm, refreshSetupPage, status)

                    ' The time is stamped before RefreshServerList, so if the server refresh
                    ' throws, the next attempt still waits another 30 seconds.
                    mLastTimeServerListRefreshed = Date.Now

                    'Pick up new servers
                    mEBoardRoomServices.RefreshServerList()
                End If


            Catch ex As Exception
                errorFunction(ex)  'Defined in the calling class.  In this case it was in MinuteTraqController
            End Try

        Loop

    End Sub

    ''' <summary>
    ''' Starts at the same constant the CurrentMeeting setter uses to force a refresh.
    ''' </summary>
    Private mLastTimeServerListRefreshed As Date = New Date(864000000000)


#End Region

#Region "Unsent Messages"

    Private Sub InternalCheckUnsentMessages()
        ' Static keeps this value across calls. It starts at the first call's time, so the first
        ' send waits 5 seconds, and after that the work is queued at most every 5 seconds even
        ' though the loop calls this every second.
        Static sLastUnsentCheck As Date = Date.Now

        If Date.Now >= sLastUnsentCheck.AddSeconds(5) Then 'Add 5 second hold off
            sLastUnsentCheck = Date.Now

            Util.ThreadpoolQueueUserWorkItem(AddressOf CheckUnsentMessagesInternal, Nothing, Sub(ex) ExLog(ex))


        End If

    End Sub

    Private Sub CheckUnsentMessagesInternal(dummy As Object)

        ' The lock is held for the whole drain, so overlapping workers run one at a time. Nothing
        ' is sent unless the current service is logged in.
        SyncLock mUnsentMessages


            If mEBoardRoomServices.CurrentEBService.Connection.Status = EBConnectionStatus.LoggedIn Then

                ' The current service receives the queue first and may change it before the rest
                ' is sent through BestSpeakerService.
                mEBoardRoomServices.CurrentEBService.ProcessUnsentMessages(mUnsentMessages)

                Do While mUnsentMessages.Count > 0

                    Dim message As SpeakerSignupCreateModel = mUnsentMessages.Dequeue

                    Try
                        BestSpeakerService.SignupToSpeak(message)
                    Catch ex As Exception
                        'we didn't get to send those messages, or recover the remaining message that we were trying to do
                        'but put them back at the end of the line.
                        mUnsentMessages.Enqueue(message)
                        ' The first failure goes to the back of the queue and ends the pass for a
                        ' later retry. For example, if A fails in A, B, C, the queue becomes B, C,
                        ' A.
                        Exit Sub
                    End Try
                Loop

            End If
        End SyncLock

    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the first call does any work. The polling gate is set before each service in
        ' ServiceList is disposed.
        If Not Me.disposedValue Then
            If disposing Then

                StopPollingLoop()

                For Each tService As EBoardRoomMeetingPresentationService In mEBoardRoomServices.ServiceList
                    tService.Dispose()
                Next

            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me) 'Tell the GC not to call our finalizer since were have already called the dispose method.
    End Sub
#End Region

    Partial Private Class AgencyInfoPresentationService
        Inherits RemoteClientBase

        Public Function GetLogo() As Image
            ' Fetches the image named Logo through RemoteClientBase; the outer GetLogo copies it
            ' and then disposes it.
            Return MyBase.GetImage("Logo")
        End Function

        Public Function GetAgencyInfo() As AgencySettingInfoModel
            ' Requests AgencyInfo with no extra argument.
            Return MyBase.[Get](Of AgencySettingInfoModel)("AgencyInfo", Nothing)
        End Function

    End Class

End Class
