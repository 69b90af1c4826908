Option Compare Text

Imports System.Reflection
Imports System.Xml
Imports System.IO

''' <summary>
''' This class encapsulates data for the software update XML
''' </summary>
Public Class ProgramUpdateInfo

    ''' <summary>
    ''' When the VersionNum attribute equals this literal exactly, the running assembly's own
    ''' version is used instead.
    ''' </summary>
    Private Const VersionNumPlaceHolder As String = "#{Octopus.Release.Number}"

    ''' <summary>
    ''' New version available is this version is greater than the current version
    ''' </summary>
    Public AvailableVersionString As String
    Public CurrentVersionString As String
    Public [Date] As DateTime
    Public URL As String
    Public Size As Long

    Public ReadOnly Property AvailableVersion As Version
        Get
            Dim v As Version
            Try
                v = New Version(AvailableVersionString)
            Catch ex As Exception
                v = New Version(1, 0, 0, 0)
            End Try
            Return v
        End Get
    End Property

    Public ReadOnly Property CurrentVersion As Version
        Get
            Dim v As Version
            Try
                v = New Version(CurrentVersionString)
            Catch ex As Exception
                v = New Version(1, 0, 0, 0)
            End Try
            Return v
        End Get
    End Property

    Public ReadOnly Property IsNewerVersion As Boolean
        Get
            Return CurrentVersion IsNot Nothing AndAlso AvailableVersion.CompareTo(CurrentVersion) > 0
        End Get
    End Property

    Public ReadOnly Property DownloadedFileName As String
        Get
            Return "MediaTraqService_" & AvailableVersion.ToString.Replace(".", "_") & ".exe"
        End Get
    End Property

    Public Sub New()
        AvailableVersionString = New Version(1, 0, 0, 0).ToString
        ' 864000000000 ticks is one day after DateTime.MinValue. CurrentVersionString stays
        ' Nothing here.
        [Date] = New DateTime(864000000000)
    End Sub

    ''' <summary>
    ''' A bad DownloadSize falls back to 48000000 and a bad VersionDate falls back to now. An
    ''' unparsable VersionNum throws from New Version.
    ''' </summary>
    Public Sub New(oNode As XmlNode, oCurrentVersion As Version)

        Dim Size As Long
        If Not Long.TryParse(oNode.Attributes.Item("DownloadSize").Value, Size) Then
            Size = 48000000
        End If

        Dim [Date] As DateTime
        If Not DateTime.TryParse(oNode.Attributes.Item("VersionDate").Value, [Date]) Then
            [Date] = DateTime.Now
        End If

        Dim oVersion As Version = Nothing
        If oNode.Attributes.Item("VersionNum").Value = VersionNumPlaceHolder Then
            oVersion = Assembly.GetExecutingAssembly().GetName().Version
        Else
            oVersion = New Version(oNode.Attributes.Item("VersionNum").Value)
        End If

        AvailableVersionString = oVersion.ToString
        ' The locals shadow the fields of the same name, so Me is needed to reach the fields.
        Me.Date = [Date]
        URL = oNode.Attributes.Item("DownloadURL").Value
        Me.Size = Size
        CurrentVersionString = oCurrentVersion.ToString

    End Sub

    ''' <summary>
    ''' If the file is already there, return the destination file path
    ''' </summary>
    ''' <param name="sDestinationFolder">Destination Folder</param>
    Public Function DownloadFileIfNeeded(sDestinationFolder As String) As String

        Dim sDestinationFile As String = Path.Combine(sDestinationFolder, DownloadedFileName)

        Dim sResult As String
        ' An existing file is reused without checking its size or content. Otherwise it is
        ' downloaded with a 600000 ms (10 minute) timeout.
        If Not File.Exists(sDestinationFile) Then
            DownloadFileToDisk(URL, sDestinationFile, 600000)
            sResult = sDestinationFile
        Else
            sResult = sDestinationFile
        End If

        Return sResult

    End Function

    Public Shared Sub DownloadFileToDisk(sURL As String, sDestinationFile As String, iTimeoutMS As Integer)
        ' The timeout is passed to WebClientWithTimeout's constructor.
        Using client As New WebClientWithTimeout(iTimeoutMS)
            client.DownloadFile(sURL, sDestinationFile)
            client.Dispose()
        End Using
    End Sub

    Public Overrides Function ToString() As String
        Dim sResult As String

        ' The parsed versions are printed, so an unparsable string shows as 1.0.0.0.
        If Not Util.Empty(AvailableVersionString) AndAlso Not Util.Empty(CurrentVersionString) Then
            sResult = "Available Version: " & AvailableVersion.ToString & ", " &
                        "Current Version: " & CurrentVersion.ToString

        ElseIf Not Util.Empty(AvailableVersionString) Then
            sResult = "Available Version: " & AvailableVersion.ToString

        Else
            sResult = "Unknown"

        End If

        Return sResult

    End Function

    Public Function Copy() As ProgramUpdateInfo
        ' The parameterless constructor's defaults are overwritten by all five fields.
        Dim oCopy As New ProgramUpdateInfo
        oCopy.AvailableVersionString = AvailableVersionString
        oCopy.CurrentVersionString = CurrentVersionString
        oCopy.Date = [Date]
        oCopy.Size = Size
        oCopy.URL = URL
        Return oCopy
    End Function

End Class

''' <summary>
''' This class is used to determine the status of jobs
''' </summary>
Public Class JobDiagnosticInfo

    Public Sub New()

    End Sub

    Public Sub New([error] As Exception)
        ' The message text comes from Util.ChainedMessage.
        ErrorMessage = Util.ChainedMessage([error])
    End Sub

    Public ErrorMessage As String
    Public ID As String
    Public MediaID As String

    Public Status As String

    Public Progress As Integer

    Public JobType As String
End Class
