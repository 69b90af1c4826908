' Declares sending bytes to, and receiving bytes from, an IP endpoint.
Imports System.Net

Public Interface IServerInfo

    Sub SendData(ByVal aData() As Byte, ByVal ip As IPEndPoint, ByVal waitTimeMs As Integer)

    Function ReceiveData(ByVal ip As IPEndPoint) As Byte()

End Interface
