' Once a minute, appends thread-pool and machine diagnostics to ThreadLogging.txt in the folder of
' the app's debug log. StartThreadLogging deletes any earlier log and starts a timer that calls
' TimerTick at once and then every 60 seconds; Dispose stops the timer. A tick writes only while a
' user is connected and the LogThreading setting is on. The first such tick writes machine
' details, min/max thread counts and a CSV header line; every tick then adds one data row. Turning
' the setting off makes the header be written again on the next logging tick.
Imports System.IO
Imports System.Threading
Public Class ThreadLogging
    Implements IDisposable
    ''' <summary>
    ''' This is Nothing until StartThreadLogging creates it, and Dispose releases it.
    ''' </summary>
    Private moTimer As Timer
    Sub New()
        ' Starting as True makes the first tick that logs write the machine details and header.
        mbLogThreadingFirstTime = True
    End Sub
    ''' <summary>
    ''' Every minute
    ''' Write the state of the system.
    ''' </summary>
    Private Sub TimerTick(ByVal state As Object)
        ' The callback runs on a thread-pool thread, where an unhandled exception would end the
        ' process. Every error is therefore dropped, and that tick simply writes nothing more.
        Try
            ' With no connected user the tick does nothing and leaves the header flag as it is.
            If M2Common.Main.Master.ConnectedUserID > 0 Then
                If Main.App.LogThreading Then
                    ' Write any system dependant settings (Date/Time, Cores, Amount of memory, OS, Processor name, 32/64 bit)
                    Dim threadingInfo As ThreadDiagnosticsHelper
                    If mbLogThreadingFirstTime Then
                        WriteThreadingData("OS: " & GetOs())
                        WriteThreadingData("Memory: " & GetPhysicalMemory())
                        WriteThreadingData("CPU: " & GetCpuInfo())
                        WriteThreadingData("Free Disk Space: " & FreeDiskSpace())
                        threadingInfo = ThreadDiagnostics.GetMinThreads()
                        WriteThreadingInfo("Min Threads (Worker, IO)", threadingInfo.WorkerThreads, threadingInfo.IoThreads)
                        threadingInfo = ThreadDiagnostics.GetMaxThreads()
                        WriteThreadingInfo("Max Threads (Worker, IO)", threadingInfo.WorkerThreads, threadingInfo.IoThreads)
                        ' The column header is written without the timestamp prefix that
                        ' WriteThreadingData adds, so it lines up with the data rows that follow.
                        File.AppendAllText(GetThreadingLogFilePath(), "DateTime,Worker Threads, IO Threads,Available Memory, CPU Usage" + vbNewLine)
                        mbLogThreadingFirstTime = False
                    End If

                    ' Write DateTime, Worker Threads (max - used), IO Threads (max - used)
                    threadingInfo = ThreadDiagnostics.GetAvailableThreads()
                    ' Each data row has the form "timestamp,1020,1000,freeMemory,cpuUsage". It
                    ' matches the header columns, with thread counts taken from
                    ' GetAvailableThreads.
                    WriteThreadingData(threadingInfo.WorkerThreads & "," & threadingInfo.IoThreads & "," & GetAvailableMemory() & "," & GetCpuUsage())
                Else
                    ' Resetting the flag means the details and header are written again when
                    ' logging is switched back on.
                    mbLogThreadingFirstTime = True
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private mbLogThreadingFirstTime As Boolean
    Private Function GetThreadingLogFilePath()
        Return Path.Combine(Path.GetDirectoryName(MinuteTraqApp.PathDebugLog), "ThreadLogging.txt")
    End Function
    Private Sub WriteThreadingData(ByVal info As String)
        Try
            ' Each call opens, appends to and closes the file. A failed write loses only that
            ' line.
            File.AppendAllText(GetThreadingLogFilePath(), Date.Now.ToString() & "," & info & vbNewLine)
        Catch ex As Exception
        End Try

    End Sub
    Private Sub WriteThreadingInfo(ByVal apiCall As String, ByVal workerThreads As Integer, ByVal completionPortThreads As Integer)
        WriteThreadingData(apiCall & "," & workerThreads & "," & completionPortThreads)
    End Sub

    Private Function FreeDiskSpace() As Long
        'Get available drive space
        Dim sDriveRoot As String = Directory.GetDirectoryRoot(Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath))
        Dim DI As New DriveInfo(sDriveRoot)
        Return DI.AvailableFreeSpace
    End Function

    Private Function GetCpuUsage() As String
        ' Every helper creates its own Wmi object, so each value is read fresh.
        Dim info As Wmi = New Wmi
        Return info.CpuUsage
    End Function
    Private Function GetAvailableMemory() As String
        Dim info As Wmi = New Wmi
        Return info.FreeMemory
    End Function
    Private Function GetCpuInfo() As String
        Dim info As Wmi = New Wmi()
        Return info.CpuName & " cores " & info.CpuNumberOfCores
    End Function

    Private Function GetPhysicalMemory() As String
        Dim info As Wmi = New Wmi
        Return info.PhysicalMemory
    End Function
    Private Function GetOs() As String
        Dim info As Wmi = New Wmi()
        Return info.OsName & " V" & info.OsVersion & " " & info.OsArchitecture & " build " & info.OsBuildNumber
    End Function
    Public Sub StartThreadLogging()

        Try
            ' Delete the log file every time the app starts
            If File.Exists(GetThreadingLogFilePath()) Then
                File.Delete(GetThreadingLogFilePath())
            End If
        Catch ex As Exception

        End Try
        ' This guard stops a second call from creating a second timer. The file is still deleted
        ' on every call.
        If moTimer Is Nothing Then
            Dim timerDelegate As TimerCallback = AddressOf TimerTick
            ' A due time of 0 fires the first tick immediately, and the 60000 ms period repeats it
            ' every minute.
            moTimer = New Timer(timerDelegate, Nothing, 0, 60000)
        End If
    End Sub


    ''' <summary>
    ''' Disposing the timer stops new ticks. A tick that is already running can still finish.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If moTimer IsNot Nothing Then
            moTimer.Dispose()
        End If
    End Sub
End Class
