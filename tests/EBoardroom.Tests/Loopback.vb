Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports NUnit.Framework
Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Messages

''' <summary>
''' The two ends of one TCP connection on 127.0.0.1 (a free port): the server's end, as accepted by a
''' listener, and the client's end. Either end can be wrapped in an EBoardroom connection or used raw.
''' </summary>
Friend Class Loopback
    Implements IDisposable

    Public ReadOnly ServerSocket As TcpClient
    Public ReadOnly ClientSocket As TcpClient
    Private mServer As IConnection
    Private mClient As IConnection

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Try
            Dim port As Integer = CType(listener.LocalEndpoint, IPEndPoint).Port
            ClientSocket = New TcpClient()
            ClientSocket.Connect(IPAddress.Loopback, port)
            ServerSocket = listener.AcceptTcpClient()
        Finally
            listener.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' The clerk's end, as 020's EBServer makes it for an accepted client.
    ''' </summary>
    Public ReadOnly Property Server As IConnection
        Get
            If mServer Is Nothing Then mServer = ConnectionFactory.CreateServerToClientConnection(ServerSocket, "{server}")
            Return mServer
        End Get
    End Property

    ''' <summary>
    ''' The voter's end, as 020's EbClient makes it.
    ''' </summary>
    Public ReadOnly Property Client As IConnection
        Get
            If mClient Is Nothing Then mClient = ConnectionFactory.CreateClientToServerConnection(ClientSocket, "{client}")
            Return mClient
        End Get
    End Property

    Public Shared Sub Send(ByVal connection As IConnection, ByVal messageType As EBMessageType, ByVal body As IEBoardroomMessage)
        connection.EnqueueMessage(messageType, body)
        connection.SendMessagesSync()
        Dim errors = connection.DequeueErrors()
        If errors.Length > 0 Then Assert.Fail("Send failed: " & errors(0).ToString())
    End Sub

    ''' <summary>
    ''' Reads until a message arrives; a read error fails the test.
    ''' </summary>
    Public Shared Function Receive(ByVal connection As IConnection) As MessageWrapper
        Dim dUntil = DateTime.Now.AddSeconds(10)
        Do
            connection.ReadMessageSync()
            Dim message = connection.CheckMessages()
            If message IsNot Nothing Then Return message
            Dim errors = connection.DequeueErrors()
            If errors.Length > 0 Then Assert.Fail("Read failed: " & errors(0).ToString())
            Threading.Thread.Sleep(5)
        Loop While DateTime.Now < dUntil
        Assert.Fail("No message arrived")
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads until the connection reports an error; a message arriving instead fails the test.
    ''' </summary>
    Public Shared Function ReceiveError(ByVal connection As IConnection) As MessageIOResult
        Dim dUntil = DateTime.Now.AddSeconds(10)
        Do
            connection.ReadMessageSync()
            Dim message = connection.CheckMessages()
            If message IsNot Nothing Then Assert.Fail("A message arrived: " & message.MessageType.ToString())
            Dim errors = connection.DequeueErrors()
            If errors.Length > 0 Then Return errors(0)
            Threading.Thread.Sleep(5)
        Loop While DateTime.Now < dUntil
        Assert.Fail("No error was reported")
        Return Nothing
    End Function

    ''' <summary>
    ''' One frame as the server's end writes it: the 7-byte header and the body.
    ''' </summary>
    Public Shared Function CaptureFrame(ByVal messageType As EBMessageType, ByVal body As IEBoardroomMessage) As Byte()
        Using oPair As New Loopback()
            Send(oPair.Server, messageType, body)
            Dim stream = oPair.ClientSocket.GetStream()
            stream.ReadTimeout = 10000
            Dim header = ReadExactly(stream, 7)
            Dim length = BitConverter.ToInt32(header, 0)
            Dim frame(7 + length - 1) As Byte
            Array.Copy(header, frame, 7)
            Array.Copy(ReadExactly(stream, length), 0, frame, 7, length)
            Return frame
        End Using
    End Function

    ''' <summary>
    ''' Writes raw bytes to a voter's end and returns that end.
    ''' </summary>
    Public Function Deliver(ByVal frame As Byte()) As IConnection
        ServerSocket.GetStream().Write(frame, 0, frame.Length)
        Return Client
    End Function

    Private Shared Function ReadExactly(ByVal stream As Stream, ByVal count As Integer) As Byte()
        Dim buffer(count - 1) As Byte
        Dim offset = 0
        While offset < count
            Dim n = stream.Read(buffer, offset, count - offset)
            If n <= 0 Then Throw New EndOfStreamException()
            offset += n
        End While
        Return buffer
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If mServer IsNot Nothing Then mServer.Close("test over", True)
        If mClient IsNot Nothing Then mClient.Close("test over", True)
        ServerSocket.Close()
        ClientSocket.Close()
    End Sub
End Class
