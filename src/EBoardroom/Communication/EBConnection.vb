' Wraps one TCP client and its network stream as an IConnection that reads and writes framed
' messages through an EBMessageProcessor, buffering them in an input queue and an output queue.
' Callers hand messages to EnqueueMessage and flush them with SendMessagesSync. ReadMessageSync
' pulls at most one message off the stream into the input queue, and CheckMessages hands those
' out. IO failures are not thrown but collected for DequeueErrors. Timestamps set in Open and on
' each read drive IsOffline, IsConnectionDead and Status, and Close takes the send and receive
' locks so it waits for a transfer in progress before tearing down the stream. ConnectionFactory
' builds server-mode or client-mode connections, or returns one shared EmptyConnection that never
' carries traffic.
Imports EBoardroom.Messages
Imports M2Common

Namespace Communication

	Friend Class EBConnection
        Implements IConnection

        Private mMode As EBConnectionMode
		Private mClient As Net.Sockets.TcpClient
		Private mStream As Net.Sockets.NetworkStream
        Private mSendLock As Object = New Object()
        Private mReceiveLock As Object = New Object()
        Private mCreated As DateTime = Now
        ''' <summary>
        ''' Updated after every read attempt that got past the availability checks, whether it
        ''' succeeded or not; IsOffline and IsConnectionDead measure silence from here.
        ''' </summary>
        Private mLastMessage As DateTime = Now
        Private mIsClosing As Boolean = False
        ''' <summary>
        ''' Set by a forced Close; once true, CanUse stays false until Open resets it, so no further
        ''' reads or sends happen.
        ''' </summary>
        Private mDisconnectReceived As Boolean = False
        Private mCredentials As CredentialsMessage

        Public Event LogWrite(ByVal Text As String)

        Private mProcessor As MessageProcessor = New EBMessageProcessor()

        ''' <summary>
        ''' Guards the stream during reads and is also taken by Close, so a close waits for a read
        ''' in progress to finish.
        ''' </summary>
        Private mRecieveLock As Object = New Object
        Private mInputQueue As New Queue(Of MessageWrapper)
        Private mOutputQueue As New Queue(Of MessageWrapper)

        Private mIsSending As Boolean = False
        Private mIsRecieving As Boolean = False

        ''' <summary>
        ''' Errors from reads and writes accumulate here, under a lock on the queue itself, until
        ''' DequeueErrors drains them.
        ''' </summary>
        Private mErrors As New Queue(Of MessageIOResult)

        Public Sub New(ByVal Mode As EBConnectionMode, ByVal userName As String)
            Me.mMode = Mode
            Me.mCredentials = New CredentialsMessage(userName)
        End Sub

        ''' <summary>
        ''' Opens at once on the given client, so the connection is usable as soon as it is
        ''' constructed.
        ''' </summary>
        Public Sub New(ByVal Mode As EBConnectionMode, ByVal Client As Net.Sockets.TcpClient, ByVal userName As String)
            Me.New(Mode, userName)
            Me.Open(Client)
        End Sub


        ''' <summary>
        ''' Reads at most one message per call; if no bytes are waiting it returns immediately
        ''' without blocking, and the Finally still clears the receiving flag on those early exits.
        ''' </summary>
        Public Sub ReadMessageSync() Implements IConnection.ReadMessageSync
            Try
                mIsRecieving = True
                Dim ioresult As MessageIOResult = Nothing

                SyncLock mRecieveLock

                    'test to make sure that there is data to receive
                    If Not IsDataAvailable Then Exit Sub

                    If Not CanUse Then Exit Sub

                    ' The processor does not throw; a bad frame, a checksum mismatch or a partial
                    ' read comes back as an error or incomplete result instead.
                    ioresult = mProcessor.Read(mStream)


                    EBDiagnostic.LogRecieve(Me, ioresult)
                    If ioresult.HasError Then
                        ' Errors are queued rather than thrown so the caller, which may be a
                        ' thread-pool work item, can collect them later.
                        Me.AddError(ioresult)
                    End If
                End SyncLock

                mLastMessage = Now

                ' Incomplete or failed reads carry no Data, so only complete messages reach the
                ' input queue.
                If ioresult IsNot Nothing AndAlso ioresult.Data IsNot Nothing Then
                    SyncLock mInputQueue
                        EBInspector.InspectRecieve(Me.Credentials, ioresult.Data)
                        mInputQueue.Enqueue(ioresult.Data)
                    End SyncLock
                End If

            Finally
                mIsRecieving = False
            End Try
        End Sub

        ''' <summary>
        ''' Hands out queued messages in arrival order, one per call, and returns Nothing when none
        ''' are waiting.
        ''' </summary>
        Public Function CheckMessages() As MessageWrapper Implements IConnection.CheckMessages
            SyncLock mInputQueue
                If Util.IsEmpty(mInputQueue) Then
                    Return Nothing
                Else
                    Return mInputQueue.Dequeue
                End If
            End SyncLock
        End Function

        Public Sub EnqueueMessage(ByVal message As MessageWrapper) Implements IConnection.EnqueueMessage
            SyncLock mOutputQueue
                EBInspector.InspectSendAsync(Me.Credentials, message)
                mOutputQueue.Enqueue(message)
            End SyncLock
        End Sub

        Public ReadOnly Property IsSending As Boolean Implements IConnection.IsSending
            Get
                Return mIsSending
            End Get
        End Property

        Public ReadOnly Property IsReceiving As Boolean Implements IConnection.IsReceiving
            Get
                Return mIsRecieving
            End Get
        End Property

        ''' <summary>
        ''' Empties the whole output queue into a local batch first so other threads can keep
        ''' enqueuing while the network writes run under the separate send lock.
        ''' </summary>
        Private Sub SendMessagesSync() Implements IConnection.SendMessagesSync
            Dim batch As List(Of MessageWrapper) = New List(Of MessageWrapper)

            SyncLock mOutputQueue
                Dim message As MessageWrapper = Nothing
                While Not Util.IsEmpty(mOutputQueue)
                    message = mOutputQueue.Dequeue()
                    batch.Add(message)
                End While
            End SyncLock

            SyncLock mSendLock
                Try
                    mIsSending = True

                    For Each message In batch

                        ' If the link drops mid-batch, one error is recorded and the rest of the
                        ' batch is dropped, not requeued; Finally still clears the sending flag.
                        If Not CanUse Then
                            Me.AddError(MessageIOResult.Failure(New Exception("This connection can not be used because it is no longer connected.")))
                            Exit Sub
                        End If

                        EBInspector.InspectSend(Me.Credentials, message)
                        Dim ioresult As MessageIOResult = mProcessor.Write(message, mStream)
                        EBDiagnostic.LogSend(Me, ioresult)
                        If ioresult.HasError Then
                            Me.AddError(ioresult)
                        End If
                    Next
                Finally
                    mIsSending = False
                End Try
            End SyncLock

        End Sub

        Private ReadOnly Property LastMessageReceived As Date Implements IConnection.LastMessageReceived
            Get
                Return mLastMessage
            End Get
        End Property

        Private ReadOnly Property Mode As EBConnectionMode Implements IConnection.Mode
            Get
                Return Me.mMode
            End Get
        End Property

        Private ReadOnly Property IsDataAvailable As Boolean
            Get
                ' CanUse is checked first because it ensures mStream is not Nothing before
                ' DataAvailable is read.
                Return CanUse AndAlso mStream.DataAvailable
            End Get
        End Property

        Public ReadOnly Property CanUse As Boolean Implements IConnection.CanUse
            Get
                ' IsClosed is tested before mClient.Connected so the short-circuit avoids touching
                ' a client that Close has set to Nothing.
                Return Not mIsClosing AndAlso Not mDisconnectReceived AndAlso Not IsClosed AndAlso mClient.Connected
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean Implements IConnection.IsClosed
            Get
                Return mClient Is Nothing OrElse mStream Is Nothing
            End Get
        End Property

        Public Property Credentials As CredentialsMessage Implements IConnection.Credentials
            Get
                Return mCredentials
            End Get
            Set(value As CredentialsMessage)
                Me.mCredentials = value
            End Set
        End Property

        Public ReadOnly Property Created As DateTime
            Get
                Return mCreated
            End Get
        End Property

        Public ReadOnly Property LastMessage As DateTime
            Get
                Return mLastMessage
            End Get
        End Property

        Public ReadOnly Property IsOffline As Boolean
            Get
                If Me.IsClosed Then
                    Return True
                Else
                    ' A connection is offline after more than 11 seconds without a read; e.g. a
                    ' last read 5 s after opening means offline from just past 16 s.
                    Return Now.Subtract(LastMessage).TotalSeconds > 11
                End If
            End Get
        End Property

        Public ReadOnly Property IsConnectionDead As Boolean
            Get
                ' A connection that never presents valid credentials is reported dead once 30
                ' seconds have passed since Open, even if messages keep arriving.
                If IsAuthenticationPeriodElapsed Then
                    Return True
                End If

                Return Now.Subtract(LastMessage).TotalSeconds > 30
            End Get
        End Property

        Public ReadOnly Property IsAuthenticationPeriodElapsed As Boolean
            Get
                ' E.g. opened at t=0 with an unauthenticated user, this turns true just after t=30
                ' s; a valid user is never timed out here.
                Return Not Credentials.IsValidUser AndAlso Now.Subtract(Created).TotalSeconds > 30
            End Get
        End Property

        Public ReadOnly Property Status As EBConnectionStatus Implements IConnection.Status
            Get
                ' The checks run in priority order: a closed connection reports Closed even while
                ' closing, and Offline wins over Authenticated, so an authenticated but silent
                ' connection shows as Offline.
                If IsClosed Then
                    Return EBConnectionStatus.Closed
                ElseIf mIsClosing Then
                    Return EBConnectionStatus.Closing
                ElseIf Me.IsOffline Then
                    Return EBConnectionStatus.Offline
                ElseIf Credentials.IsValidUser Then
                    Return EBConnectionStatus.Authenticated
                Else
                    Return EBConnectionStatus.Connected
                End If
            End Get
        End Property

        Private Sub AddError(ByVal errorResult As MessageIOResult)
            SyncLock mErrors
                mErrors.Enqueue(errorResult)
            End SyncLock
        End Sub

        ''' <summary>
        ''' Snapshot and clear happen under one lock so no error is lost or returned twice; an empty
        ''' array comes back when there are none.
        ''' </summary>
        Private Function DequeueErrors() As MessageIOResult() Implements IConnection.DequeueErrors
            SyncLock mErrors
                Dim result = mErrors.ToArray
                mErrors.Clear()
                Return result
            End SyncLock
        End Function

        ''' <summary>
        ''' Any current client is closed first, which sends a Disconnect if it is still usable; then
        ''' both timestamps restart and the closing flags clear so the new link starts fresh.
        ''' </summary>
        Public Sub Open(ByVal Client As Net.Sockets.TcpClient)
            If Not Me.IsClosed Then
                Me.Close("Reconnecting", False)
            End If

            Me.mClient = Client
            Me.mStream = Me.mClient.GetStream
            ' Both timeouts are 5000 ms, so a stalled peer makes a read or write fail instead of
            ' holding a thread indefinitely.
            Me.mStream.WriteTimeout = 5000
            Me.mStream.ReadTimeout = 5000
            Me.mCreated = Now
            Me.mLastMessage = Me.mCreated
            Me.mIsClosing = False
            Me.mDisconnectReceived = False
        End Sub

        Public Sub Close(ByVal Reason As String, ByVal forcedDisconnection As Boolean) Implements IConnection.Close

            ' Every failing statement is skipped, so a broken socket cannot stop the references
            ' being cleared and Close does not throw.
            On Error Resume Next

            ' Marking the disconnect first makes CanUse false, so a forced close tears down the
            ' socket without trying to send a Disconnect.
            If forcedDisconnection Then
                Me.mDisconnectReceived = True
            End If

            'avoid sending disconnect if already disconnected
            If Me.IsClosed Then Exit Sub


            If Me.CanUse Then
                Dim disconnectMessage = New MessageWrapper(EBMessageType.Disconnect, New DisconnectMessage() With {.Reason = Reason})
                ' Sent synchronously through the output queue, so anything already queued goes out
                ' before the Disconnect.
                Me.SendMessageNow(disconnectMessage)
            End If

            ' Locks are taken in the order Me, send, receive, waiting for any send or read in
            ' progress; IsClosed is re-checked inside because another thread may have closed the
            ' connection meanwhile.
            SyncLock Me
            SyncLock mSendLock
            SyncLock mRecieveLock
                If Me.IsClosed Then Exit Sub

                ' Socket and stream are closed with timeouts so pending data can still be flushed,
                ' then both references are set to Nothing, which is what IsClosed tests.
                Me.mClient.Client().Close(10)
                Me.mStream.Close(50)
                Me.mStream.Dispose()
                Me.mStream = Nothing
                Me.mClient.Close()
                Me.mClient = Nothing
            End SyncLock
            End SyncLock
            End SyncLock
        End Sub


    End Class

    ''' <summary>
    ''' Builds connections for either side of the link; both real kinds open immediately on the
    ''' given TcpClient.
    ''' </summary>
    Public Class ConnectionFactory

        Private Shared mEmptyConnection As EmptyConnection

        Public Shared Function CreateServerToClientConnection(ByVal tcpClient As Net.Sockets.TcpClient, ByVal userName As String) As IConnection
            Return New EBConnection(EBConnectionMode.Server, tcpClient, userName)
        End Function

        Public Shared Function CreateClientToServerConnection(ByVal tcpClient As Net.Sockets.TcpClient, ByVal userName As String) As IConnection
            Return New EBConnection(EBConnectionMode.Client, tcpClient, userName)
        End Function

        ''' <summary>
        ''' Creates the empty connection lazily and reuses the same instance on later calls.
        ''' </summary>
        Public Shared Function CreateEmptyConnection() As IConnection
            If mEmptyConnection Is Nothing Then
                mEmptyConnection = New EmptyConnection()
            End If
            Return mEmptyConnection
        End Function
    End Class

    ''' <summary>
    ''' Inert IConnection that is always closed, never usable, reports Offline and silently ignores
    ''' sends, reads, closes and credential changes.
    ''' </summary>
    Friend Class EmptyConnection
        Implements IConnection


        Private mCredentials As CredentialsMessage = New CredentialsMessage("{no user}")
        Private mMode As EBConnectionMode = EBConnectionMode.Client

        Public ReadOnly Property CanUse As Boolean Implements IConnection.CanUse
            Get
                Return False
            End Get
        End Property

        Public Function CheckMessages() As MessageWrapper Implements IConnection.CheckMessages
            Return Nothing
        End Function

        Public Sub Close(reason As String, forcedDisconnection As Boolean) Implements IConnection.Close
        End Sub

        Public Property Credentials As CredentialsMessage Implements IConnection.Credentials
            Get
                Return mCredentials
            End Get
            Set(value As CredentialsMessage)
            End Set
        End Property

        ''' <summary>
        ''' Returns Nothing, unlike EBConnection which returns an empty array when there are no
        ''' errors.
        ''' </summary>
        Public Function DequeueErrors() As MessageIOResult() Implements IConnection.DequeueErrors
            Return Nothing
        End Function

        Public Sub EnqueueMessage(message As MessageWrapper) Implements IConnection.EnqueueMessage
        End Sub

        Public ReadOnly Property IsClosed As Boolean Implements IConnection.IsClosed
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property IsSending As Boolean Implements IConnection.IsSending
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property LastMessageReceived As Date Implements IConnection.LastMessageReceived
            Get
                Return New DateTime(864000000000L)
            End Get
        End Property

        Public ReadOnly Property Mode As EBConnectionMode Implements IConnection.Mode
            Get
                Return Me.mMode
            End Get
        End Property

        Public Sub ReadMessageSync() Implements IConnection.ReadMessageSync
        End Sub

        Public Sub SendMessagesSync() Implements IConnection.SendMessagesSync
        End Sub

        Public ReadOnly Property Status As EBConnectionStatus Implements IConnection.Status
            Get
                Return EBConnectionStatus.Offline
            End Get
        End Property

        Public ReadOnly Property IsReceiving As Boolean Implements IConnection.IsReceiving
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
