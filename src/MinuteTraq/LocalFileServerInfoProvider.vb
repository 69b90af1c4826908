' Supplies endpoints from a local text file, one per line, re-read on each pass of the base loop
' every five seconds. A line is either a bare IP address, which gets the constructor's port, or
' address:port with its own port; lines that do not parse are skipped.
Imports MinuteTraq
Imports System.Net
Imports M2Common

Namespace Global.MinuteTraq
    ''' <summary>
    ''' Provides server info using a local file
    ''' </summary>
    Public Class LocalFileServerInfoProvider

        Inherits EBServerInfoProvider
        ''' <summary>
        ''' Defaults to LocalFile; the second constructor lets any ILocalFile supply the existence
        ''' check and the lines.
        ''' </summary>
        Private mLocalFile As ILocalFile = New LocalFile()
        Private miPort As Integer
        Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

        Public Sub New(ByVal iPort As Integer)
            MyBase.New()
            Initialize(iPort)
        End Sub
        Public Sub New(localFile As ILocalFile, iPort As Integer)
            MyBase.New()
            mLocalFile = localFile
            Initialize(iPort)
        End Sub

        Private Sub Initialize(ByVal iPort As Integer)
            miPort = iPort
            logger.Debug("LocalFileServerInfoProvider iPort=" & iPort.ToString)
        End Sub

        Public Overrides ReadOnly Property ProviderType As EBServerProviderType
            Get
                Return EBServerProviderType.LocalFile
            End Get
        End Property

        Protected Overrides ReadOnly Property RefreshIntervalMS As Long
            Get
                Return 5000
            End Get
        End Property

        Protected Overrides Function GetIPEndPoints() As IEnumerable(Of IPEndPoint)
            Dim lstEndpoints As New List(Of IPEndPoint)
            Try
                If Not (mLocalFile.FileExists) Then
                    logger.Debug("LocalFileServerInfoProvider IP File does not exist")
                    ' A missing file gives an empty list, so that pass sends no requests.
                    Return lstEndpoints
                End If
                logger.Debug("IP File does exist")
                For Each sIP As String In mLocalFile.GetFileContents()
                    logger.Debug("LocalFileServerInfoProvider ServerIP=" & If(sIP Is Nothing, "Nothing", sIP))
                    Dim oIP As IPAddress = Nothing
                    ' Any colon sends the line here, so an IPv6 address, which holds several
                    ' colons, splits into more than two parts and is skipped.
                    If sIP.Contains(":") Then
                        Dim aIPWithPort() = sIP.Split(":")
                        ' A port outside the valid range would make IPEndPoint throw, so such a line
                        ' is skipped.
                        If aIPWithPort.Length = 2 AndAlso IPAddress.TryParse(aIPWithPort(0), oIP) AndAlso IsNumeric(aIPWithPort(1)) AndAlso CDbl(aIPWithPort(1)) >= IPEndPoint.MinPort AndAlso CDbl(aIPWithPort(1)) <= IPEndPoint.MaxPort Then
                            logger.Debug("LocalFileServerInfoProvider Add ServerIP to list. Has port" & oIP.ToString & " Port=" & If(aIPWithPort(1) Is Nothing, "Nothing", aIPWithPort(1)))
                            lstEndpoints.Add(New IPEndPoint(oIP, CInt(aIPWithPort(1))))
                        End If
                    Else
                        ' Without a port the constructor's miPort is used; lines failing the
                        ' Util.Empty check or IPAddress.TryParse add nothing.
                        If Not (Util.Empty(sIP)) AndAlso IPAddress.TryParse(sIP, oIP) Then
                            logger.Debug("LocalFileServerInfoProvider Add ServerIP to list. Has no port" & oIP.ToString & " Port=" & miPort.ToString)
                            lstEndpoints.Add(New IPEndPoint(oIP, miPort))
                        End If
                    End If
                Next
            Catch ex As Exception
                logger.Debug("LocalFileServer.GetIPEndPoints error=" & ex.ToString)
            End Try
            Return lstEndpoints
        End Function
    End Class
End Namespace
