' Starts the desktop client. Main fixes the culture, checks the installed version, and registers
' shared master data whose callbacks read the module's Data. It then picks one mode from
' command-line switches: voter, kiosk, directory sync, or the main application. Each start routine
' creates Data, and the full modes also create App, before forms run. The properties below all
' read through Master, which is the master data registered in Main. Errors from any mode are
' shown, logged, and the error log is saved on the way out.
Option Compare Text

Imports System.Reflection
Imports M2Common
Imports System.Threading
Imports M2Common.Util
Imports MinuteTraq.GarnoDor.Controls
Imports System.Globalization
Imports M2Common.Util35
Imports MinuteTraq.MTCUtil

Partial Module Main
    ''' <summary>
    ''' Nothing until a start routine assigns it; kiosk mode sets Data but never App.
    ''' </summary>
    Public Data As MinuteTraqData
    Public App As MinuteTraqApp
    Private mProgramName As String 'use the ProgramName property to access
    Public GTestMode As Boolean = False
    Public NoFullScreenMode As Boolean = False
    Public EBClientShowTaskBar As Boolean = False
    Public GErrorList As New List(Of M2Common.ErrorLogEntry)
    Public GDebugEBLogin As String = ""

    ''' <summary>
    ''' A missing key makes AppSettings return Nothing, so Replace throws and the catch supplies the
    ''' default name.
    ''' </summary>
    Public ReadOnly Property AgendasAndMinutesProductName() As String
        Get
            Try
                Return System.Configuration.ConfigurationManager.AppSettings("product_name").Replace("&amp;", "&")
            Catch ex As Exception
                Return "Agendas and Minutes"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Unlike AgendasAndMinutesProductName there is no Replace, so a missing key yields Nothing;
    ''' the default is returned only when reading the configuration throws.
    ''' </summary>
    Public ReadOnly Property EboardroomProductName() As String
        Get
            Try
                Return System.Configuration.ConfigurationManager.AppSettings("eb_product_name")

            Catch ex As Exception
                Return "Digital Boardroom"
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Chosen on first use by the "-Vote" switch, as Main uses to start the voter; an empty result
    ''' is recomputed on the next call.
    ''' </summary>
    Public ReadOnly Property ProgramName() As String
        Get
            If M2Common.Util.Empty(mProgramName) Then
                If ContainsIgnoreCase(System.Environment.CommandLine, "-Vote") Then
                    mProgramName = EboardroomProductName
                Else
                    mProgramName = AgendasAndMinutesProductName
                End If
            End If
            Return mProgramName
        End Get
    End Property

    Public ReadOnly Property ClientMasterData() As M2Common.ClientMasterData
        Get
            ' TryCast gives Nothing if the registered master is another type, and then every
            ' property that reads through Master fails with a null reference.
            Return TryCast(M2Common.Main.Master, M2Common.ClientMasterData)
        End Get
    End Property

    ''' <summary>
    ''' The master data of M2Common.Main, as the client's ClientMasterData.
    ''' </summary>
    Public ReadOnly Property Master() As M2Common.ClientMasterData
        Get
            Return ClientMasterData
        End Get
    End Property

    ''' <summary>
    ''' The connected agency's settings, the signed-in user and the connection, from the master data.
    ''' </summary>
    Public ReadOnly Property AgencySettings() As M2Common.AgencySettingsHelperBase
        Get
            Return Master.AgencySettings
        End Get
    End Property

    Public ReadOnly Property CurrentUser() As M2Common.CurrentUser
        Get
            Return Master.CurrentUser
        End Get
    End Property

    Public ReadOnly Property CurrentUserDepartmentsCSV() As String
        Get
            Return Master.CurrentUserDepartmentsCSV
        End Get
    End Property

    Public ReadOnly Property ConnectionInfo() As LM.Auth.Models.ConnectionInfo
        Get
            Return Master.ConnectionInfo
        End Get
    End Property

    Private Sub InitializeKeyotiLicense()
        With New Keyoti.RapidSpell.ComClientInteropSupport
            .Key = "YOUR_RAPIDSPELL_LICENSE_KEY"
        End With
    End Sub

    ''' <summary>
    ''' WinForms and COM components need a single-threaded apartment on the UI thread.
    ''' </summary>
    <STAThread()> _
    Public Sub Main()
        AdjustCurrentCulture()
        CheckProgramIntegrity()
        TimeSyncManager.InitializeTimeSync()
        InitializeKeyotiLicense()

        ' The callbacks read Data only when invoked, so they can be registered now but work only
        ' after a start routine has assigned Data.
        Dim cmd = New M2Common.ClientMasterData("MinuteTraq", Util.M2CommonVersion, AddressOf GetCurrentDataCache, AddressOf GetLocalPath)
        M2Common.Main.Initialize(Function() cmd)

        ' Catches UI-thread exceptions that escape the forms' own handlers, for the whole run.
        AddHandler Application.ThreadException, AddressOf ExUtil.Application_HandleException
        Try
            GTestMode = ContainsIgnoreCase(System.Environment.CommandLine.ToLower(), "-test")
            EBClientShowTaskBar = ContainsIgnoreCase(System.Environment.CommandLine.ToLower(), "-showtaskbar")

            NoFullScreenMode = ContainsIgnoreCase(System.Environment.CommandLine.ToUpper(), "-NOFULLSCREEN")

            ' String.IndexOf is case-sensitive here, unlike the other switches; everything after
            ' "-Login=" (7 characters) to the end of the command line is kept, so "-Login=jdoe
            ' -test" gives "jdoe -test".
            Dim iIndex = System.Environment.CommandLine.IndexOf("-Login=")
            If iIndex > -1 Then
                GDebugEBLogin = System.Environment.CommandLine.Substring(iIndex + 7)
            End If

            Application.EnableVisualStyles()
            ' "-Vote" is checked first, so it wins when several mode switches are given.
            If ContainsIgnoreCase(System.Environment.CommandLine, "-Vote") Then
                StartEBoardroom()
            ElseIf ContainsIgnoreCase(System.Environment.CommandLine, "-Kiosk") Then
                StartEBoardroomKiosk()
            ElseIf ContainsIgnoreCase(System.Environment.CommandLine, "-ActiveDirectorySync") Then
                StartActiveDirectorySync()
            Else
                StartMinuteTraq()
                ' The flag is cleared and saved before the voter starts, so the next normal launch
                ' opens the main application again.
                If App IsNot Nothing AndAlso App.LaunchEboardroomOnNextStartup Then
                    App.LaunchEboardroomOnNextStartup = False
                    App.SaveUserOptions()
                    StartEBoardroom()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        Finally
            ' Runs for every mode, including after a rethrown start failure.
            ExUtil.ExSaveErrorLog()
        End Try
    End Sub

    Private Sub CheckProgramIntegrity()
        Dim Pre_ClientVersion = MinuteTraqApp.ClientVersion

        Dim M2Ver = Util.M2CommonVersion
        ' Only warns; startup continues with mismatched versions.
        If MinuteTraqApp.ExpertMode = False AndAlso Pre_ClientVersion <> M2Ver Then
            MsgBox("It appears that MinuteTraq was not properly installed. You may need to uninstall the application and install it again.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub AdjustCurrentCulture()
        ' The name is lowered first, so "EN-US" and "en-us" both count as already set.
        If Thread.CurrentThread.CurrentCulture.Name.ToLower() <> "en-us" Then
            SetDefaultThreadCurrentCulture(New CultureInfo("en-US"))
        End If
    End Sub

    Private Function GetCurrentDataCache() As M2Common.DB
        Return Data.Cache
    End Function

    Private Function GetLocalPath(ByVal iFileType As DataFileType, ByVal ID As Long, ByVal FileFormat As String) As String
        Return Data.GetCachedFilePath(iFileType, ID, FileFormat)
    End Function

    Public Sub StartActiveDirectorySync()
        Dim f As New frmActiveDirectorySync
        f.ShowDialog()
    End Sub

    Public Sub StartEBoardroom()
        ' Only the voter mode sets this.
        ExUtil.SilentErrorsMode = True
        Data = New MinuteTraqData
        App = New MinuteTraqApp
        App.LoadOptions()

        Dim f As frmEBVoter = Nothing
        ' Retries with a new form after registering the PDF viewer; any other failure ends the
        ' loop by rethrowing to Main.
        Do
            Try
                App.LaunchUpdateIfAvailable()
                f = New frmEBVoter
                f.Show()
                DiagnosticScriptManager.ExecuteStartupScript()
                Application.Run(f)
                ' A second update check runs after the window closes when one was requested during
                ' the session.
                If App.RunUpdateOnExit Then
                    App.LaunchUpdateIfAvailable()
                End If
                Exit Do
            Catch ex As Exception
                If f IsNot Nothing Then
                    f.Close()
                End If

                If PDFViewerRegistration.ShouldTryToRegisterViewer(ex) Then
                    PDFViewerRegistration.RegisterViewer(False)
                Else
                    MsgBox("The e-Boardroom was unable to register the PDF Viewer", MsgBoxStyle.Critical)
                    Throw ex
                End If
            End Try
        Loop
    End Sub

    Public Sub StartEBoardroomKiosk()
        Data = New MinuteTraqData
        Dim f As frmEBKiosk = Nothing
        Try
            f = New frmEBKiosk
            f.Show()
            Application.Run(f)

        Catch ex As Exception
            If f IsNot Nothing Then
                f.Close()
            End If
            ' Rethrown so Main shows and logs it.
            Throw ex
        End Try
    End Sub

    Public Sub StartMinuteTraq()
        ' A named mutex is visible to every process on the machine, so CheckSingleInstance can
        ' tell whether another instance already holds it.
        Dim oMutex As New System.Threading.Mutex(False, "{26630A86-9F08-47fb-A6EF-1165D16B7B07}")
        Dim oThreadLogging As ThreadLogging = Nothing
        Try
            Dim bSingleInstance = CheckSingleInstance(oMutex)

            ' Expert mode lets a second instance run; it skips the update and auto-connect steps
            ' and goes straight to App.Connect(False).
            If MinuteTraqApp.ExpertMode = False AndAlso bSingleInstance = False Then
                Exit Sub
            End If

            Control.CheckForIllegalCrossThreadCalls = False
            Data = New MinuteTraqData
            App = New MinuteTraqApp
            App.Load()
            ' Leaving here with App set lets Main see the flag and start the voter instead.
            If App.LaunchEboardroomOnNextStartup Then
                Exit Sub
            End If
            Dim oSplash = New frmAbout(2000)
            oSplash.Show()
            ' Lets the splash paint before OpenMainForm runs on this thread.
            Application.DoEvents()

            App.OpenMainForm()
            If bSingleInstance Then
                ' Exiting still reaches the Finally, which disconnects and disposes App and closes
                ' the mutex.
                If App.LaunchUpdateIfAvailable() Then
                    Exit Sub
                End If

                If App.ConnectAutoConnect Then
                    App.Connect(True)

                End If

                ' The plain Connect(False) call runs only when auto-connect was off or did not
                ' connect, and no update is pending.
                If Data.Connected = False AndAlso App.RunUpdateOnExit = False Then
                    App.Connect(False)
                End If

                ' A connection may request an update; the main form then never runs.
                If App.RunUpdateOnExit Then
                    App.LaunchUpdateIfAvailable()
                    Exit Sub
                End If
            Else
                App.Connect(False)
            End If

            ExUtil.LogDotNetInfo()
            Dim form = App.MainForm
            oThreadLogging = New ThreadLogging
            oThreadLogging.StartThreadLogging()

            FragmentEditor.StartBigFileLogging()

            Application.Run(App.MainForm)
            App.LaunchUpdateIfAvailable()
        Catch ex As Exception
            ' Messages mentioning csc.exe are dropped silently; nothing is rethrown, so Main's
            ' handler never sees failures from this mode.
            If ex.Message.Contains("csc.exe") = False Then
                StandardUtil.ShowBugCatcher(ex)
            End If
        Finally
            ' Teardown order: stop thread logging, then disconnect and dispose App, then close the
            ' mutex handle.
            If oThreadLogging IsNot Nothing Then
                oThreadLogging.Dispose()
            End If
            If Not App Is Nothing Then
                App.Disconnect()
                App.Dispose()
            End If
            If oMutex IsNot Nothing Then
                oMutex.Close()
                oMutex = Nothing
            End If
        End Try
    End Sub

    Private Function CheckSingleInstance(ByVal oMutex As System.Threading.Mutex) As Boolean
        Try
            ' A zero timeout returns at once; False means another process holds the mutex.
            Dim bMinuteTraqInstanceExists = Not oMutex.WaitOne(0, False)

            If bMinuteTraqInstanceExists Then
                If MinuteTraqApp.ExpertMode = False Then
                    ' Tries to bring the window of the process from GetOldestProcess to the front
                    ' and shows a message only if that restore reports failure.
                    If API.RestoreWindow(StandardUtil.GetOldestProcess(Nothing).MainWindowHandle.ToInt32) = False Then
                        MsgBox("There is already another instance of " & ProgramName & " running.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, ProgramName & " Already Started")
                    End If
                End If
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
        End Try

        ' Reached only when an exception was swallowed, which counts as another instance running.
        Return False
    End Function
End Module
