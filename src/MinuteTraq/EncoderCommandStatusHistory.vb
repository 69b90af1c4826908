''' <summary>
''' Records when a start command was sent and when the encoder status first became Starting and then
''' Recording or Paused, and estimates from these when recording really began. AreValuesValid
''' requires the stamps to be set and strictly increasing, and until it holds, the range check
''' returns False and the estimate returns Nothing. Clear empties all three for the next cycle.
''' </summary>
Friend Class EncoderCommandStatusHistory

    Private _startCommandSent As DateTime? = Nothing
    Private _statusChangedToStarting As DateTime? = Nothing
    Private _statusChangedToRecordingOrPaused As DateTime? = Nothing

    ''' <summary>
    ''' Overwrites on every call, so the latest send counts, whereas the two status stamps keep
    ''' their first time.
    ''' </summary>
    Public Sub SetStartCommandSent()
        _startCommandSent = DateTime.Now
    End Sub

    Public Sub SetStatusChangedToStartingIfNotNull()
        If Not _statusChangedToStarting.HasValue Then
            _statusChangedToStarting = DateTime.Now
        End If
    End Sub

    Public Sub SetStatusChangedToRecordingOrPausedIfNotNull()
        If Not _statusChangedToRecordingOrPaused.HasValue Then
            _statusChangedToRecordingOrPaused = DateTime.Now
        End If
    End Sub

    Public ReadOnly Property AreValuesValid As Boolean
        Get
            Dim areValuesValid_ As Boolean = False
            If _startCommandSent.HasValue AndAlso _statusChangedToRecordingOrPaused.HasValue Then
                ' The Starting stamp is optional, but when set it must fall strictly between the
                ' other two.
                If _statusChangedToStarting.HasValue Then
                    areValuesValid_ = _startCommandSent.Value < _statusChangedToStarting.Value And _statusChangedToStarting.Value < _statusChangedToRecordingOrPaused.Value
                Else
                    areValuesValid_ = _startCommandSent.Value < _statusChangedToRecordingOrPaused.Value
                End If
            End If
            Return areValuesValid_
        End Get
    End Property

    Public Function TimeIsInExpectedRange(time As DateTime) As Boolean
        Dim timeIsInExpectedRange_ As Boolean = False
        If AreValuesValid Then
            ' Strict comparisons, so a time equal to either endpoint is outside the range.
            timeIsInExpectedRange_ = time > _startCommandSent.Value And time < _statusChangedToRecordingOrPaused.Value
        End If
        Return timeIsInExpectedRange_
    End Function

    Public Function EstimateEncoderRecordingStartTime() As DateTime?
        Dim estimatedEncoderRecordingStartTime_ As DateTime? = Nothing
        If AreValuesValid Then
            Dim milliseconds As Double
            ' The estimate is the midpoint of the last interval, e.g. Starting 10:00:00.000 and
            ' Recording 10:00:01.000 give 500 ms, so 10:00:00.500.
            If _statusChangedToStarting.HasValue Then
                milliseconds = (_statusChangedToRecordingOrPaused.Value - _statusChangedToStarting.Value).TotalMilliseconds / 2
            Else
                milliseconds = (_statusChangedToRecordingOrPaused.Value - _startCommandSent.Value).TotalMilliseconds / 2
            End If
            estimatedEncoderRecordingStartTime_ = _statusChangedToRecordingOrPaused.Value.AddMilliseconds(-milliseconds)
        End If
        Return estimatedEncoderRecordingStartTime_
    End Function

    Public Sub Clear()
        _startCommandSent = Nothing
        _statusChangedToStarting = Nothing
        _statusChangedToRecordingOrPaused = Nothing
    End Sub

End Class
