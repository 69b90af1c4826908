' Updates an installed program from a downloaded installer, driven by a form that stays visible
' while the work runs. On load the form starts a worker thread that opens a log, finds the
' program, closes its running copies and waits for them to exit. It then runs the installer
' through msiexec in a ProcessWrapper, first as the configured application user and then, if that
' fails, as the current Windows user, and finally restarts the program. Each install attempt
' yields a TransferFilesResult plus the raw exit code, and ShowAllErrors combines both attempts
' into one message. Status and progress helpers use Invoke so the worker can update controls, and
' closing the form aborts and joins the worker.
Imports Microsoft.Win32
Imports RunUpdate.Zenralio.CydeVio.RunUpdate
Imports System.Threading
Imports System.IO
Imports M2Common
Imports System.Security
Imports System.Security.AccessControl
Imports System.DirectoryServices
Imports System.IO.Path
Imports System.Diagnostics


Public Class frmUpdate
    Public Delegate Sub ProcessLauncher()
    ''' <summary>
    ''' Set only through Close(Quietly); OnClosing reads it to decide whether to ask the user before
    ''' closing.
    ''' </summary>
    Private mfQuietClose As Boolean ' If True, then close without prompting.
    Private msMainProgramPath As String
    ''' <summary>
    ''' Installer exit codes: 0 and the two reboot codes count as success, and 1602 becomes
    ''' UserCancelledInstall. Any other code, 1925 included, leaves TransferFiles at UnknownError.
    ''' </summary>
    Private ReadOnly SUCCESS As Integer = 0
    Private ReadOnly ERROR_SUCCESS_REBOOT_INITIATED As Integer = 1641
    Private ReadOnly ERROR_INSUFFICIENT_PRIVILEDGES As Integer = 1925
    Private ReadOnly ERROR_SUCCESS_REBOOT_REQUIRED As Integer = 3010
    Private ReadOnly ERROR_USER_CANCELLED_INSTALL As Integer = 1602

#Region "Dialog and Controls"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The base load runs first; the worker thread is started only afterwards, once the form has
    ''' been set up.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' In debug mode the message box blocks here, before the worker starts, so the update does
        ' not begin until it is dismissed.
        If General.DebugMode Then MsgBox("Running in Debug Mode - Log Path = " & Util.DownloadedUpdateFolderPath)
        StartThread()
    End Sub

    ''' <summary>
    ''' The base call comes first so Closing handlers run before this prompt; a handler that already
    ''' cancelled still leads to the prompt when not quiet.
    ''' </summary>
    Protected Overrides Sub OnClosing(e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ' Confirm close from X button
        If Not mfQuietClose _
                AndAlso MsgBox("Are you sure you want to cancel?", CType(MsgBoxStyle.Question + MsgBoxStyle.OkCancel, MsgBoxStyle), "Confirm Cancellation") = MsgBoxResult.Cancel Then
            e.Cancel = True
        End If
        ' If closing
        If Not e.Cancel Then
            ' Turn off timer (avoid trying to access controls on forms that no longer exist)
            timProgress.Enabled = False
            ' Close thread
            FinishThread()
        End If
    End Sub

    ''' <summary>
    ''' Overload that records whether to skip the confirmation before calling the standard Close;
    ''' the worker's error paths use Quietly:=True.
    ''' </summary>
    Private Sub Close(Quietly As Boolean)
        mfQuietClose = Quietly
        MyBase.Close()
    End Sub

#End Region

#Region "Progress and Status Display"

    Delegate Sub StartProgressLoopDelegate(sStatus As String)
    ''' <summary>
    ''' Callable from the worker thread: Invoke re-enters this same method on the UI thread, which
    ''' then resets the bar and starts the timer.
    ''' </summary>
    Private Sub StartProgressLoop(Status As String)
        If pbMain.InvokeRequired Then
            pbMain.Invoke(New StartProgressLoopDelegate(AddressOf StartProgressLoop), Status)
        Else
            pbMain.Value = 0
            UpdateStatus(Status)
            ' At 50 ms per tick and 2 per tick, the bar sweeps from 0 to 100 in 50 ticks, which is
            ' about 2.5 seconds per cycle.
            timProgress.Interval = 50
            timProgress.Enabled = True
        End If
    End Sub

    Delegate Sub StopProgressLoopDelegate()
    ''' <summary>
    ''' Same marshalling pattern as StartProgressLoop; it leaves the bar full to show the step has
    ''' finished.
    ''' </summary>
    Private Sub StopProgressLoop()
        If pbMain.InvokeRequired Then
            pbMain.Invoke(New StopProgressLoopDelegate(AddressOf StopProgressLoop))
        Else
            timProgress.Enabled = False
            pbMain.Value = 100
        End If
    End Sub

    Private Delegate Sub VoidDelegate()
    ''' <summary>
    ''' Hides the form while the installer runs, so its own windows are not covered; DisplayDialog
    ''' reverses this afterwards.
    ''' </summary>
    Private Sub HideDialog()
        If pbMain.InvokeRequired Then
            pbMain.Invoke(New VoidDelegate(AddressOf HideDialog))
        Else
            Hide()
        End If
    End Sub

    Private Sub DisplayDialog()
        If pbMain.InvokeRequired Then
            pbMain.Invoke(New VoidDelegate(AddressOf DisplayDialog))
        Else
            Show()
            BringToFront()
        End If
    End Sub

    Private Sub timProgress_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timProgress.Tick
        ' Wraps before adding, so the bar cycles through 2, 4, ... 100 and then back to 2, and
        ' never goes past its maximum of 100.
        If pbMain.Value >= 100 Then pbMain.Value = 0
        pbMain.Value += 2
        ' DoEvents lets pending paint messages run, so the bar redraws between ticks.
        Application.DoEvents()
    End Sub

    Private Sub ResetProgress()
        pbMain.Value = 0
        timProgress.Enabled = False
    End Sub

    ''' <summary>
    ''' Changes pbMain directly without Invoke, so this overload must only be called on the UI
    ''' thread.
    ''' </summary>
    Private Sub UpdateStatus(ByVal Status As String, ByVal Increment As Integer)
        pbMain.Value += Increment
        UpdateStatus(Status)
    End Sub

    Private Delegate Sub UpdateStatusDelegate(ByVal Status As String)
    ''' <summary>
    ''' The single-argument overload is safe to call from the worker: it marshals itself onto the
    ''' label's thread.
    ''' </summary>
    Private Sub UpdateStatus(ByVal Status As String)
        If lblStatus.InvokeRequired Then
            lblStatus.Invoke(New UpdateStatusDelegate(AddressOf UpdateStatus), Status)
        Else
            lblStatus.Text = Status
            Application.DoEvents()
        End If
    End Sub

#End Region

    Private mtUpdateThread As System.Threading.Thread

    ''' <summary>
    ''' The guard means a second call does nothing while a worker reference exists. On failure the
    ''' reference is cleared, the error is shown, and the form closes without the cancel prompt.
    ''' </summary>
    Private Sub StartThread()
        Try
            If mtUpdateThread IsNot Nothing Then Exit Sub
            mtUpdateThread = New System.Threading.Thread(AddressOf StartUpdate)
            ' The timer is switched on here, before the worker runs, so the bar animates straight
            ' away.
            timProgress.Enabled = True
            mtUpdateThread.Start()
        Catch ex As Exception
            mtUpdateThread = Nothing
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error Starting Update")
            Close(Quietly:=True)
        End Try
    End Sub

    ''' <summary>
    ''' Called from OnClosing. A thread that has not stopped is aborted; Join then waits up to 60
    ''' seconds for its catch and finally blocks to finish before the reference is dropped.
    ''' </summary>
    Private Sub FinishThread()
        If mtUpdateThread IsNot Nothing Then
            UpdateStatus("Stopping Update...")
            ' End thread
            If mtUpdateThread.ThreadState <> System.Threading.ThreadState.Stopped Then
                mtUpdateThread.Abort()
            End If
            ' Wait for thread to end
            mtUpdateThread.Join(60000)
            ' End thread
            mtUpdateThread = Nothing
        End If
    End Sub

#Region "Update and MinuteTraq upgrading"

    ''' <summary>
    ''' The UpdateType getter only ever returns MinuteTraq or MediaTraqService; the _V2 members are
    ''' never produced by it.
    ''' </summary>
    Public Enum RunUpdateType
        MinuteTraq
        MinuteTraq_V2
        MediaTraqService
        MediaTraqService_V2
    End Enum

    ''' <summary>
    ''' None means no attempt was made for that user; ShowError and ShowAllErrors skip None so an
    ''' attempt that never ran adds no text.
    ''' </summary>
    Public Enum TransferFilesResult
        None
        Success
        FolderPermissionFailure
        UserPermissionFailure
        NeededRunas
        Reboot
        UnknownError
        UserCancelledInstall
    End Enum

    Private Function IsSuccessfulExitCode(xcode As Integer) As Boolean
        ' True for 0, 1641 and 3010, so an install that needs or has started a reboot still counts
        ' as installed.
        Return xcode = SUCCESS OrElse RebootNeededExitCode(xcode)
    End Function

    Private Function RebootNeededExitCode(xcode As Integer) As Boolean
        Return xcode = ERROR_SUCCESS_REBOOT_INITIATED OrElse
               xcode = ERROR_SUCCESS_REBOOT_REQUIRED
    End Function

    Private Function InsuffucientPrivError(xcode As Integer) As Boolean
        Return xcode = ERROR_INSUFFICIENT_PRIVILEDGES
    End Function

    Private ReadOnly Property SilentMode As Boolean
        Get
            Return M2Common.Util.CommandLineContains("silentmode")
        End Get
    End Property

    Private ReadOnly Property VerboseMode As Boolean
        Get
            Return M2Common.Util.CommandLineContains("verbosemode")
        End Get
    End Property

    ''' <summary>
    ''' The folder this updater's executable was started from; RunBatch runs its files from here.
    ''' </summary>
    Private ReadOnly Property FileSourcePath As String
        Get
            Return Application.StartupPath
        End Get
    End Property

    ''' <summary>
    ''' For the main update type this needs msMainProgramPath, which LocateMainProgram sets inside
    ''' UpdateMinuteTraq. For the service type it reads the first argument starting with Path=.
    ''' </summary>
    Private ReadOnly Property DestinationPath As String
        Get
            Dim sDestinationPath As String
            Select Case UpdateType
                Case RunUpdateType.MinuteTraq
                    sDestinationPath = IO.Path.GetDirectoryName(msMainProgramPath)
                Case RunUpdateType.MediaTraqService
                    Dim sPath As String = ""
                    For Each sArg As String In Environment.GetCommandLineArgs
                        If sArg.StartsWith("Path=") Then
                            ' Keeps only the text after the five-character prefix: Path="D:\Svc"
                            ' gives "D:\Svc", which then becomes D:\Svc\ once quotes are removed
                            ' and a backslash is added.
                            sPath = sArg.Substring(5)
                            Exit For
                        End If
                    Next
                    If Util.Empty(sPath) Then Throw New Exception("Path not specified!")
                    sPath = sPath.Replace("""", "")
                    If Not sPath.EndsWith("\") Then sPath &= "\"
                    ' The folder is created if it is missing, so reading this property can create
                    ' a directory as a side effect.
                    If Not Directory.Exists(sPath) Then Directory.CreateDirectory(sPath)
                    sDestinationPath = sPath
                Case Else
                    Throw New Exception("Invalid Update Type")
            End Select
            Return sDestinationPath
        End Get
    End Property

    ''' <summary>
    ''' The main type is the default. An argument equal, whole and case-sensitive, to the service
    ''' keyword switches the type, and the loop checks every argument.
    ''' </summary>
    Private ReadOnly Property UpdateType As RunUpdateType
        Get
            Dim eRunUpdateType As RunUpdateType = RunUpdateType.MinuteTraq
            For Each sArg As String In Environment.GetCommandLineArgs
                If sArg = "MediaTraqService" Then eRunUpdateType = RunUpdateType.MediaTraqService
            Next
            Return eRunUpdateType
        End Get
    End Property


    ''' <summary>
    ''' For the service type the log goes under DestinationPath\Logs, which VerifyDir is asked to
    ''' ensure; otherwise it goes in the download folder. The listener adds the file as a Trace
    ''' output from this point on.
    ''' </summary>
    Private Sub InitLog()
        Dim sLogPath As String

        If UpdateType = frmUpdate.RunUpdateType.MediaTraqService Then
            sLogPath = Path.Combine(M2Common.Util.VerifyDir(DestinationPath & "\Logs", True), "runupdate_log.txt")
        Else
            sLogPath = Path.Combine(Util.DownloadedUpdateFolderPath, "runupdate_log.txt")
        End If

        ' Add Trace
        Dim listener As New TextWriterTraceListener(sLogPath)
        ' The listener is added to the shared Trace collection and stays there for the rest of the
        ' process.
        Trace.Listeners.Add(listener)

        ' Log Header - include version info for debugging
        General.LogMessage("**************** RunUpdate v" & FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly.Location).ProductVersion)
    End Sub

    ''' <summary>
    ''' Entry point of the worker thread. The log is opened before anything else so the header and
    ''' argument lines are recorded.
    ''' </summary>
    Public Sub StartUpdate()
        'Force Log Initialisation
        InitLog()
        General.LogMessage("Begin " & UpdateType.ToString & " Update")
        General.LogMessage("Args = " & M2Common.Util.StringJoin(Environment.GetCommandLineArgs, ","))
        General.LogMessage("Parent Process = " & M2Common.Util.GetParentProcessName)
        General.LogMessage("Silent Mode=" & SilentMode)

        Try
            Select Case UpdateType
                Case RunUpdateType.MinuteTraq
                    UpdateMinuteTraq()
                Case RunUpdateType.MediaTraqService
                    ' The service type only shows a message; nothing is installed for it.
                    MsgBox("This application no longer updates MinuteTraqService.")
            End Select
        Catch ex As Exception
            ' In silent mode a failure is passed to SendErrorEmail instead of being shown;
            ' otherwise the user sees the message. Exceptions reach here only when
            ' UpdateMinuteTraq rethrows them, which it does in silent mode.
            If SilentMode Then
                SendErrorEmail(ex)
            Else
                MsgBox("Unable to update the software. You may need to ask an administrator to update the software for you." & vbCrLf & vbCrLf & ex.Message)
            End If
        End Try

        ' Ends the application whether or not the update succeeded, after any message has been
        ' dismissed.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Starts the file from the updater's own folder and allows it 60 seconds; if it has not exited
    ''' by then, it throws, but the batch keeps running.
    ''' </summary>
    Private Sub RunBatch(ByVal sFilename As String)
        General.LogMessage("Running batch file: " & sFilename)
        Dim xProcess As Process
        xProcess = Process.Start(FileSourcePath & "\" & sFilename)
        If Not xProcess.WaitForExit(60000) Then
            Throw New Exception("Unable to run batch file: " & sFilename)
        End If
        General.LogMessage("Batch file completed")
    End Sub

    ''' <summary>
    ''' Wraps TransferFiles with a log line for each failure kind. Success, Reboot and None are
    ''' logged by TransferFiles or not at all. retError is reset to 0 before the call.
    ''' </summary>
    Private Function ExecuteTransferFiles(ByVal user As String, ByVal currentUser As Boolean, ByRef retError As Integer) As TransferFilesResult

        retError = 0
        Dim tfResult As TransferFilesResult = TransferFiles(user, currentUser, Nothing, retError)

        Select Case tfResult
            Case TransferFilesResult.FolderPermissionFailure
                General.LogMessage("Install Folder needs full control permissions for the install user: Unable to execute installer")
            Case TransferFilesResult.UserPermissionFailure
                General.LogMessage("User must be local admin: Unable to execute installer")
            Case TransferFilesResult.UnknownError
                General.LogMessage("Unknown error: Unable to execute installer")
            Case TransferFilesResult.UserCancelledInstall
                General.LogMessage("User cancelled install")
        End Select

        Return tfResult

    End Function

    ''' <summary>
    ''' Reboot counts as success, so an install that asks for a restart is not reported as an error.
    ''' </summary>
    Private Function TransferFilesSuccess(ByVal tfResult As TransferFilesResult) As Boolean
        Return tfResult = TransferFilesResult.Success Or tfResult = TransferFilesResult.Reboot
    End Function

    ''' <summary>
    ''' Builds one user's part of the failure text, starting "For the &lt;user&gt; user, ", or
    ''' returns an empty string for a success or None.
    ''' </summary>
    Private Function ShowError(ByVal whichUser As String, ByVal tfResult As TransferFilesResult, ByVal retError As Integer) As String
        Dim sMessage As String = String.Empty

        If (Not TransferFilesSuccess(tfResult) And tfResult <> TransferFilesResult.None) Then
            sMessage = "For the " & whichUser & " user, "
            Select Case tfResult
                Case TransferFilesResult.FolderPermissionFailure
                    sMessage = sMessage & "a folder permission error has occurred. Error code=" & retError.ToString
                Case TransferFilesResult.UnknownError
                    sMessage = sMessage & "an unknown error has occurred. Error code=" & retError.ToString
                Case TransferFilesResult.UserPermissionFailure
                    sMessage = sMessage & "a user permission error has occurred. Error code=" & retError.ToString
                Case TransferFilesResult.UserCancelledInstall
                    sMessage = sMessage & "the installation was cancelled. Error code=" & retError.ToString
                Case Else
                    sMessage = sMessage & "an undefined error has occurred. Error code=" & retError.ToString
            End Select
        End If

        Return sMessage
    End Function

    ''' <summary>
    ''' Returns an empty string as soon as either attempt succeeded, so a failed attempt followed by
    ''' a successful one is not reported.
    ''' </summary>
    Private Function ShowAllErrors(ByVal tfResultCurrentUser As TransferFilesResult, _
                                        ByVal retErrorCurrentUser As Integer, _
                                        ByVal tfResultAppUser As TransferFilesResult, _
                                        ByVal retErrorAppUser As Integer) As String

        Dim sMessage As String = String.Empty
        If (TransferFilesSuccess(tfResultCurrentUser) Or TransferFilesSuccess(tfResultAppUser)) Then
            Return sMessage
        End If

        ' Example: app user FolderPermissionFailure and current user None gives only the app-user
        ' line, placed after a leading line break.
        If (Not TransferFilesSuccess(tfResultCurrentUser) And tfResultCurrentUser <> TransferFilesResult.None) Then
            sMessage = sMessage & ShowError("Windows", tfResultCurrentUser, retErrorCurrentUser)
        End If

        If (Not TransferFilesSuccess(tfResultAppUser) And tfResultAppUser <> TransferFilesResult.None) Then
            sMessage = sMessage & vbCrLf & ShowError("Application Global Settings", tfResultAppUser, retErrorAppUser)
        End If

        ' The header explaining the usual cause is added only when at least one user's line was
        ' produced.
        If (Not String.IsNullOrEmpty(sMessage)) Then
            sMessage = "Update failed to run. The most common error happens when both the logged in Windows User and the Application Global " _
                & "Settings User do not have administrator credentials." & vbCrLf & sMessage
        End If

        Return sMessage
    End Function

    ''' <summary>
    ''' Sequence: locate the program, close it, wait for it to exit, install as the app user, fall
    ''' back to the current user, report or restart. The finally block always stops the progress
    ''' loop and exits the application.
    ''' </summary>
    Private Sub UpdateMinuteTraq()
        'Exit MinuteTraq
        Dim sError As String
        ' Kept at -1 until an install attempt sets them; ShowAllErrors ignores the code of an
        ' attempt whose result is still None.
        Dim iRetError As Integer = -1
        Dim iRetErrorAppUser As Integer = -1
        Dim tfResult As TransferFilesResult = TransferFilesResult.None
        Dim tfResultAppUser As TransferFilesResult = TransferFilesResult.None

        Try
            StartProgressLoop("Locating Installation Directory...")
            msMainProgramPath = LocateMainProgram()
            If msMainProgramPath Is Nothing _
                    Then Throw New Exception("Unable to locate the program directory to update.")

            IsProcessRunningByPath(msMainProgramPath)
            ' Each matching process gets CloseMainWindow first and is killed if it has not ended
            ' after 10 seconds; any copy still found afterwards is waited for by the loop below.
            CloseProcessByPath(msMainProgramPath)

            General.LogMessage("Waiting for program to exit...")
            UpdateStatus("Waiting for program to exit...")
            Dim dtStartTime As Date = Now
            ' The user is asked after 30 seconds and then every 30 seconds after each Retry;
            ' Cancel throws, which ends the update through the catch below.
            Dim dtNextMessage As Date = dtStartTime.AddSeconds(30)
            Do While (IsProcessRunningByPath(msMainProgramPath))
                If Now > dtNextMessage Then
                    If MsgBox("The " & Path.GetFileName(msMainProgramPath) & " program has not exited in a long time." & vbCrLf & _
                        "Please make sure that you have closed the software to let the update run." & vbCrLf & _
                        "If you have closed all of the programs windows then use Task Manager to check if its still running." & _
                        vbCrLf & vbCrLf & "To keep waiting click Retry, or click Cancel to abort the update.", _
                            CType(MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, MsgBoxStyle), _
                            "Waiting for Program to Exit") = MsgBoxResult.Cancel Then
                        Throw New Exception("User has cancelled update because the program did not exit.")
                    End If
                    dtNextMessage = Now.AddSeconds(30)
                End If
                ' The elapsed time is shown through Duration, for example "1 minutes and 5
                ' seconds" after 65 seconds.
                UpdateStatus("Waiting for program to exit..." & Duration(dtStartTime, Now))
                Thread.Sleep(500)
            Loop
            General.LogMessage("Program exited")

            'Run Batch files to copy files
            If Not String.IsNullOrEmpty(GetAppUser) Then
                tfResultAppUser = ExecuteTransferFiles(GetAppUser, currentUser:=False, retError:=iRetErrorAppUser)
            End If

            ' The current user is tried when the app-user attempt did not succeed and was not
            ' cancelled. A cancel stops here, so the user is not asked again; an app-user result
            ' of None also leads to the current user.
            If Not (TransferFilesSuccess(tfResultAppUser) _
                Or tfResultAppUser = TransferFilesResult.UserCancelledInstall) Then
                tfResult = ExecuteTransferFiles(GetCurrentUser, currentUser:=True, retError:=iRetError)
            End If

            sError = ShowAllErrors(tfResult, iRetError, tfResultAppUser, iRetErrorAppUser)
            If sError <> String.Empty Then
                MsgBox(sError, MsgBoxStyle.Exclamation, "Error Running Update")
            Else
                'Restart MinuteTraq
                If (Not IsProcessRunningByPath(msMainProgramPath)) Then
                    General.LogMessage("Atttempting to restart MinuteTraq")
                    UpdateStatus("Restarting MinuteTraq...")
                    ' Makes the program's own folder the current directory before starting it, so
                    ' a program that opens files by relative path finds them.
                    Environment.CurrentDirectory = IO.Path.GetDirectoryName(msMainProgramPath)
                    Process.Start(msMainProgramPath)
                    dtStartTime = Now
                    ' The first prompt comes after 60 seconds and later ones every 30 seconds, as
                    ' in the exit loop above.
                    dtNextMessage = dtStartTime.AddSeconds(60)
                    Do While (Not IsProcessRunningByPath(msMainProgramPath))
                        If Now > dtNextMessage Then
                            If MsgBox("The " & Path.GetFileName(msMainProgramPath) & " program was unable to start." & _
                                        vbCrLf & vbCrLf & "To keep waiting click Retry, or click Cancel to abort the update.", _
                                            CType(MsgBoxStyle.RetryCancel + MsgBoxStyle.Exclamation, MsgBoxStyle), _
                                            "Waiting for Program to Start") = MsgBoxResult.Cancel Then
                                Throw New Exception("User has cancelled update because the program did not start.")
                            End If
                            dtNextMessage = Now.AddSeconds(30)
                        End If
                        Thread.Sleep(500)
                    Loop
                    General.LogMessage(String.Format("MinuteTraq IS{0} running", IIf(IsProcessRunningByPath(msMainProgramPath), "", " NOT")))
                End If

                'Update completed successfully
                General.LogMessage("Update Completed Successfully!")
                UpdateStatus("Update Completed Successfully!")
            End If

        Catch xTE As Threading.ThreadAbortException
            'Normal operation - do nothing

        Catch ex As Exception
            ' In silent mode the exception is passed on to StartUpdate, which handles it there,
            ' after the finally block below has run.
            If SilentMode Then Throw
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Error Running Update")
        Finally
            StopProgressLoop()
            Application.Exit()
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the machine's "administrators" group through the WinNT directory provider and
    ''' compares the given name with = against each member's Name; the first match ends the loop.
    ''' </summary>
    Private Function IsUserLocalAdmin(ByVal user As String) As Boolean
        Dim mbrsAdmin As Object
        Dim objADAM As DirectoryEntry = New DirectoryEntry("WinNT://" & System.Environment.MachineName)
        Dim adminGroup As DirectoryEntry = objADAM.Children.Find("administrators", "group")
        Dim isAdmin As Boolean = False
        Dim admin As DirectoryEntry

        mbrsAdmin = adminGroup.Invoke("members", Nothing)

        For Each entry As Object In mbrsAdmin
            admin = New DirectoryEntry(entry)
            If user = admin.Name Then
                isAdmin = True
                Exit For
            End If
        Next

        Return isAdmin
    End Function

    Private Function GetCurrentUser() As String
        Return Principal.WindowsIdentity.GetCurrent().Name
    End Function

    Private Function GetAppUser() As String
        Return General.MinuteTraqSettings.AutoUpdateRunAsUserName(True)
    End Function

    Private Function GetAppPassword() As String
        Return General.MinuteTraqSettings.AutoUpdateRunAsPassword
    End Function

    ''' <summary>
    ''' Only Allow rules whose rights equal FullControl exactly and whose SID matches the user
    ''' count. Both explicit and inherited rules are read, so full control inherited from a parent
    ''' folder also passes.
    ''' </summary>
    Private Function FolderHasPermissions(ByVal filePath As String, ByVal user As String) As Boolean
        Dim fileExists As Boolean = False
        Dim folderInfo As New DirectoryInfo(filePath)
        Dim fileSecurity As DirectorySecurity = folderInfo.GetAccessControl()
        ' Translate turns the account name into a SID so it can be compared with rules read as
        ' SIDs; an unknown account throws here.
        Dim userSid As Principal.IdentityReference = New Principal.NTAccount(user).Translate(GetType(Principal.SecurityIdentifier))
        Dim rule As FileSystemAccessRule

        For Each rule In fileSecurity.GetAccessRules(True, True, GetType(Principal.SecurityIdentifier))

            If rule.AccessControlType = AccessControlType.Allow Then
                If rule.FileSystemRights = FileSystemRights.FullControl Then
                    If rule.IdentityReference.Equals(userSid) Then
                        fileExists = True
                        Exit For
                    End If
                End If
            End If
        Next
        General.LogMessage("Folder " & filePath & " has permissions to user " & user & "=" & fileExists.ToString)
        Return fileExists
    End Function

    ''' <summary>
    ''' Depth-first check that returns the path of the first folder lacking full control for the
    ''' user, or an empty string if the folder and all of its subfolders pass.
    ''' </summary>
    Private Function AllFoldersHavePermissions(ByVal folder As String, ByVal user As String) As String

        'First check base folder
        If Not FolderHasPermissions(folder, user) Then Return folder

        Dim folderInfo As New DirectoryInfo(folder)

        'Second check subfolders
        For Each folderSub As DirectoryInfo In folderInfo.GetDirectories
            Dim sFailedFolder As String = AllFoldersHavePermissions(folderSub.FullName, user)
            If sFailedFolder <> String.Empty Then Return sFailedFolder
        Next
        Return String.Empty

    End Function

    ''' <summary>
    ''' aFiles is not read here. Any exception, including one from the permission steps, is logged
    ''' and yields UnknownError, so callers get a result instead of an exception.
    ''' </summary>
    Private Function TransferFiles(ByVal user As String, ByVal currentUser As Boolean, ByVal aFiles As String(), ByRef retError As Integer) As TransferFilesResult

        Dim tfResult As TransferFilesResult

        retError = 0
        tfResult = TransferFilesResult.UnknownError

        Try
            Dim sLogin As String = ""
            Dim sDomain As String = ""

            'Give the user the installer runs as full control of all subdirectories of install folder to avoid permission install errors
            GrantFullControlOfDirectory(Util.DownloadedUpdateFolderPath, user)

            Dim PermissionErrorFolder As String = AllFoldersHavePermissions(Util.DownloadedUpdateFolderPath, user)
            If PermissionErrorFolder <> String.Empty Then
                General.LogMessage("Folder " & PermissionErrorFolder & " does not have permissions for user " & user)
                Return TransferFilesResult.FolderPermissionFailure
            End If
            General.LogMessage("All Folder and subfolders have permissions for user " & user)

            General.LogMessage("User " & user & " credentials used for install")

            Call Util.SplitLogin(user, sDomain, sLogin)

            retError = RunMSIInstall(user, currentUser)

            General.LogMessage("Install return code=" & retError.ToString)
            'If User Cancels then no more user account prompt
            If IsSuccessfulExitCode(retError) Then
                tfResult = TransferFilesResult.Success ' Success
                General.LogMessage("TransferFilesResult.Success")
                If RebootNeededExitCode(retError) Then

                    tfResult = TransferFilesResult.Reboot
                    General.LogMessage("TransferFilesResult.Reboot")
                Else
                    General.LogMessage("TransferFilesResult.Reboot not necessary")
                End If
            Else
                If (retError = ERROR_USER_CANCELLED_INSTALL) Then
                    tfResult = TransferFilesResult.UserCancelledInstall
                End If
            End If


        Catch ex As Exception
            General.LogMessage("Execution Exception: " & ex.ToString)
            tfResult = TransferFilesResult.UnknownError
        End Try

        Return tfResult

    End Function

    ''' <summary>
    ''' NoPropagateInherit limits the rule to the folder's direct children, so the method applies it
    ''' again to each subfolder by recursion. A folder whose rule cannot be set is logged and its
    ''' subfolders are still processed.
    ''' </summary>
    Private Sub GrantFullControlOfDirectory(ByVal sDirectoryName As String, ByVal sUser As String)
        Dim dInfo As New DirectoryInfo(sDirectoryName)
        Dim accRule As AccessRule = New FileSystemAccessRule(sUser, FileSystemRights.FullControl, InheritanceFlags.ObjectInherit Or InheritanceFlags.ContainerInherit, PropagationFlags.NoPropagateInherit, AccessControlType.Allow)
        Try
            General.LogMessage("GrantFullControlOfDirectory For : " & sDirectoryName)
            Dim dSecurity As DirectorySecurity = dInfo.GetAccessControl()
            dSecurity.AddAccessRule(accRule)
            dInfo.SetAccessControl(dSecurity)
        Catch ex As Exception
            General.LogMessage("Failed GrantFullControlOfDirectory: " & sDirectoryName)
        End Try

        For Each di In dInfo.GetDirectories
            GrantFullControlOfDirectory(di.FullName, sUser)
        Next
    End Sub

    ''' <summary>
    ''' Runs the launcher, then waits up to 10 seconds for the count of processes running from this
    ''' executable's path to change from iOriginalNumberOfProcress, returning False if it does not.
    ''' </summary>
    Private Function LaunchSelfSpecial(ByVal oProcessStart As ProcessLauncher, Optional ByVal iOriginalNumberOfProcress As Integer = 1) As Boolean
        'Start Special process, this process can be special because
        'it will start one collection of processes, then start another
        'collection of process
        oProcessStart.Invoke()

        ' Wait for the installed version to begin running before  terminating this process
        Dim dtStartedLooking As Date = Now
        Dim dtStopLooking As Date = dtStartedLooking.AddSeconds(10)
        Do While (General.GetProcessesByPath(System.Reflection.Assembly.GetExecutingAssembly.Location).Length = iOriginalNumberOfProcress)
            'Stay in here until we're sure that there is another running instance of this process running
            Threading.Thread.Sleep(500)
            If Date.Now > dtStopLooking Then Return False
        Loop
        'Now if they are running and we are down to 2,
        'wait for them to get back to 1, which means
        'all sub processes have completed, except for us
        'If we do not, we will exit the app and all processes
        'we just started will end there as well.
        Do While (General.GetProcessesByPath(System.Reflection.Assembly.GetExecutingAssembly.Location).Length > iOriginalNumberOfProcress)
            Threading.Thread.Sleep(500)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Copies the installer from the current directory into the download folder and runs msiexec on
    ''' it from System32. It returns the exit code and deletes the copy afterwards, showing the form
    ''' again when done.
    ''' </summary>
    Private Function RunMSIInstall(ByVal user As String, ByVal currentUser As Boolean) As Integer
        Dim ReturnCode As Integer
        Dim sLogin As String = ""
        Dim sDomain As String = ""
        Dim msiPath As String = Path.Combine(Util.DownloadedUpdateFolderPath, "MinuteTraqInstaller.msi")

        If VerboseMode Then General.LogMessage("Launching update...")
        Dim sQuietMode As String = "/qb!"
        ' Removes "\" plus the file name to get the folder: C:\Apps\Prog\prog.exe becomes
        ' C:\Apps\Prog.
        Dim sInstallDirectory As String = General.MinuteTraqSettings.InstalledProgramPath.Replace("\" & Path.GetFileName(General.MinuteTraqSettings.InstalledProgramPath), "")


        General.LogMessage("Copying msi file")
        Dim sourceMsi As String = Path.Combine(Directory.GetCurrentDirectory, "MinuteTraqInstaller.msi")
        General.LogMessage("Source File=" & sourceMsi)
        General.LogMessage("Dest File=" & msiPath)
        File.Copy(sourceMsi, msiPath, True)

        ' /qb! shows basic progress without a cancel button, /i installs the quoted package,
        ' INSTALLDIR sets the target folder, and /l*x writes a full log to update.log.
        Dim MSIArguments As String = String.Format("{0} /i {3} INSTALLDIR={2} /l*x {4}", _
                                                    sQuietMode,
                                                    Directory.GetCurrentDirectory,
                                                    """" & sInstallDirectory & """",
                                                    """" & Path.Combine(Util.DownloadedUpdateFolderPath, "MinuteTraqInstaller.msi") & """",
                                                    """" & Path.Combine(Util.DownloadedUpdateFolderPath, "update.log") & """")

        General.LogMessage("command line args=" & MSIArguments)

        ' The ProcessWrapper allows 120 seconds in total, and the WaitForExit call below also asks
        ' for 120 seconds, so a still-running installer is ended when that call times out.
        Dim pw As New ProcessWrapper("msiexec.exe", MSIArguments, Environment.ExpandEnvironmentVariables("%WinDir%\System32"), 120000)
        AddHandler pw.OnDataReceived, New ProcessWrapper.OnDataReceivedEventHandler(AddressOf OnDataReceived)
        ' Events make ProcessWrapper redirect msiexec's output and error streams and pass each
        ' line to OnDataReceived.
        pw.EnableEvents = True

        Util.SplitLogin(user, sDomain, sLogin)
        ' The app user runs with the stored app password; the current user runs without
        ' credentials, as the account this updater already runs under.
        If currentUser = False Then
            General.LogMessage(String.Format("Setting Creds: {0} \ {1}", sDomain, sLogin))
            pw.SetCreds(sDomain, sLogin, Me.GetAppPassword())
        Else
            General.LogMessage(String.Format("No need to Set Creds for: {0} \ {1}", sDomain, sLogin))
        End If

        General.LogMessage("Starting Installer...")

        'Hide UI during change
        pw.StartProcess()
        HideDialog()
        If Not pw.WaitForExit(120000) Then
            If VerboseMode Then General.LogMessage("Update failed to finish within the expect time.")
        End If

        ReturnCode = pw.ExitCode
        If File.Exists(msiPath) Then
            General.LogMessage("Deleting " & msiPath)
            File.Delete(msiPath)
        End If
        DisplayDialog()
        Return ReturnCode
    End Function

    ''' <summary>
    ''' Event handler for getting data printed via Console.Write from an external process object.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OnDataReceived(ByVal sender As Object, ByVal e As ProcDataReceivedEventArgs)
        ' A null line arrives when a stream closes, and blank lines are also skipped, so only
        ' lines with visible text are logged, after trimming.
        If (String.IsNullOrEmpty(e.Data) = False AndAlso (String.IsNullOrEmpty(e.Data.Trim()) = False)) Then
            General.LogMessage(e.DataType.ToString() + ": " + e.Data.Trim())
        End If

    End Sub

    ''' <summary>
    ''' Tries in order: a rooted, existing path in the first argument; the installed path from
    ''' settings; the file beside a single process named "Downloaded Update"; then a search of
    ''' Program Files (x86) on 64-bit systems and Program Files. It returns Nothing if all of these
    ''' fail.
    ''' </summary>
    Private Function LocateMainProgram() As String
        Dim sProgram As String = Nothing
        Dim sProgramFiles As String

        'Check the command line
        Dim args() As String = Environment.GetCommandLineArgs
        ' args(0) is this executable, so at least one more argument, the program to update, is
        ' required.
        If args Is Nothing OrElse args.Length < 2 Then Throw New Exception("You must call this update with the EXE name of the program to update.")
        sProgram = args(1)

        If VerboseMode Then General.LogMessage("Locating program. Arg path=" & sProgram)

        If IO.Path.IsPathRooted(sProgram) AndAlso File.Exists(sProgram) Then
            Return sProgram
        End If

        'Now let's try to find it on the M2 Door.
        sProgram = General.MinuteTraqSettings.InstalledProgramPath
        If VerboseMode Then General.LogMessage("Locating program. Settings path=" & sProgram)

        If Not Util.Empty(sProgram) AndAlso File.Exists(sProgram) Then
            Return sProgram
        End If

        'Well, maybe they are running this update out of the main program install directory.
        'If so, find the main program filename and try to locate it automatically
        sProgram = IO.Path.GetFileName(args(1))
        If VerboseMode Then General.LogMessage("Locating program. Filename= " & sProgram)

        Dim processes() As Process = Process.GetProcessesByName("Downloaded Update")
        ' Only exactly one such process is accepted; with none or several this step is skipped.
        If processes.Length = 1 AndAlso File.Exists(IO.Path.GetDirectoryName(processes(0).MainModule.FileName) & "\" & sProgram) Then
            Return IO.Path.GetDirectoryName(processes(0).MainModule.FileName) & "\" & sProgram
        End If

        Dim sDefaultInstallDir As String = ""
        'CHECK 32 and 64-BIT PROGRAM FILES - seems as though 64-bit 'ProgramFiles' returns the 32-bit program files.
        If InStr(Environment.GetEnvironmentVariable("PROCESSOR_ARCHITECTURE"), "64") > 0 Then
            sProgramFiles = Environment.GetEnvironmentVariable("ProgramFiles(x86)")
            sDefaultInstallDir = FileFindFirst(Path.Combine(sProgramFiles, "GarnoDor\MinuteTraq\"), sProgram)
            If (sDefaultInstallDir IsNot Nothing) Then Return sDefaultInstallDir
        End If

        '64-bit or other 
        sProgramFiles = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
        sDefaultInstallDir = FileFindFirst(Path.Combine(sProgramFiles, "GarnoDor\MinuteTraq\"), sProgram)
        If (sDefaultInstallDir IsNot Nothing) Then Return sDefaultInstallDir

        Return Nothing
    End Function

    ''' <summary>
    ''' The installed copy is taken to be the file of the same name in this updater's folder. If
    ''' either version cannot be read, or anything throws, the method returns True so the update
    ''' goes ahead.
    ''' </summary>
    Function CheckNewerUpdate(TargetPath As String) As Boolean
        Try
            Dim curEXEPath As String = Path.Combine(Application.StartupPath, Path.GetFileName(TargetPath))
            Dim curVer As Version = GetVersion(curEXEPath)
            Dim newVer As Version = GetVersion(TargetPath)
            If curVer Is Nothing OrElse newVer Is Nothing Then Return True
            '< means there is a newer version; 
            '= means update is already installed, but prompt to ask if user wants to install again 
            '> means downgrade, so prompt to ask if user wants to downgrade
            Dim iComp As Integer = curVer.CompareTo(newVer)
            If iComp < 0 Then
                Return True 'A newer update than the installed version.
            ElseIf SilentMode Then
                Return False 'In Silent Mode (the default to same version is No - skip install)
            ElseIf iComp = 0 Then
                ' Update downloaded is the same version as current
                Return (MsgBox("Your system is already up to date.  Would you like to install this update again?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Re-Install Update?") = MsgBoxResult.Ok)
            Else
                Return (MsgBox("You already have a later version installed. Are you sure you want to downgrade?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Re-Install Previous Version?") = MsgBoxResult.Ok)
            End If
        Catch ex As Exception
            'Don't block the user because of some error.
            Return True
        End Try
    End Function

    ''' <summary>
    ''' Version parsing throws on a missing or non-numeric FileVersion, and that case returns
    ''' Nothing.
    ''' </summary>
    Function GetVersion(Path As String) As Version
        Try
            Return New Version(FileVersionInfo.GetVersionInfo(Path).FileVersion)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Takes agency and user names from the settings for the current update type; for the service
    ''' type the service user name is preferred over the connect user. It then passes the exception
    ''' message to ExUtil.SubmitSupportTicket.
    ''' </summary>
    Public Sub SendErrorEmail(ByVal ex As Exception)

        'Process for the suppport ticket
        Dim sAgency As String = ""
        Dim sUser As String = ""

        Select Case UpdateType
            Case RunUpdateType.MinuteTraq
                sAgency = General.MinuteTraqSettings.ConnectAgency
                sUser = General.MinuteTraqSettings.ConnectUserName
            Case RunUpdateType.MediaTraqService
                sAgency = General.MediaTraqSettings.ConnectAgency
                sUser = General.MediaTraqSettings.ServiceUserName
                If Util.Empty(sUser) Then
                    sUser = General.MediaTraqSettings.ConnectUserName
                End If
        End Select

        ' Blank names are replaced with fixed "Unknown" text so the submitted fields are never
        ' empty.
        If Util.Empty(sAgency.Trim) Then sAgency = "Unknown Agency"
        If Util.Empty(sUser.Trim) Then sUser = "Unknown User"

        M2Common.ExUtil.SubmitSupportTicket(sAgency, sUser, UpdateType.ToString & " Update", ex.Message)

    End Sub

    ''' <summary>
    ''' Skips this executable and the program argument, strips quotes, trims spaces and trailing
    ''' backslashes, then wraps each argument in quotes. Example: a remaining argument C:\Data\
    ''' becomes "C:\Data".
    ''' </summary>
    Function GetCommandLineArgsSpecial() As String
        Dim commandLineArgsSpecial As String = M2Common.Util.StringJoin( _
                            Environment.GetCommandLineArgs().Skip(2).Select(Function(cmd As String) ("""" & cmd.Replace("""", "").Trim().TrimEnd("\"c) & """")), " ")
        ' The main type puts the quoted program path first; any other type puts the service
        ' keyword first.
        If UpdateType = RunUpdateType.MinuteTraq Then
            Return """" & msMainProgramPath & """ " & commandLineArgsSpecial
        Else
            Return "MediaTraqService " & commandLineArgsSpecial
        End If
    End Function

    Function IsProcessRunningByPath(ByVal sPath As String) As Boolean
        Return General.GetProcessesByPath(sPath).Count > 0
    End Function

    ''' <summary>
    ''' Each matching process gets 10 seconds to close after CloseMainWindow, then is killed and
    ''' given 2 more seconds. A failure on one process is logged and the rest are still tried.
    ''' </summary>
    Sub CloseProcessByPath(ByVal sPath As String)
        Try
            For Each p As Process In General.GetProcessesByPath(sPath)
                Try
                    General.LogMessage("Attempting to close :" & p.ToString)
                    p.CloseMainWindow()
                    If Not p.WaitForExit(2 * 5000) Then
                        p.Kill()
                        p.WaitForExit(2000)
                    End If
                    ' Close releases this Process object's handle; it does not affect whether the
                    ' program is still running.
                    p.Close()
                    General.LogMessage("Successfully closed :" & p.ToString)
                Catch ex As Exception
                    General.LogMessage("Failed to close :" & p.ToString & " - " & ex.Message & " " & ex.StackTrace)
                End Try
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Depth-first search that checks a folder's own files before any of its subfolders. It returns
    ''' the first match, or Nothing; errors such as a missing folder are logged in verbose mode and
    ''' count as no match for that branch.
    ''' </summary>
    Public Function FileFindFirst(ByVal sPath As String, ByVal sPattern As String) As String
        Try
            If VerboseMode Then General.LogMessage("Looking for " & sPattern & " in path: " & sPath)

            Dim sFiles() As String = Directory.GetFiles(sPath, sPattern)
            If sFiles.Length > 0 Then Return sFiles(0)

            sFiles = Directory.GetDirectories(sPath)
            Dim sReturn As String
            For Each sFile As String In sFiles
                sReturn = FileFindFirst(sFile, sPattern)
                If sReturn IsNot Nothing Then Return sReturn
            Next
        Catch ex As Exception
            If VerboseMode Then General.LogMessage("Error looking for " & sPattern & " in path: " & sPath & " " & ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Collects every match, listing a folder's files before those of its subfolders. Unlike
    ''' FileFindFirst, any error while listing a folder is thrown to the caller.
    ''' </summary>
    Public Function FileSearch(ByVal sPath As String, ByVal sPattern As String) As String()
        Dim oPaths As New ArrayList
        FileSearch(oPaths, sPath, sPattern)
        Return oPaths.ToArray(GetType(String))
    End Function

    Private Sub FileSearch(ByVal oPaths As ArrayList, ByVal sPath As String, ByVal sPattern As String)
        Dim sFiles() As String = Directory.GetFiles(sPath, sPattern)
        For Each sFile In sFiles
            oPaths.Add(sFile)
        Next
        sFiles = Directory.GetDirectories(sPath)
        For Each sDir As String In sFiles
            FileSearch(oPaths, sDir, sPattern)
        Next
    End Sub

    ''' <summary>
    ''' The span comes from the tick difference, so an Ended earlier than Started gives a negative
    ''' span, which falls through to the last branch.
    ''' </summary>
    Public Function Duration(ByVal Started As DateTime, ByVal Ended As DateTime) As String
        Return Duration(New TimeSpan(Ended.Ticks - Started.Ticks))
    End Function

    Public Function Duration(ByVal Span As TimeSpan) As String


        ' Each branch drops the smaller units: 90 seconds gives "1 minutes and 30 seconds", 2.6
        ' seconds rounds to "3 seconds", and 0.5 seconds is shown as "0.5 seconds".
        If Span.TotalDays >= 1 Then
            Return Span.Days & " days, " & Span.Hours & " hours and " & Span.Minutes & " minutes"
        ElseIf Span.TotalHours >= 1 Then
            Return Span.Hours & " hours and " & Span.Minutes & " minutes"
        ElseIf Span.TotalMinutes >= 1 Then
            Return Span.Minutes & " minutes and " & Span.Seconds & " seconds"
        ElseIf Span.TotalSeconds >= 1 Then
            Return CLng(Span.TotalSeconds) & " seconds"
        Else
            Return Span.TotalSeconds & " seconds"
        End If

    End Function

#End Region

End Class
