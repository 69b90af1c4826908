' Base for the server-discovery strategies: a subclass supplies the endpoints to ask, and this
' class polls them on a background loop and keeps the replies. Start queues FindServers on the
' thread pool; each pass asks at most three endpoints, each on its own pool thread through
' RequestServerInfo, then sleeps for the subclass's RefreshIntervalMS. Replies become EBServerInfo
' entries held under moLock, at most one per IP address, and GetItems hands out a copy. Stop only
' raises a flag that the loop checks.
Imports MinuteTraq
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports M2Common

Namespace Global.MinuteTraq
    ''' <summary>
    ''' Provides a wrapper around supplying a list of voting servers for a class.
    ''' This abstracts the call based on UDP, web service or local file
    ''' </summary>
    Public MustInherit Class EBServerInfoProvider
        Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

        Public MustOverride ReadOnly Property ProviderType As EBServerProviderType
        Protected MustOverride ReadOnly Property RefreshIntervalMS As Long
        Protected MustOverride Function GetIPEndPoints() As IEnumerable(Of IPEndPoint)

        Protected Sub New()

        End Sub

        Private miWaitTimeMS As Integer = 2000
        ''' <summary>
        ''' mRunning is set by Start and cleared only when FindServers ends, so calling Start again
        ''' before the loop has noticed a Stop does nothing.
        ''' </summary>
        Private mRunning As Boolean
        Private mStopPending As Boolean
        Private moServers As New List(Of EBServerInfo)
        Private moLock As New Object

        Public Sub Start()
            If Not (mRunning) Then
                logger.Debug("EBServerInfoProvider. Start()")
                mRunning = True
                mStopPending = False
                ThreadPool.QueueUserWorkItem(AddressOf FindServers)
            Else
                logger.Debug("EBServerInfoProvider. Start() - not running")
            End If
        End Sub

        Public Sub [Stop]()
            logger.Debug("EBServerInfoProvider. Stop()")
            ' The loop may be asleep in Thread.Sleep, so it can take up to one RefreshIntervalMS
            ' to exit; requests already queued still run to their own time limit.
            mStopPending = True
        End Sub

        Private Sub FindServers()
            logger.Debug("FindServers. Running = " + mRunning.ToString + ". StopPending=" + mStopPending.ToString)
            While mRunning AndAlso Not (mStopPending)
                Try
                    Dim lIPEndPoints = GetIPEndPoints()
                    If Not (lIPEndPoints Is Nothing) Then
                        ' If a voting server doesn't process our udp message, we get busy signal back
                        ' Just loop through the first 3 IPs at a time
                        Dim max As Integer = 3
                        ' Upper bound is min(count, 3) - 1: with five endpoints only indexes 0 to
                        ' 2 are asked each pass, so if the list comes back in the same order the
                        ' other two never are.
                        For i As Integer = 0 To If(lIPEndPoints.Count > max, max, lIPEndPoints.Count) - 1
                            Dim oIPEndPoint = lIPEndPoints(i)
                            logger.Debug("FindServers IP = " + oIPEndPoint.ToString)
                            If Not (mRunning) OrElse mStopPending Then Exit While
                            ThreadPool.QueueUserWorkItem(AddressOf RequestServerInfo, oIPEndPoint)
                        Next
                    Else
                        logger.Debug("FindServers - no endpoints")
                    End If
                    If Not (mRunning) OrElse mStopPending Then Exit While
                Catch e As Exception
                    logger.Error("FindServers Error = " + e.ToString)
                    ExUtil.ExLog(e, MTErrorLevel.Error, True)
                End Try
                Threading.Thread.Sleep(RefreshIntervalMS)
            End While
            logger.Debug("FindServers() ending")
            mRunning = False
        End Sub

        Public Function IpEndPoints() As IEnumerable(Of IPEndPoint)
            Return GetIPEndPoints()
        End Function

        ''' <summary>
        ''' Each call gets its own UdpServerInfo, so concurrent requests from FindServers do not
        ''' share a socket, and Finally closes it even on error.
        ''' </summary>
        Public Sub RequestServerInfo(ip As IPEndPoint)
            Dim oServerInfo As New UdpServerInfo()
            Try
                RequestServerInfo(ip, oServerInfo)
            Finally
                oServerInfo.Close()
            End Try
        End Sub

        Public Sub RequestServerInfo(ip As IPEndPoint, serverInfo As IServerInfo)
            Try
                ' The deadline bounds the whole exchange; with UdpServerInfo a receive that waits
                ' past its timeout throws, ending the request through the Catch.
                Dim timeLimit As DateTime = Now.AddMilliseconds(miWaitTimeMS)
                Dim aData() As Byte = {0}
                logger.Debug("Send server info request. IP=" + ip.ToString + ". timeout=" + miWaitTimeMS.ToString)
                serverInfo.SendData(aData, ip, miWaitTimeMS)
                ' Keeps receiving until the deadline so that several servers answering one
                ' broadcast can each be recorded.
                Do
                    logger.Debug("Receiving data from server. IP=" + ip.ToString)
                    aData = serverInfo.ReceiveData(ip)
                    If aData Is Nothing Then
                        logger.Debug("aData is null")
                    Else
                        Dim s As String = System.Text.Encoding.UTF8.GetString(aData)
                        logger.Debug("Received String=" + s)
                        UpdateServerInfo(New EBServerInfo(Me, ip, s))
                    End If
                Loop While Now < timeLimit
                logger.Debug("RequestServerInfo timeout")
            Catch ex As Exception
                logger.Debug("RequestServerInfo error. Error=" + ex.ToString)
            End Try
        End Sub

        Public Function GetItems() As IEnumerable(Of EBServerInfo)
            SyncLock moLock
                Return moServers.ToArray
            End SyncLock
        End Function

        ''' <summary>
        ''' Must be called holding moLock. A newer reply replaces an entry with the same address
        ''' whatever its port, and moves that server to the end of the list.
        ''' </summary>
        Private Sub AddServer(ByVal oInfo As EBServerInfo)
            Dim oExisting = moServers.FirstOrDefault(Function(o) o.IPEndPoint.Address.Equals(oInfo.IPEndPoint.Address))
            If Not (oExisting Is Nothing) Then moServers.Remove(oExisting)
            moServers.Add(oInfo)
        End Sub

        Private Sub UpdateServerInfo(ByVal oInfo As EBServerInfo)
            SyncLock moLock
                AddServer(oInfo)
            End SyncLock
        End Sub

    End Class

End Namespace
