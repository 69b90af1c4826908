' Sends one UDP datagram and receives replies on the same UdpClient, so answers come back to the
' port the send bound. Each SendData replaces the previous client; ReceiveData needs a prior
' SendData, and Close releases the client.
Imports MinuteTraq
Imports System.Net
Imports System.Net.Sockets

Namespace Global.MinuteTraq
    ''' <summary>
    ''' Sends and receives server info requests over UDP
    ''' </summary>
    Public Class UdpServerInfo
        Implements IServerInfo

        Private moLocator As UdpClient = Nothing

        Private Function CreateLocator(ByVal waitTimeMs As Integer) As UdpClient
            Dim oLocator As Object = New UdpClient()
            oLocator.EnableBroadcast = True
            ' Half the wait: with EBServerInfoProvider's 2000 ms, each send or receive gives up
            ' after 1000 ms.
            oLocator.Client.SendTimeout = waitTimeMs \ 2
            oLocator.Client.ReceiveTimeout = waitTimeMs \ 2
            Return oLocator
        End Function

        Public Sub New()
        End Sub

        Public Sub SendData(ByVal aData() As Byte, ip As IPEndPoint, waitTimeMs As Integer) Implements IServerInfo.SendData
            If moLocator IsNot Nothing Then moLocator.Close()
            moLocator = CreateLocator(waitTimeMs)
            moLocator.Send(aData, aData.Length, ip)
        End Sub

        Public Function ReceiveData(ByVal ip As IPEndPoint) As Byte() Implements IServerInfo.ReceiveData
            Return moLocator.Receive(ip)
        End Function

        ''' <summary>
        ''' Closes the client of the last send, once the request is over.
        ''' </summary>
        Public Sub Close()
            If moLocator IsNot Nothing Then moLocator.Close()
            ' Clearing the field makes a second Close do nothing.
            moLocator = Nothing
        End Sub

    End Class
End Namespace
