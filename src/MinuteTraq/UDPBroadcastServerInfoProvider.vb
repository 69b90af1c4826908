' Asks for servers by broadcast: each pass of the base class's loop, every five seconds, returns
' one endpoint on port 8100, and the replies are collected by EBServerInfoProvider.
Imports MinuteTraq
Imports System.Net

Namespace Global.MinuteTraq
    ''' <summary>
    ''' Provides server info using UDP Broadcast
    ''' </summary>
    Public Class UDPBroadcastServerInfoProvider
        Inherits EBServerInfoProvider

        Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

        Public Overrides ReadOnly Property ProviderType As EBServerProviderType
            Get
                Return EBServerProviderType.UDP
            End Get
        End Property

        Protected Overrides ReadOnly Property RefreshIntervalMS As Long
            Get
                Return 5000
            End Get
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        Protected Overrides Function GetIPEndPoints() As IEnumerable(Of IPEndPoint)
            logger.Debug("UDPBroadcastServerInfoProvider broadcast to endpoints at port 8100")
            ' The network's broadcast address, unless the program's settings name the address to ask (EBLocatorAddress).
            Dim sAddress As String = System.Configuration.ConfigurationManager.AppSettings("EBLocatorAddress")
            ' IPAddress.Parse throws on a setting it cannot read; FindServers catches and logs
            ' that, so each pass fails the same way and sends no request.
            Dim oEndPoint As New IPEndPoint(If(String.IsNullOrEmpty(sAddress), IPAddress.Broadcast, IPAddress.Parse(sAddress)), 8100)
            ' Always exactly one endpoint, so the base loop's three-endpoint cap never applies
            ' here.
            Return {oEndPoint}
        End Function

    End Class
End Namespace
