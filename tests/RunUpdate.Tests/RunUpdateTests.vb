Imports System.IO
Imports System.Diagnostics
Imports System.Threading
Imports NUnit.Framework
Imports M2Common

''' <summary>
''' RunUpdate runs as its own program (mono RunUpdate.exe, on the X display the tests run under), with
''' its settings folder moved to a temporary folder. The program to update is a copy of sleep under a
''' name no other process has, started by the test. What RunUpdate did is read from its log and seen
''' from the program's process. The install itself stops here at the folder permission check (Mono has
''' no NTFS access rules), so msiexec is never started.
''' </summary>
<TestFixture>
Public Class RunUpdateTests

    Private msFolder As String
    Private msConfigHome As String
    Private msOldConfigHome As String
    Private msProgramPath As String
    Private moProgram As Process
    Private moRunUpdate As Process
    Private moRunUpdateOutput As New System.Text.StringBuilder

    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XOpenDisplay(ByVal sDisplay As IntPtr) As IntPtr
    End Function

    <Runtime.InteropServices.DllImport("libX11")>
    Private Shared Function XCloseDisplay(ByVal oDisplay As IntPtr) As Integer
    End Function

    Private moDisplay As IntPtr

    ''' <summary>
    ''' Holds a connection to the X display while the tests run: Xvfb starts over when its last client
    ''' leaves, and refuses connections meanwhile, which other tests' windows can set off.
    ''' </summary>
    <OneTimeSetUp>
    Public Sub ConnectToDisplay()
        Dim dtStop As Date = Now.AddSeconds(10)
        Do
            moDisplay = XOpenDisplay(IntPtr.Zero)
            If moDisplay <> IntPtr.Zero OrElse Now > dtStop Then Exit Do
            Thread.Sleep(200)
        Loop
        Assert.AreNotEqual(IntPtr.Zero, moDisplay, "no X display (run the tests under xvfb-run)")
    End Sub

    <OneTimeTearDown>
    Public Sub DisconnectFromDisplay()
        If moDisplay <> IntPtr.Zero Then XCloseDisplay(moDisplay)
    End Sub

    <SetUp>
    Public Sub SetUp()
        msFolder = Path.Combine(Path.GetTempPath(), "RunUpdateTests_" & Guid.NewGuid().ToString("N"))
        msConfigHome = Path.Combine(msFolder, "config")
        Directory.CreateDirectory(msConfigHome)
        ' The program to update
        msProgramPath = Path.Combine(msFolder, "Traq" & Guid.NewGuid().ToString("N").Substring(0, 8))
        File.Copy("/bin/sleep", msProgramPath)
        msOldConfigHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
    End Sub

    <TearDown>
    Public Sub TearDown()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", msOldConfigHome)
        EndProcess(moRunUpdate)
        EndProcess(moProgram)
        moRunUpdate = Nothing
        moProgram = Nothing
        If Directory.Exists(msFolder) Then Directory.Delete(msFolder, True)
    End Sub

#Region "Helpers"

    ''' <summary>The log file: runupdate_log.txt in the settings folder</summary>
    Private ReadOnly Property LogPath As String
        Get
            Return Path.Combine(msConfigHome, "MIBEVEL", "MinuteTraq", "runupdate_log.txt")
        End Get
    End Property

    Private Function ReadLog() As String
        Try
            Using oStream As New FileStream(LogPath, FileMode.Open, FileAccess.Read, FileShare.ReadWrite Or FileShare.Delete)
                Using oReader As New StreamReader(oStream)
                    Return oReader.ReadToEnd()
                End Using
            End Using
        Catch ex As IOException
            Return String.Empty
        End Try
    End Function

    ''' <summary>Waits until the log holds the text Count times; returns the log</summary>
    Private Function WaitForLog(ByVal sText As String, Optional ByVal iCount As Integer = 1) As String
        Dim dtStop As Date = Now.AddSeconds(40)
        Do
            Dim sLog As String = ReadLog()
            If CountOf(sLog, sText) >= iCount Then Return sLog
            If Now > dtStop Then
                Assert.Fail("RunUpdate's log never got """ & sText & """:" & vbLf & sLog & vbLf &
                            "RunUpdate " & If(moRunUpdate.HasExited, "ended", "runs") & "; its output:" & vbLf & moRunUpdateOutput.ToString())
            End If
            Thread.Sleep(200)
        Loop
    End Function

    Private Shared Function CountOf(ByVal sLog As String, ByVal sText As String) As Integer
        Dim iCount As Integer = 0
        Dim iPos As Integer = sLog.IndexOf(sText, StringComparison.Ordinal)
        Do While iPos >= 0
            iCount += 1
            iPos = sLog.IndexOf(sText, iPos + sText.Length, StringComparison.Ordinal)
        Loop
        Return iCount
    End Function

    Private Sub StartProgram()
        moProgram = Process.Start(msProgramPath, "300")
    End Sub

    Private Sub StartRunUpdate(ByVal ParamArray aArgs() As String)
        Dim sExe As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "RunUpdate.exe")
        Dim sArgs As String = """" & sExe & """"
        For Each sArg As String In aArgs
            sArgs &= " """ & sArg & """"
        Next
        Dim oInfo As New ProcessStartInfo("mono", sArgs)
        oInfo.UseShellExecute = False
        oInfo.WorkingDirectory = msFolder
        oInfo.EnvironmentVariables("XDG_CONFIG_HOME") = msConfigHome
        oInfo.RedirectStandardOutput = True
        oInfo.RedirectStandardError = True
        moRunUpdateOutput.Clear()
        moRunUpdate = New Process()
        moRunUpdate.StartInfo = oInfo
        AddHandler moRunUpdate.OutputDataReceived, AddressOf RunUpdateOutput
        AddHandler moRunUpdate.ErrorDataReceived, AddressOf RunUpdateOutput
        moRunUpdate.Start()
        moRunUpdate.BeginOutputReadLine()
        moRunUpdate.BeginErrorReadLine()
    End Sub

    Private Sub RunUpdateOutput(ByVal sender As Object, ByVal e As DataReceivedEventArgs)
        SyncLock moRunUpdateOutput
            moRunUpdateOutput.AppendLine(e.Data)
        End SyncLock
    End Sub

    ''' <summary>Stores settings in the file RunUpdate reads</summary>
    Private Function Settings() As Config.MinuteTraqSettings
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", msConfigHome)
        Return New Config.MinuteTraqSettings()
    End Function

    Private Shared Sub EndProcess(ByVal oProcess As Process)
        If oProcess Is Nothing Then Return
        Try
            If Not oProcess.HasExited Then
                oProcess.Kill()
                oProcess.WaitForExit(5000)
            End If
        Catch ex As InvalidOperationException
        End Try
        oProcess.Dispose()
    End Sub

#End Region

    <Test>
    Public Sub ClosesTheRunningProgram()
        StartProgram()
        StartRunUpdate(msProgramPath)

        ' Mono may end the process inside CloseMainWindow, so the log says either way of closing it.
        StringAssert.Contains("Attempting to close", WaitForLog("Program exited"))
        Assert.IsTrue(moProgram.WaitForExit(5000), "the program to update is still running")
    End Sub

    <Test>
    Public Sub CommandLine_ProgramNameOnly_IsFoundThroughInstalledProgramPath()
        Settings().InstalledProgramPath = msProgramPath
        StartProgram()
        StartRunUpdate(Path.GetFileName(msProgramPath), "verbosemode", "silentmode")

        Dim sLog As String = WaitForLog("Program exited")
        StringAssert.Contains("Locating program. Settings path=" & msProgramPath, sLog)
        StringAssert.Contains("Silent Mode=True", sLog)
        Assert.IsTrue(moProgram.HasExited)
    End Sub

    <Test>
    Public Sub CommandLine_WithoutProgram_ClosesNothing()
        StartProgram()
        StartRunUpdate()

        WaitForLog("Silent Mode=False")
        Thread.Sleep(3000)
        StringAssert.DoesNotContain("Waiting for program to exit", ReadLog())
        Assert.IsFalse(moProgram.HasExited, "the program was closed")
        Assert.IsFalse(moRunUpdate.HasExited, "RunUpdate ended without showing its error")
    End Sub

    <Test>
    Public Sub CommandLine_MediaTraqServiceWithoutPath_EndsRunUpdate()
        StartProgram()
        StartRunUpdate(msProgramPath, "MediaTraqService")

        Assert.IsTrue(moRunUpdate.WaitForExit(30000), "RunUpdate is still running")
        Assert.AreNotEqual(0, moRunUpdate.ExitCode)
        Assert.IsFalse(moProgram.HasExited, "the program was closed")
    End Sub

    <Test>
    Public Sub InstallAttempts_SavedRunAsUserFirst_ThenCurrentUser()
        ' The run-as login as the program's settings store it
        Settings().SetValue("AutoUpdateRunAsUserName", Util.EncryptString("UPDATERS\updater", "<auto-update-username-key>"), False)
        StartProgram()
        StartRunUpdate(msProgramPath)

        Dim sLog As String = WaitForLog("Unable to execute installer", 2)
        ' Each attempt first opens up the update folder, then stops at the permission check
        Assert.AreEqual(2, CountOf(sLog, "GrantFullControlOfDirectory For : "))
        Assert.AreEqual(2, CountOf(sLog, "Execution Exception: System.PlatformNotSupportedException"))
        StringAssert.DoesNotContain("Copying msi file", sLog)
    End Sub

    <Test>
    Public Sub Restart_NotAttemptedAfterFailedInstall()
        StartProgram()
        StartRunUpdate(msProgramPath)

        WaitForLog("Unable to execute installer")
        Thread.Sleep(3000)
        Dim sLog As String = ReadLog()
        ' With no saved run-as login, the current user's was the only attempt
        Assert.AreEqual(1, CountOf(sLog, "GrantFullControlOfDirectory For : "))
        StringAssert.DoesNotContain("to restart MinuteTraq", sLog)
        StringAssert.DoesNotContain("Update Completed Successfully!", sLog)
        Assert.AreEqual(0, Process.GetProcessesByName(Path.GetFileName(msProgramPath)).Length, "the program was started again")
        Assert.IsFalse(moRunUpdate.HasExited, "RunUpdate ended without showing its error")
    End Sub

    <Test>
    Public Sub CommandLine_ProgramThatIsNowhere_IsSaidNotToBeFound()
        Dim sProgram As String = Path.GetFileName(msProgramPath)
        StartRunUpdate(Path.Combine(msFolder, "gone", sProgram), "verbosemode")

        ' After the settings and the running update, Program Files is searched (PROCESSOR_ARCHITECTURE is unset
        ' here); found nowhere, RunUpdate shows "Unable to locate the program directory to update."
        WaitForLog("Looking for " & sProgram & " in path: ")
        Thread.Sleep(3000)
        StringAssert.DoesNotContain("Waiting for program to exit", ReadLog())
        Assert.IsFalse(moRunUpdate.HasExited, "RunUpdate ended without showing its error")
    End Sub

End Class
