Option Explicit On

Imports System.IO
Imports System.Threading

''' <summary>
''' Imports the agency's meetings on the schedule EBConfig holds: at each of its run times the
''' meeting list for the next LookAheadDays is fetched from its RequestUrl and kept as
''' EBMeetings.json in the user data folder. With no agency set nothing is fetched.
''' </summary>
Public Module EBMeetings
    Private logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

    Private moTimer As Timer
    Private ReadOnly moLock As New Object

    Private ReadOnly Property MeetingsFilePath() As String
        Get
            Return Path.Combine(MinuteTraqApp.PathUserDataFolder, "EBMeetings.json")
        End Get
    End Property

    ''' <summary>
    ''' Schedules the next import at EBConfig's next run time. Calling it again while running
    ''' reschedules.
    ''' </summary>
    Public Sub StartTimer()
        SyncLock moLock
            If moTimer Is Nothing Then moTimer = New Timer(AddressOf TimerElapsed, Nothing, Timeout.Infinite, Timeout.Infinite)
            ScheduleNextRun()
        End SyncLock
    End Sub

    Public Sub StopTimer()
        SyncLock moLock
            If moTimer IsNot Nothing Then
                moTimer.Dispose()
                moTimer = Nothing
            End If
        End SyncLock
    End Sub

    Private Sub ScheduleNextRun()
        Dim iDue As Long = CLng(Math.Max(0, EBConfig.Instance.NextRunTime().Subtract(DateTime.Now).TotalMilliseconds))
        moTimer.Change(iDue, Timeout.Infinite)
    End Sub

    Private Sub TimerElapsed(state As Object)
        Try
            ImportMeetings()
        Catch ex As Exception
            logger.Error("EBMeetings import failed: " & ex.Message, ex)
        End Try
        Try
            SyncLock moLock
                If moTimer IsNot Nothing Then ScheduleNextRun()
            End SyncLock
        Catch ex As Exception
            logger.Error("EBMeetings could not schedule the next import: " & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the meetings of the configured agency and records the run time.
    ''' </summary>
    Private Sub ImportMeetings()
        Dim oConfig As EBConfig = EBConfig.Instance
        If M2Common.Util.Empty(oConfig.Agency) Then Exit Sub

        Dim sUrl As String = oConfig.FormatRequestUrl(oConfig.LookAheadDays.ToString())
        Using oClient As New EBWebClient(oConfig.WebTimeout)
            File.WriteAllText(MeetingsFilePath, oClient.DownloadString(sUrl))
        End Using

        oConfig.LastDateTimeRun = DateTime.Now
        oConfig.Save()
    End Sub

End Module
