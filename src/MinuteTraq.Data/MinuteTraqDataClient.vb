' Client side of the MinuteTraq web service. It adds compression, version and Authorization
' headers to every request, records the connection ID the server sends back in each response, and
' keeps byte counters for the traffic. Connect must run first: it stores the connection details in
' M2Common.Main.Master, points the proxy at the server, seeds moDataCache and the work cache with
' the returned data and resolves the user's ID. Disconnect undoes this. StartupDataGet and its
' async End form load the shared lookup data into both caches and raise one refresh event per data
' area so listeners can reload. The header builder, Connect and Disconnect all read or reset the
' same shared ConnectionInfo.
Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

    Private moDataCache As New M2Common.DB  'The package used by this client implementation to save server data for later reuse
    Private moWorkCache As New M2Common.DB  'The package used to save "active" working data on the client PC until it is discarded
    Private syncObj As Object = New Object 'used to synchronize thread access to memory

    Private mfBigFilesEnabled As Boolean = False
    Private miWorkFileRetention As Integer = 30 'this is the default period for testing, no setting exists for this yet
    Private miCacheFileRetention As Integer = 60 'this is the default period for testing, no setting exists for this yet
    Private miTempFileRetention As Integer = 30 'this is the default period for testing, no setting exists for this yet

    Private ReadOnly Property ProgramVersion As Version
        Get
            ' The version is read once from the executing assembly's product version and kept in
            ' moProgramVersion. The Version constructor needs that product version string to parse
            ' as a dotted version.
            If moProgramVersion Is Nothing Then
                moProgramVersion = New Version(FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).ProductVersion)
            End If
            Return moProgramVersion
        End Get
    End Property

    'Net stat fields follow

    Public Event RefreshUserMRUs As RefreshUserMRUsEventHandler
    Public Event RefreshUserSettings As RefreshUserSettingsEventHandler
    Public Event RefreshVoteResult As RefreshVoteResultEventHandler
    Public Event RefreshVotePassBasis As RefreshVotePassBasisEventHandler
    Public Event RefreshWebUsers As RefreshWebUsersEventHandler

#Region " Constructor "
    ''' <summary>
    ''' Nothing is set up here; Connect supplies the Url, timeout and connection details.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#Region " Connect/Disconnect "

    ''' <summary>
    ''' Builds a colon-separated credential string from these parts in order: a user-type prefix,
    ''' login@agency, password, connection ID in hex, client address, the literal MinuteTraq, the
    ''' four-part program version and .NET framework info. A user type other than the three listed
    ''' keeps the Unknown: prefix. The header is rebuilt on every request, so a changed password or
    ''' connection ID goes out with the next call. ToString("X") writes the ID in hex, so 255 is
    ''' sent as FF.
    ''' </summary>
    Public ReadOnly Property AuthorizationHeaderText As String
        Get
            Dim sHeader As String = "Unknown:"
            Select Case M2Common.Main.Master.ConnectionInfo.ConnectUserType
                Case LM.Auth.Models.UserType.Basic
                    sHeader = "Basic:"
                Case LM.Auth.Models.UserType.Web
                    sHeader = "Web:"
                Case LM.Auth.Models.UserType.Service
                    sHeader = "Service:"
            End Select

            ' Login and agency are joined before escaping, so the @ sits inside one field. For
            ' example, login a:b at agency X is sent as a|~|b@X.
            Return sHeader & EscapeColonDelimiter(M2Common.Main.Master.ConnectionInfo.ConnectUserLogin & "@" & M2Common.Main.Master.ConnectionInfo.ConnectAgency) & ":" &
                             EscapeColonDelimiter(M2Common.Main.Master.ConnectionInfo.ConnectPassword) & ":" &
                             EscapeColonDelimiter(M2Common.Main.Master.ConnectionInfo.ConnectionID.ToString("X")) & ":" &
                             EscapeColonDelimiter(SourceAddress) & ":MinuteTraq:" &
                             EscapeColonDelimiter(ProgramVersion.ToString(4)) & ":" &
                             EscapeColonDelimiter(M2Common.ExUtil.GetDotNetFWInfo)
        End Get

    End Property

    ''' <summary>
    ''' MTSCUtil.Ne turns a null value into an empty string first, so a missing connection field
    ''' becomes an empty field instead of failing. Each colon then becomes |~|, so pass:word is sent
    ''' as pass|~|word and cannot be taken for a field separator.
    ''' </summary>
    Private Function EscapeColonDelimiter(sVal As String) As String
        Return MTSCUtil.Ne(sVal, "").ToString.Replace(":", "|~|")
    End Function

    ''' <summary>
    ''' The SOAP proxy base calls this for every request. It asks the server for gzip or deflate
    ''' replies and attaches the version and Authorization headers.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Protected Overrides Function GetWebRequest(ByVal uri As System.Uri) As System.Net.WebRequest
        'NO DEBUG CODE ALLOWED HERE

        Dim w As System.Net.WebRequest = MyBase.GetWebRequest(uri)

        ' add the header for what zip types we can accept
        w.Headers.Add("Accept-Encoding", "gzip, deflate")

        'add the version header
        w.Headers.Add("MinuteTraqVersion", ProgramVersion.ToString)

        w.Headers.Add("Authorization", AuthorizationHeaderText)

        Return w
    End Function

    ''' <summary>
    ''' Synchronous response path. It raises RequestStarting, counts the request bytes, then stores
    ''' the server's ConnectionID header in ConnectionInfo, where AuthorizationHeaderText picks it
    ''' up for the next request. The response is passed on wrapped in HttpWebResponseDecompressed
    ''' together with this instance.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Protected Overrides Function GetWebResponse(ByVal Request As System.Net.WebRequest) As System.Net.WebResponse
        'NO DEBUG CODE ALLOWED HERE
        Dim myWebResponse As System.Net.WebResponse
        Try
            RaiseEvent NetRequestChanged(MTNetRequestStatus.RequestStarting)
            NetStatAddRequest(Request.ContentLength)
            myWebResponse = MyBase.GetWebResponse(Request)
            ' HexLong reads the header as hexadecimal, the same base AuthorizationHeaderText
            ' writes the ID in.
            M2Common.Main.Master.ConnectionInfo.ConnectionID = MTSCUtil.HexLong(myWebResponse.Headers.Get("ConnectionID"))

            Return New HttpWebResponseDecompressed(myWebResponse, Me)
        Finally
            ' This sits in Finally, so listeners get ResponseReceived after RequestStarting even
            ' when the base call throws, and the two notifications stay paired.
            RaiseEvent NetRequestChanged(MTNetRequestStatus.ResponseReceived)
        End Try
    End Function

    ''' <summary>
    ''' Asynchronous counterpart. It records the request size and the connection ID the same way but
    ''' raises no NetRequestChanged events.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Protected Overrides Function GetWebResponse(ByVal Request As System.Net.WebRequest, ByVal result As System.IAsyncResult) As System.Net.WebResponse
        'NO DEBUG CODE ALLOWED HERE
        ' record the total bytes we sent
        ' when a request is started it is the only distinction we can make as to how much was sent to the server
        NetStatAddRequest(Request.ContentLength)

        ' get the response
        Dim response As System.Net.WebResponse = MyBase.GetWebResponse(Request, result)
        M2Common.Main.Master.ConnectionInfo.ConnectionID = MTSCUtil.HexLong(response.Headers.Get("ConnectionID"))

        'return a decompressing version
        Return New HttpWebResponseDecompressed(response, Me)
    End Function

    ''' <summary>
    ''' Opens a session. It stores the connection details, builds the service URL, caps the timeout
    ''' and calls the server's Connect. It then checks that the returned data holds exactly one
    ''' account for this login before marking the client connected.
    ''' </summary>
    Public Overloads Sub Connect(ByVal Secure As Boolean, ByVal Server As String, ByVal Agency As String, ByVal Timeout As Integer, ByVal UserType As LM.Auth.Models.UserType, ByVal UserLogin As String, ByVal Password As String, Optional ByVal maxTimeout As Integer = 100000)
        Try
            M2Common.Main.Master.SetConnectionInfo(Server, Agency, UserType, UserLogin, Password, Timeout)
            M2Common.Main.Master.ConnectionInfo.Secure = Secure

            Me.Url = IIf(Secure, "https://", "http://") & Server & "/MinuteTraqService/Data_1_0.asmx"
            ' The timeout is capped by maxTimeout. For example, Timeout 300000 with the default
            ' cap gives 100000.
            Me.Timeout = Math.Min(Timeout, maxTimeout)

            ' it is necessary to turn off preauthentication in order to allow compression for the first request
            Me.PreAuthenticate = False

            ' This sets the process-wide protocol list to TLS 1.0, 1.1 and 1.2 before the first
            ' call, so it affects every connection made through ServicePointManager in this
            ' process.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls Or System.Net.SecurityProtocolType.Tls11 Or System.Net.SecurityProtocolType.Tls12

            Dim dsConnect As DataSet = Connect() 'maintain a local copy of the current objects in memory
            If dsConnect Is Nothing Then
                Throw New Exception("No Startup data was returned from the Connect method.")
            End If
            ' The full startup set goes into the data cache, and only UserSetting goes into the
            ' work cache. MissingSchemaAction.Ignore drops tables or columns the cache schema does
            ' not have.
            moDataCache.Merge(dsConnect, True, MissingSchemaAction.Ignore)
            WorkCache.Merge(dsConnect.Tables("UserSetting"), True, MissingSchemaAction.Ignore)
            ' The user row is matched first on the exact login for this user type.
            Dim drUser() As DataRow = moDataCache.UserAccount.Select("UserTypeID = " & CByte(UserType) & " AND UserLogin = " & MTSCUtil.Quote(UserLogin))
            If drUser Is Nothing OrElse drUser.Length < 1 Then
                drUser = moDataCache.UserAccount.Select("UserTypeID = " & CByte(UserType) & " AND UserLogin LIKE " & MTSCUtil.Quote("%\" & UserLogin))
                If drUser Is Nothing OrElse drUser.Length < 1 Then
                    Throw New Exception("The Startup data did not contain your User account record.")
                End If
            End If
            ' Two or more matches are rejected, so ConnectUserID below comes from a single row.
            If drUser.Length > 1 Then
                Throw New Exception("The Startup data contained duplicate User account records for your User Login.")
            End If
            M2Common.Main.Master.ConnectionInfo.ConnectUserID = CInt(drUser(0)("UserID"))

            ' Connected is set only after the user ID is resolved, so an earlier failure leaves it
            ' unchanged.
            Connected = True
            RaiseEvent ConnectionChanged(Secure, Server, Agency, UserLogin, Me.Url)
        Catch ex As Exception
            ' On any failure the stored connection details are overwritten with Nothing and zero
            ' values before rethrowing, so later headers no longer carry the failed login.
            M2Common.Main.Master.SetConnectionInfo(Nothing, Nothing, CType(0, LM.Auth.Models.UserType), Nothing, Nothing, 0)
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
    End Sub

    'This is used when working offline, so all the UI elements can get the connect data
    Public Sub DisconnectSetup()
        ' Clears both caches and the shared connection state without calling the server. Connected
        ' and the net counters are left as they are.
        moDataCache.Clear()
        moWorkCache.Clear()
        M2Common.Main.Master.Disconnect()
    End Sub

    Public Shadows Sub Disconnect()
        'deliberately not calling startup again as it will mean a reset on the server which we don't want just yet
        On Error Resume Next
        If Connected Then
            ' The recent documents AddMRU changed in the work cache are kept on the server for the next session.
            UserMRUUpdate()
            ' MRU changes are sent before this call, while the session is still open.
            MyBase.Disconnect()
        End If

        'Remove all temp files at client and reset vars
        ClearTempFiles(False)
        msPathTempRoot = vbNullString

        moDataCache.Clear()
        moWorkCache.Clear()

        M2Common.Main.Master.Disconnect()
        Connected = False
        ' Counters restart from zero for the next session.
        NetStatReset()
        ' False and empty strings tell listeners that no session is open.
        RaiseEvent ConnectionChanged(False, String.Empty, String.Empty, String.Empty, String.Empty)
    End Sub

#End Region

#Region " DB Functions "

    Public Property Connected() As Boolean
        Get
            Return _Connected
        End Get
        Set(ByVal value As Boolean)
            _Connected = value
        End Set
    End Property

    Public ReadOnly Property ConnectedServer As String
        Get
            Return M2Common.Main.Master.ConnectionInfo.ConnectServer
        End Get
    End Property

    Public ReadOnly Property ConnectedAgency As String
        Get
            Return M2Common.Main.Master.ConnectionInfo.ConnectAgency
        End Get
    End Property

    Public ReadOnly Property ConnectedServerAndProtocol As String
        Get
            ' Uses the same protocol choice as Connect does for Url, but without the service path.
            Return IIf(M2Common.Main.Master.ConnectionInfo.Secure, "https://", "http://") & Me.ConnectedServer
        End Get
    End Property

    ''' <summary>
    ''' Loads the startup data set and merges it into the data cache. It copies the user's MRU and
    ''' setting rows into the work cache and sets up ExUtil error translation with the current
    ''' agency and user. It then raises the refresh events in a fixed order, each with the startup
    ''' set as payload.
    ''' </summary>
    Public Overloads Function StartupDataGet() As M2Common.DB
        Dim dbStartup As New M2Common.DB
        Try
            dbStartup.Merge(MyBase.StartupDataGet)
            ' The first argument is Nothing because there is no submitted set, only server
            ' results.
            CacheMerge(Nothing, dbStartup)
            ' The work cache gets its own rows so local edits can later be found with GetChanges.
            WorkCache.Merge(dbStartup.UserMRU, True, MissingSchemaAction.Ignore)
            WorkCache.Merge(dbStartup.UserSetting, True, MissingSchemaAction.Ignore)

            M2Common.ExUtil.ExUtilInitialize("MinuteTraq", dbStartup.ErrorTranslation, M2Common.Main.Master.CurrentAgency, M2Common.Main.Master.CurrentUserAccount, Nothing, Nothing, "https://admin.example")

            RaiseEvent RefreshAgencySettings(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshBudgetSources(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshCommunicationTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshDepartments(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshDistributionLists(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshDocumentTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshFunctionalCategories(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshLegalNoticeTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshMeetingLocations(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshMeetingTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshMeetings(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshProjects(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshResolutionCategories(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshResolutionSaveReasons(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshTemplates(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshTerms(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshUserAccounts(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshUserMRUs(MTDataAction.StartupDataGet, dbStartup)
            ' User settings are signalled with the UserSettingGet action, unlike the other events
            ' here.
            RaiseEvent RefreshUserSettings(MTDataAction.UserSettingGet, dbStartup)
            RaiseEvent RefreshVoteResult(MTDataAction.StartupDataGet, dbStartup)

        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
        Return dbStartup
    End Function

    ''' <summary>
    ''' Async completion of StartupDataGet. The result is merged with preserveChanges False, and
    ''' ExUtil is not initialized here, so only StartupDataGet sets up error translation.
    ''' </summary>
    Public Overloads Function EndStartupDataGet(ar As IAsyncResult) As M2Common.DB
        Dim dbStartup As New M2Common.DB
        Try
            Dim ds As DataSet = MyBase.EndStartupDataGet(ar)
            dbStartup.Merge(ds, False, MissingSchemaAction.Ignore)
            CacheMerge(Nothing, dbStartup)
            WorkCache.Merge(dbStartup.UserMRU, True, MissingSchemaAction.Ignore)
            WorkCache.Merge(dbStartup.UserSetting, True, MissingSchemaAction.Ignore)

            RaiseEvent RefreshAgencySettings(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshBudgetSources(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshCommunicationTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshDepartments(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshDistributionLists(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshDocumentTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshFunctionalCategories(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshLegalNoticeTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshMeetingLocations(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshMeetingTypes(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshMeetings(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshProjects(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshResolutionCategories(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshResolutionSaveReasons(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshTemplates(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshTerms(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshUserAccounts(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshUserMRUs(MTDataAction.StartupDataGet, dbStartup)
            RaiseEvent RefreshUserSettings(MTDataAction.UserSettingGet, dbStartup)
            RaiseEvent RefreshVoteResult(MTDataAction.StartupDataGet, dbStartup)
        Catch ex As Exception
            M2Common.ExUtil.ExRethrow(ex, False)
        End Try
        Return dbStartup
    End Function

#End Region

#Region " Net stats "

    <System.Diagnostics.DebuggerStepThrough()>
    Public Sub NetStatAddRequest(ByVal iRequest As Long)
        Try
            miLastRequest = iRequest
            miTotalRequest += iRequest
        Catch ex As OverflowException
            NetStatReset()
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Public Sub NetStatAddResponse(ByVal iResponse As Long, ByVal iResponseDecompressed As Long)
        Try
            miLastResponse = iResponse
            miLastResponseDecompressed = iResponseDecompressed
            miTotalResponse += iResponse
            miTotalResponseDecompressed += iResponseDecompressed
        Catch ex As OverflowException
            NetStatReset()
        End Try
    End Sub

    Protected Sub NetStatReset()
        miLastRequest = 0
        miTotalRequest = 0
        miLastResponse = 0
        miLastResponseDecompressed = 0
        miTotalResponse = 0
        miTotalResponseDecompressed = 0
    End Sub

    Public ReadOnly Property LastRequest() As Long
        <System.Diagnostics.DebuggerStepThrough()>
        Get
            Return miLastRequest
        End Get
    End Property

    Public ReadOnly Property TotalRequest() As Long
        Get
            Return miTotalRequest
        End Get
    End Property

    Public ReadOnly Property LastResponse() As Long
        Get
            Return miLastResponse
        End Get
    End Property

    Public ReadOnly Property LastResponseDecompressed() As Long
        Get
            Return miLastResponseDecompressed
        End Get
    End Property

    Public ReadOnly Property LastResponseCompression() As Decimal
        Get
            ' Returns the share of bytes saved by compression. For example, 250 bytes received
            ' that decompress to 1000 give (1000-250)/1000 = 0.75. Zero decompressed bytes return
            ' 0 instead of dividing by zero.
            If miLastResponseDecompressed = 0 Then Return 0
            Return CDec((miLastResponseDecompressed - miLastResponse) / miLastResponseDecompressed)
        End Get
    End Property

    Public ReadOnly Property TotalResponse() As Long
        Get
            Return miTotalResponse
        End Get
    End Property

    Public ReadOnly Property TotalResponseDecompressed() As Long
        Get
            Return miTotalResponseDecompressed
        End Get
    End Property

    Public ReadOnly Property TotalResponseCompression() As Decimal
        Get
            ' Same ratio as LastResponseCompression, over the totals since the last reset.
            If miTotalResponseDecompressed = 0 Then Return 0
            Return CDec((miTotalResponseDecompressed - miTotalResponse) / miTotalResponseDecompressed)
        End Get
    End Property


#End Region

#Region " Client "

    Public ReadOnly Property SourceAddress() As String
        Get
            ' Resolved once by MTSCUtil.GetMostDescriptiveAddress and reused in every
            ' Authorization header.
            If mSourceAddress Is Nothing Then
                mSourceAddress = MTSCUtil.GetMostDescriptiveAddress()
            End If
            Return mSourceAddress
        End Get
    End Property

    Public Property BigFilesEnabled() As Boolean
        Get
            Return mfBigFilesEnabled
        End Get
        Set(ByVal value As Boolean)
            mfBigFilesEnabled = value
        End Set
    End Property

    Public Property DebugMode() As Boolean
        <System.Diagnostics.DebuggerStepThrough()>
        Get
            Return mfDebugMode
        End Get
        Set(ByVal value As Boolean)
            mfDebugMode = value
        End Set
    End Property

    Public ReadOnly Property FullTextNoiseList() As String
        Get
            ' Fetched with GetFullTextNoiseList on first read, and again only while the field is
            ' still Nothing.
            If msFullTextNoiseList Is Nothing Then
                msFullTextNoiseList = GetFullTextNoiseList()
            End If
            Return msFullTextNoiseList
        End Get
    End Property

    Public Property WorkFileRetention() As Integer
        Get
            Return miWorkFileRetention
        End Get
        Set(ByVal value As Integer)
            miWorkFileRetention = value
        End Set
    End Property

    Public Property CacheFileRetention() As Integer
        Get
            Return miCacheFileRetention
        End Get
        Set(ByVal value As Integer)
            miCacheFileRetention = value
        End Set
    End Property

    Public Property TempFileRetention() As Integer
        Get
            Return miTempFileRetention
        End Get
        Set(ByVal value As Integer)
            miTempFileRetention = value
        End Set
    End Property

    Public Property BackupFileRetention() As Integer
        Get
            Return miBackupFileRetention
        End Get
        Set(ByVal value As Integer)
            miBackupFileRetention = value
        End Set
    End Property

#End Region

End Class
