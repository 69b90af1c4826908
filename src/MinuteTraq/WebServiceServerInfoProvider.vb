' Asks the last connected server's EBVoterService handler for the agency's EB servers and turns
' the comma-separated reply into endpoints on port 8100. The base class calls it every 30 seconds;
' with no agency no request is made, and at most five addresses are kept, of which FindServers
' asks the first three.
Imports MinuteTraq
Imports System.Net
Imports M2Common

Namespace Global.MinuteTraq
    ''' <summary>
    ''' Provides server info using a web service on the MT Server
    ''' </summary>
    Public Class WebServiceServerInfoProvider
        Inherits EBServerInfoProvider

        ''' <summary>
        ''' Defaults to WebRequest; the third constructor lets any IWebRequest answer the call.
        ''' </summary>
        Private mWebRequest As IWebRequest = New WebRequest()
        Private msLastConnectedServer As String
        Private msLastConnectedAgency As String
        Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

        Public Sub New(ByVal sLastConnectedServer As String, ByVal sLastConnectedAgency As String)
            MyBase.New()
            Initialize(sLastConnectedServer, sLastConnectedAgency)
        End Sub

        Public Sub New(ByVal sLastConnectedServer As String, ByVal sLastConnectedAgency As String, webRequest As IWebRequest)
            MyBase.New()
            mWebRequest = webRequest
            Initialize(sLastConnectedServer, sLastConnectedAgency)
        End Sub

        Private Sub Initialize(ByVal sLastConnectedServer As String, ByVal sLastConnectedAgency As String)
            msLastConnectedServer = Util.Ne(sLastConnectedServer, "")
            msLastConnectedAgency = Util.Ne(sLastConnectedAgency, "")
            logger.Debug("WebServiceServerInfoProvider LastConnectedServer=" & If(msLastConnectedServer Is Nothing, "Nothing", msLastConnectedServer))
            logger.Debug("WebServiceServerInfoProvider LastConnectedAgency=" & If(msLastConnectedAgency Is Nothing, "Nothing", msLastConnectedAgency))

        End Sub

        Public Overrides ReadOnly Property ProviderType As EBServerProviderType
            Get
                Return EBServerProviderType.WebRequest
            End Get
        End Property

        Protected Overrides ReadOnly Property RefreshIntervalMS As Long
            Get
                Return 30000
            End Get
        End Property

        ''' <summary>
        ''' Calls to a web service on the MinuteTraq Server to supply a list of EB Servers for this class
        ''' </summary>
        Protected Overrides Function GetIPEndPoints() As IEnumerable(Of IPEndPoint)
            Dim lstEndpoints As New List(Of IPEndPoint)
            logger.InfoFormat("WebServiceServerInfoProvider ServerUrl - EBServerDiscovery.vb, GetIPEndPoints() method")
            Dim sServer As String = If(msLastConnectedServer.StartsWith("http://", StringComparison.OrdinalIgnoreCase), msLastConnectedServer.Substring(7), msLastConnectedServer)
            Dim sEBServerListingURL = String.Concat(IIf(sServer.StartsWith("https://"), String.Empty, "https://"), sServer.TrimEnd(New Char() {"/"}), "/Services/EBVoterService.ashx?Action=GetEBServers")
            logger.InfoFormat("WebServiceServerInfoProvider after http to https change - ServerUrl is {0} - EBServerDiscovery.vb, GetIPEndPoints() method", sEBServerListingURL)
            logger.Debug("WebServiceServerInfoProvider ServerUrl=" & If(sEBServerListingURL Is Nothing, "Nothing", sEBServerListingURL))
            If Not (Util.Empty(msLastConnectedAgency)) Then
                ' EscapeDataString keeps spaces, ampersands and similar characters in the agency
                ' name from breaking the query string.
                sEBServerListingURL += "&AgencyName=" & Uri.EscapeDataString(msLastConnectedAgency)
                logger.Debug("WebServiceServerInfoProvider msLastConnectedAgency not null. ServerUrl=" & If(sEBServerListingURL Is Nothing, "Nothing", sEBServerListingURL))
            Else
                ' An empty agency returns before any web request, so this provider finds nothing
                ' in that case.
                logger.Debug("WebServiceServerInfoProvider msLastConnectedAgency null. Return 0 size list.")
                Return lstEndpoints
            End If
            Dim iMaxRows = 5
            Dim iRowsAdded As Integer = 0
            ' An exception from the request is not caught here; it reaches FindServers, which logs
            ' it and retries on the next pass.
            For Each sIP As String In mWebRequest.GetWebRequestAsString(sEBServerListingURL).Split(",")
                logger.Debug("WebServiceServerInfoProvider ServerIP=" & If(sIP Is Nothing, "Nothing", sIP))
                ' Checked before each entry, so with seven valid addresses the first five are
                ' added and the loop stops at the sixth.
                If iRowsAdded >= iMaxRows Then
                    logger.Debug("WebServiceServerInfoProvider More than " & iMaxRows.ToString & " IPs found, exit")
                    Exit For
                End If
                Dim oIP As IPAddress = Nothing
                ' Blank or unparseable entries are skipped and do not count toward the five.
                If Not (Util.Empty(sIP)) AndAlso IPAddress.TryParse(sIP, oIP) Then
                    iRowsAdded += 1
                    logger.Debug("WebServiceServerInfoProvider Adding Endpoint " & oIP.ToString)
                    lstEndpoints.Add(New IPEndPoint(oIP, 8100))
                End If
            Next
            Return lstEndpoints
        End Function

    End Class
End Namespace
