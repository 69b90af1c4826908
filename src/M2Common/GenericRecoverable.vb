''' <summary>
''' Wraps a value that can become unusable and rebuilds it on demand. Reading Value calls
''' ResetIfNeeded, which checks the value through the validator and, when the check fails, runs the
''' cleanup callback and then the factory. When a value that had already passed a check fails and a
''' positive reset delay is set, callers get an exception until the delay passes, and the next
''' access after that builds a fresh value. ForceInvalidate makes the next check fail, and Terminate
''' cleans up and makes later rebuilds yield Nothing. All behaviour comes from the constructor's
''' callbacks, and failures go to the reporting callbacks.
''' </summary>
Public Class GenericRecoverable(Of T As Class)

    Public Enum ResetDelayStatus
        NotWaiting
        Waiting
        ReadyToReset
    End Enum

    Private moValue As T
    Private moValidator As Func(Of T, Boolean)
    Private moFactory As Func(Of T)
    Private moCleanup As Action(Of T)
    Private moReportError As Action(Of Exception)
    Private moReportMessage As Action(Of String)

    Private miResetDelayMS As Int32
    ''' <summary>
    ''' 864000000000 ticks is one day after DateTime's minimum, in year 1; ResetDelay treats any
    ''' year up to 1900 as "no delay pending", so this value serves as the cleared state.
    ''' </summary>
    Private mdResetDelayEnd As DateTime = New DateTime(864000000000L)
    Private msName As String
    Private moLock As New Object
    Private mfTerminated As Boolean
    Private mfFirstReset As Boolean = True
    Private mfForceInvalidate As Boolean = False

    Sub New(
        ByVal sName As String,
        ByVal oInitialValue As T,
        ByVal Validator As Func(Of T, Boolean),
        ByVal Factory As Func(Of T),
        ByVal Cleanup As Action(Of T),
        ByVal ReportError As Action(Of Exception),
        ByVal ReportMessage As Action(Of String),
        ByVal iResetDelayMS As Int32)

        msName = sName
        moValue = oInitialValue
        moValidator = Validator
        moFactory = Factory
        moCleanup = Cleanup
        moReportError = ReportError
        moReportMessage = ReportMessage
        miResetDelayMS = iResetDelayMS
    End Sub

    ''' <summary>
    ''' During a reset delay, ResetIfNeeded throws its WAIT exception before this point; the not-set
    ''' exception covers a value that is still Nothing, such as after Terminate.
    ''' </summary>
    Public ReadOnly Property Value As T
        Get
            ResetIfNeeded()
            If moValue Is Nothing Then _
                Throw New RecoverableValueNotSetException(msName)
            Return moValue
        End Get
    End Property

    ''' <summary>
    ''' Skips validation and rebuilding, so it can return Nothing, or an object that has already
    ''' been cleaned up while a reset delay is pending.
    ''' </summary>
    Public ReadOnly Property ValueNoCheck As T
        Get
            Return moValue
        End Get
    End Property

    Private ReadOnly Property ResetDelay As ResetDelayStatus
        Get
            If mdResetDelayEnd.Year <= 1900 Then
                Return ResetDelayStatus.NotWaiting
            ElseIf Date.Now < mdResetDelayEnd Then
                Return ResetDelayStatus.Waiting
            Else
                Return ResetDelayStatus.ReadyToReset
            End If
        End Get
    End Property

    ''' <summary>
    ''' The checks run in order: forced invalidation, then Nothing, then the validator. A validator
    ''' exception is reported and counts as invalid, and the "is invalid" message is suppressed
    ''' until the first check has finished.
    ''' </summary>
    Public ReadOnly Property IsValid As Boolean
        Get
            Try
                If mfForceInvalidate = True Then
                    Return False
                End If

                If moValue Is Nothing Then
                    Return False
                End If

                If moValidator(moValue) = False Then
                    If mfFirstReset = False Then
                        moReportMessage(msName & " is invalid")
                    End If

                    Return False
                End If

                Return True
            Catch ex As Exception
                moReportError(New Exception("Unable to validate " & msName, ex))
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Once terminated, this returns Nothing without calling the factory. A factory exception is
    ''' reported and rethrown, so the caller keeps the previous value.
    ''' </summary>
    Private Function Reset() As T
        Try
            If mfTerminated Then _
                Return Nothing

            mfForceInvalidate = False
            If mfFirstReset = True Then
                moReportMessage("Initializing " & msName)
            Else
                moReportMessage("Resetting " & msName)
            End If

            Return moFactory()
        Catch ex As Exception
            moReportError(New Exception("Unable to create " & msName, ex))
            Throw ex
        End Try
    End Function

    Public Sub ForceInvalidate()
        mfForceInvalidate = True
    End Sub

    ''' <summary>
    ''' SyncLock is re-entrant on the same thread, so the nested lock in Cleanup does not block
    ''' here.
    ''' </summary>
    Public Sub Terminate()
        SyncLock moLock
            Try
                mfTerminated = True

                Cleanup()
            Catch ex As Exception
                moReportError(New Exception("Error terminating " & msName, ex))
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' The value is not cleared after cleanup; the field keeps the cleaned-up object until a
    ''' rebuild replaces it.
    ''' </summary>
    Public Sub Cleanup()
        SyncLock moLock
            Try
                If moValue Is Nothing Then Return

                If mfFirstReset = False Then _
                    moReportMessage("Performing cleanup on " & msName)

                moCleanup(moValue)
            Catch ex As Exception
                moReportError(New Exception("Unable to cleanup " & msName, ex))
            End Try
        End SyncLock
    End Sub

    Public Sub ResetIfNeeded()
        SyncLock moLock
            Try
                Select Case ResetDelay
                    Case ResetDelayStatus.Waiting
                        Throw New Exception("WAIT - Waiting until " & mdResetDelayEnd.ToString("hh:mm:ss tt") & " to reset " & msName)
                    ' The delay has expired; cleanup already ran when the delay started, so only
                    ' the factory is called here.
                    Case ResetDelayStatus.ReadyToReset
                        mdResetDelayEnd = New DateTime(864000000000L)
                        moValue = Reset()
                    Case Else
                        ' A passing check also ends the first-run phase, so later failures are
                        ' reported as errors.
                        If IsValid Then
                            mfFirstReset = False
                            Return
                        End If

                        If mfFirstReset = False Then _
                            moReportError(New Exception(msName & " is invalid, restarting."))

                        If moValue Is Nothing = False Then _
                            Cleanup()

                        ' Example: with iResetDelayMS = 5000, a value that passed before and now
                        ' fails is cleaned up and kept. Calls in the next 5 seconds throw WAIT,
                        ' and the first call after that builds a new value. On the first run, with
                        ' no value, or with a delay of zero, the value is rebuilt immediately.
                        If mfFirstReset = False AndAlso moValue Is Nothing = False AndAlso miResetDelayMS > 0 Then
                            mdResetDelayEnd = Date.Now.AddMilliseconds(miResetDelayMS)
                        Else
                            moValue = Reset()
                        End If

                        mfFirstReset = False
                End Select
            Catch ex As Exception
                Throw ex
            End Try
        End SyncLock
    End Sub

End Class

''' <summary>
''' Raised by Value when no usable value exists after the reset check.
''' </summary>
Public Class RecoverableValueNotSetException
    Inherits Exception

    Public Sub New(ByVal sRecoverableName As String)
        MyBase.New("Recoverable item " & sRecoverableName & " is either not initialized or is currently recovering.")
    End Sub
End Class
