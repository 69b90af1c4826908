' Measures whether a host answers by timing a TCP connection to a port, and the constructor splits
' an optional port suffix off the host name. The synchronous Send does the work. SendAsync runs
' that same Send on a thread-pool thread and raises PingCompleted with the reply, which carries
' the identifier passed in so the caller can match replies to requests.
Imports System.Net.Sockets

''' <summary>
''' A "ping" over TCP: the time a connection to the host's port takes (no ICMP needed). A host
''' given as name:port uses that port. Send waits for the answer; SendAsync answers through
''' PingCompleted on a worker thread.
''' </summary>
Public Class TCPing
    Private ReadOnly msHost As String
    Private ReadOnly miPort As Integer
    Private ReadOnly miInterval As Integer

    Public Event PingCompleted(ByVal sender As Object, ByVal e As TCPingReplyEventArgs)

    Public Sub New(ByVal Host As String, ByVal Port As Integer, ByVal Interval As Integer)
        msHost = Host
        miPort = Port
        ' For "server:8080", i = 6, so the host becomes "server" and the port 8080. For "server"
        ' (i = -1) or a non-numeric suffix, Host and Port stay as given. If() keeps a Nothing host
        ' from failing here.
        Dim i As Integer = If(Host, String.Empty).LastIndexOf(":"c)
        Dim iHostPort As Integer
        If i > 0 AndAlso Integer.TryParse(Host.Substring(i + 1), iHostPort) Then
            msHost = Host.Substring(0, i)
            miPort = iHostPort
        End If
        miInterval = Interval
    End Sub

    ''' <summary>
    ''' The time between pings the caller keeps, in milliseconds.
    ''' </summary>
    Public ReadOnly Property Interval() As Integer
        Get
            Return miInterval
        End Get
    End Property

    Public Function Send(ByVal Timeout As Integer) As TCPingReply
        Return Send(Guid.NewGuid(), Timeout)
    End Function

    Private Function Send(ByVal Identifier As Guid, ByVal Timeout As Integer) As TCPingReply
        Dim oReply As New TCPingReply With {.Idenitifer = Identifier, .Status = PingResponse.None}
        ' Started before BeginConnect, so RoundtripTime covers the whole connection attempt,
        ' including resolving a host name.
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Try
            Using oClient As New TcpClient()
                Dim ar As IAsyncResult = oClient.BeginConnect(msHost, miPort, Nothing, Nothing)
                ' Timeout is in milliseconds. On timeout RoundtripTime stays unset and the Using
                ' block disposes the client, abandoning the pending connect.
                If Not ar.AsyncWaitHandle.WaitOne(Timeout) Then
                    oReply.Status = PingResponse.Timeout
                Else
                    ' EndConnect throws a SocketException when the host refused or could not be
                    ' reached, which gives NetworkError.
                    oClient.EndConnect(ar)
                    oReply.RoundtripTime = oWatch.ElapsedMilliseconds
                    oReply.Status = PingResponse.Success
                End If
            End Using
        Catch ex As SocketException
            oReply.Status = PingResponse.NetworkError
            oReply.Error = ex
        Catch ex As Exception
            oReply.Status = PingResponse.Error
            oReply.Error = ex
        End Try
        Return oReply
    End Function

    Public Sub SendAsync(ByVal Identifier As Guid, ByVal Timeout As Integer)
        Threading.ThreadPool.QueueUserWorkItem(Sub(state)
                                                   Dim oReply As TCPingReply = Send(Identifier, Timeout)
                                                   RaiseEvent PingCompleted(Me, New TCPingReplyEventArgs With {.PingReply = oReply})
                                               End Sub)
    End Sub
End Class
