' Runs an HttpListener on a loopback port picked at construction and serves it from one background
' thread, so tests can make real HTTP calls and then inspect what arrived. Each request is read in
' full, stored in Requests under a lock, and answered with whatever ReplyStatus, ReplyHeaders and
' ReplyBody hold at that moment, so a test sets the reply before it triggers the client call.
' Dispose stops the listener, which ends the serving loop.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' A tiny HTTP server on 127.0.0.1 for the remote-client tests: it records each request and
''' answers with the reply set for the next request (status, body, headers).
''' </summary>
Public Class LocalApi
    Implements IDisposable

    Public Class Request
        Public Method As String
        Public RawUrl As String
        Public Headers As Specialized.NameValueCollection
        Public Body As Byte()
        Public ReadOnly Property Text As String
            Get
                Return Encoding.UTF8.GetString(Body)
            End Get
        End Property
    End Class

    Private ReadOnly mListener As New HttpListener
    Private ReadOnly mThread As Thread
    Public ReadOnly Requests As New List(Of Request)
    Public Property ReplyStatus As Integer = 200
    Public Property ReplyBody As Byte() = {}
    Public ReadOnly ReplyHeaders As New Dictionary(Of String, String)
    Public ReadOnly Port As Integer

    Public Sub New()
        ' Port 0 makes the system assign a free loopback port; the probe is stopped at once so the
        ' HttpListener below can bind that same port.
        Dim oProbe As New TcpListener(IPAddress.Loopback, 0)
        oProbe.Start()
        Port = CType(oProbe.LocalEndpoint, IPEndPoint).Port
        oProbe.Stop()
        mListener.Prefixes.Add($"http://127.0.0.1:{Port}/")
        mListener.Start()
        ' Background thread, so the test process can exit even if Dispose is never called.
        mThread = New Thread(AddressOf Serve) With {.IsBackground = True}
        mThread.Start()
    End Sub

    ''' <summary>"127.0.0.1:port", as ConnectionInfo.ConnectServer takes it.</summary>
    Public ReadOnly Property Server As String
        Get
            Return $"127.0.0.1:{Port}"
        End Get
    End Property

    Public Sub Reply(status As Integer, json As String)
        ReplyStatus = status
        ReplyBody = Encoding.UTF8.GetBytes(json)
    End Sub

    Public ReadOnly Property Last As Request
        Get
            ' Same lock that Serve takes when adding; Last() throws if no request has arrived yet.
            SyncLock Requests
                Return Requests.Last()
            End SyncLock
        End Get
    End Property

    Private Sub Serve()
        Do While mListener.IsListening
            Dim oContext As HttpListenerContext
            Try
                ' Blocks until a request arrives; once Dispose stops the listener this throws, and
                ' the thread returns.
                oContext = mListener.GetContext()
            Catch
                Return
            End Try
            Dim oRequest As New Request With {.Method = oContext.Request.HttpMethod, .RawUrl = oContext.Request.RawUrl, .Headers = oContext.Request.Headers}
            Using oBody As New MemoryStream
                ' The whole body is read before the reply goes out, so Body is complete by the
                ' time the client call returns.
                oContext.Request.InputStream.CopyTo(oBody)
                oRequest.Body = oBody.ToArray()
            End Using
            SyncLock Requests
                Requests.Add(oRequest)
            End SyncLock
            ' The reply settings are read without a lock on each request, so a change made between
            ' calls applies to the next request.
            oContext.Response.StatusCode = ReplyStatus
            For Each oHeader In ReplyHeaders
                oContext.Response.Headers(oHeader.Key) = oHeader.Value
            Next
            ' The length is set before writing so the client gets an exact length; an empty
            ' ReplyBody sends a zero-length body.
            oContext.Response.ContentLength64 = ReplyBody.Length
            oContext.Response.OutputStream.Write(ReplyBody, 0, ReplyBody.Length)
            oContext.Response.Close()
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mListener.Stop()
        mListener.Close()
    End Sub

End Class
