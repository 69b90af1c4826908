' Tracks a countdown timer whose times are kept both on the server clock (the Clerk fields) and on
' this machine's own clock (StopTimeLocal). StartTimer, PauseTimer and ResumeTimer move the stop
' times, while the read-only properties and ToString compare DateTime.Now against StopTimeLocal.
' ToDTO and FromDTO carry the Clerk times, the pause state and the settings but not StopTimeLocal,
' so a receiver must call SyncLocalTime after FromDTO before the local checks match the message.
Imports M2Common.Util
Imports EBoardroom.Messages
Imports EBoardroom.Mapping

Namespace Logic

    Public Class EBTimerInfo : Implements ITransferable(Of TimerMessage)
        Private mfActive As Boolean
        Private mfPaused As Boolean
        Private mdPausedTime As DateTime

        Public CurrentTimeClerk As DateTime
        Public StopTimeClerk As DateTime
        ''' <summary>
        ''' Never transferred, and left at its default (year 1) until StartTimer, ResumeTimer or
        ''' SyncLocalTime sets it.
        ''' </summary>
        Private StopTimeLocal As DateTime
        Public Seconds As Integer = 180
        ''' <summary>
        ''' Seconds is the countdown length StartTimer uses; Prompt is how many seconds before the
        ''' stop PromptTimeReached turns True.
        ''' </summary>
        Public Prompt As Integer = 30
        Public AutoStop As Boolean = True

#Region " Transfer "
        Public Function ToDTO() As TimerMessage Implements Mapping.ITransferable(Of Messages.TimerMessage).ToDTO
            Return New TimerMessage() With {
            .Active = Active,
            .CurrentTimeClerk = FixMinDate(CurrentTimeClerk),
            .Paused = Paused,
            .PausedTime = FixMinDate(mdPausedTime),
            .StopTimeClerk = FixMinDate(StopTimeClerk),
            .Seconds = Seconds,
            .Prompt = Prompt,
            .AutoStop = AutoStop
            }
        End Function
        Public Sub FromDTO(message As TimerMessage) Implements Mapping.ITransferable(Of Messages.TimerMessage).FromDTO
            mfActive = message.Active
            CurrentTimeClerk = FixMinDate(message.CurrentTimeClerk)
            mfPaused = message.Paused
            mdPausedTime = FixMinDate(message.PausedTime)
            StopTimeClerk = FixMinDate(message.StopTimeClerk)
            Seconds = message.Seconds
            Prompt = message.Prompt
            AutoStop = message.AutoStop
        End Sub
#End Region

#Region "Properties"
        Private ReadOnly Property PauseTimeLocal As DateTime
            Get
                ' The time left when paused is subtracted from the local stop time, which maps the
                ' pause moment onto the local clock and keeps a paused display frozen.
                Dim secRemaining = StopTimeClerk - mdPausedTime
                Return StopTimeLocal.Subtract(secRemaining)
            End Get
        End Property

        Public ReadOnly Property Active As Boolean
            Get
                Return mfActive
            End Get
        End Property

        Public ReadOnly Property Paused As Boolean
            Get
                Return mfPaused
            End Get

        End Property

        Public ReadOnly Property TimesUp As Boolean
            Get
                If Not mfActive Then Return False
                Return AutoStop AndAlso (DateTime.Now >= StopTimeLocal)
            End Get
        End Property

        Public ReadOnly Property TimerReachedOrPassedZero As Boolean
            Get
                ' Ignores Active and AutoStop; the year check skips a StopTimeLocal still at its
                ' default.
                If (StopTimeLocal.Year > 1) AndAlso (DateTime.Now >= StopTimeLocal) Then
                    Return True
                Else
                    Return False
                End If
            End Get
        End Property
        Public ReadOnly Property PromptTimeReached As Boolean
            Get
                If Not mfActive Then Return False
                If DateTime.Now > StopTimeLocal Then Return False

                ' Example: Prompt 30 and stop 10:03:00 give 10:02:29, so this is True from then
                ' until the stop passes.
                Dim promptTime = StopTimeLocal.AddSeconds(-(Prompt + 1))
                Return DateTime.Now >= promptTime
            End Get
        End Property

#End Region

#Region "Start Stop Pause"
        Public Sub StartTimer()
            mfActive = True
            mfPaused = False
            CurrentTimeClerk = DateTime.Now
            ' Example: Seconds 180 at 10:00:00 puts both stop times at 10:03:00.
            StopTimeClerk = DateTime.Now.AddSeconds(Seconds)
            StopTimeLocal = StopTimeClerk
        End Sub

        Public Sub StopTimer()
            ' Only clears Active; the pause flag and stop times stay as they were.
            mfActive = False
        End Sub

        Public Sub PauseTimer()
            mdPausedTime = DateTime.Now
            mfPaused = True
        End Sub

        Public Sub ResumeTimer()
            ' Adding the time left to now pushes the stop back by the pause length, e.g. 70
            ' seconds left and a resume at 10:05:00 give 10:06:10.
            Dim secRemaining = StopTimeClerk - mdPausedTime

            StopTimeClerk = DateTime.Now + secRemaining
            StopTimeLocal = DateTime.Now + secRemaining

            mfPaused = False
        End Sub
#End Region

        Public Overloads Function ToString(fShortStyle As Boolean) As String
            Dim strOver As String = IifT(Of String)(fShortStyle, "+", " Over")
            If Not Active Then Return ""


            Dim sec As TimeSpan
            ' While paused, the frozen pause moment stands in for now.
            Dim ts = IifT(Of DateTime)(Paused, PauseTimeLocal, DateTime.Now)
            ' if we have reached or passed zeroe, s/be negative
            Dim st As String
            If ts < StopTimeLocal Then
                sec = StopTimeLocal - ts
                st = (sec.Minutes).ToString() & ":" & sec.Seconds.ToString("00")
            Else
                ' With AutoStop the display stops at zero; otherwise 12 seconds over shows 0:12
                ' Over, or 0:12+ in short style.
                If AutoStop Then Return "0:00"

                sec = ts - StopTimeLocal
                st = (sec.Minutes).ToString() & ":" & sec.Seconds.ToString("00") & strOver
            End If

            If Paused And fShortStyle Then
                Return st + " װ"
            ElseIf Paused Then
                Return st + " (paused)"
            Else
                Return st
            End If
        End Function

        ' Compute our local clock stop time, based on server time sent in
        ' CurrentTimeClerk and StopTimeClerk.
        Public Sub SyncLocalTime(fIsServer As Boolean)
            If Active AndAlso StopTimeClerk.Year >= 1900 Then
                If fIsServer Then
                    ' The server's own clock is the reference, so only the current time is
                    ' restamped.
                    CurrentTimeClerk = DateTime.Now
                Else
                    Dim adj = CurrentTimeClerk - DateTime.Now
                    ' Clocks within a second of each other use the server stop time as is.
                    If Math.Abs(adj.TotalSeconds) < 1 Then
                        StopTimeLocal = StopTimeClerk
                    Else
                        ' Otherwise the remaining duration is applied to the local clock: current
                        ' 10:00:00, stop 10:02:00 and local now 10:00:05 give 10:02:05; more than
                        ' 100 hours leaves StopTimeLocal unchanged.
                        Dim ts = StopTimeClerk - CurrentTimeClerk
                        If ts.TotalHours > 100 Then Return
                        Try
                            Dim dt = DateTime.Now
                            StopTimeLocal = dt + ts

                        Catch ex As Exception
                            Throw New Exception("Error Syncing Time: CurrentTimeClerk=" & CurrentTimeClerk.ToString("dd-MM-yyyy hh:mm tt") & "   StopTimeClerk=" & StopTimeClerk.ToString("dd-MM-yyyy hh:mm tt") & " Remaining: " & ts.TotalSeconds, ex)
                        End Try
                    End If
                End If
            End If
        End Sub
    End Class

End Namespace
