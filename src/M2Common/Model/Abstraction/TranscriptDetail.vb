' Maps between wall-clock times and media positions for a transcript whose Lines are sync points,
' each pairing a RealTime with a current and an original media position.
' GetMediaPositionFromTimeEx takes the last line at or before a time, checks the following line
' for a pause, and otherwise adds one media second per real second; CalcStartTimeFromMediaPosition
' maps the other way. SyncMediaPoint applies this to items with a start time. CreateBlank brackets
' a new transcript with two Time lines.
Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
Public Class TranscriptDetail
    Implements ITranscript
    Implements IDataRow

    ''' <summary>
    ''' The start line pins position 0 to RecordingStart, and the end line sits at Decimal.MaxValue
    ''' ten years later, so later times always find a previous sync point.
    ''' </summary>
    Public Shared Function CreateBlank(Meeting As MeetingLookup, RecordingStart As DateTime) As TranscriptDetail
        Dim retVal As New TranscriptDetail
        retVal.ID = 0 'This Is a critical step to tap into the data management in DAL.Base
        retVal.Meeting = Meeting
        Dim oStartLine As New TranscriptLineDetail
        oStartLine.TranscriptlineType = TranscriptLineType.Time
        oStartLine.MediaPosition = Decimal.Zero
        oStartLine.OriginalMediaPosition = 0
        oStartLine.Time = RecordingStart
        Dim oEndLine As New TranscriptLineDetail
        oEndLine.TranscriptlineType = TranscriptLineType.Time
        oEndLine.MediaPosition = Decimal.MaxValue
        oEndLine.OriginalMediaPosition = Decimal.MaxValue
        oEndLine.Time = RecordingStart.AddYears(10)
        retVal.Lines = {oStartLine, oEndLine}

        Return retVal
    End Function

    ''' <summary>
    ''' Takes the last line in array order whose time is not below the fallback DateTime and whose
    ''' position (original when fIsTrimmedVideo is False) is at most iPosition, then adds the
    ''' difference as seconds. For example, a line at position 120 and 10:02:00 with iPosition 125.5
    ''' gives 10:02:05.5.
    ''' </summary>
    Public Function CalcStartTimeFromMediaPosition(iPosition As Decimal, fIsTrimmedVideo As Boolean) As DateTime Implements ITranscript.CalcStartTimeFromMediaPosition
        Dim oLast As ITranscriptLine = _
            Me.Lines _
            .Where(Function(oLine) oLine.RealTime >= New DateTime(864000000000L) _
            AndAlso Util.Ne(oLine.GetMediaPosition(Not fIsTrimmedVideo), 0D) <= iPosition) _
            .LastOrDefault()

        If oLast Is Nothing Then Return New DateTime(864000000000L)
        Dim iDiff As Decimal = iPosition - oLast.GetMediaPosition(Not fIsTrimmedVideo).GetValueOrDefault()
        Return oLast.RealTime.AddSeconds(iDiff)
    End Function
    ''' <summary>
    ''' Drops the line type from the estimate and returns Nothing when there is no estimate.
    ''' </summary>
    Public Function GetMediaPositionFromTime(dTime As DateTime, fUseOriginalTime As Boolean) As Decimal? Implements ITranscript.GetMediaPositionFromTime
        Dim oEstimate As MediaPositionEstimate = GetMediaPositionFromTimeEx(dTime, fUseOriginalTime)
        If oEstimate Is Nothing Then Return Nothing
        Return oEstimate.PositionEstimate
    End Function
    Public Function GetMediaPositionFromTimeEx(ByVal dTime As DateTime, ByVal fUseOriginalTime As Boolean) As MediaPositionEstimate Implements ITranscript.GetMediaPositionFromTimeEx
        Dim oSynchedBefore As ITranscriptLine = GetPreviousSyncedPoint(dTime, fUseOriginalTime)
        ' Nothing here means no line has a position at all, since GetPreviousSyncedPoint falls
        ' back to the first positioned line.
        If oSynchedBefore Is Nothing Then Return Nothing
        Dim eLineType As TranscriptLineType = TranscriptLineType.Unrecognized
        If oSynchedBefore IsNot Nothing Then eLineType = oSynchedBefore.LineType
        Dim oSynchedAfter As ITranscriptLine = GetNextSyncedNonPausePoint(dTime, fUseOriginalTime)
        ' This is the first line in array order positioned beyond the previous sync point; if it
        ' is a pause, dTime falls inside a pause and is not extrapolated.
        Dim oOldpoint As ITranscriptLine = Me.Lines.FirstOrDefault(Function(t) t.GetMediaPosition(fUseOriginalTime).GetValueOrDefault() > oSynchedBefore.GetMediaPosition(fUseOriginalTime).GetValueOrDefault())
        If oOldpoint IsNot Nothing AndAlso oOldpoint IsNot Nothing AndAlso oOldpoint.LineType = TranscriptLineType.Pause Then
            ' Inside a pause, the result jumps to the next non-pause sync point, or stays at the
            ' previous one when none follows.
            If oSynchedAfter IsNot Nothing Then
                Return New MediaPositionEstimate(oSynchedAfter.GetMediaPosition(fUseOriginalTime), TranscriptLineType.Pause)
            Else
                Return New MediaPositionEstimate(oSynchedBefore.GetMediaPosition(fUseOriginalTime), TranscriptLineType.Pause)
            End If
        End If
        Dim oLastPoint As ITranscriptLine = Me.Lines.Last
        ' When the previous point shares the last line's position, that position is returned
        ' unchanged, so seconds are never added to the end marker's Decimal.MaxValue.
        If oSynchedBefore.GetMediaPosition(fUseOriginalTime) = oLastPoint.GetMediaPosition(fUseOriginalTime) Then
            Return New MediaPositionEstimate(oSynchedBefore.GetMediaPosition(fUseOriginalTime), eLineType)
        End If

        Dim oSpan As TimeSpan = dTime - oSynchedBefore.RealTime
        ' For example, a previous point at 10:00:00 and position 30 with dTime 10:00:12.5 gives
        ' 42.5. A negative span comes only from the fallback first line lying after dTime.
        If oSpan.TotalMilliseconds >= 0 Then
            Return New MediaPositionEstimate(oSynchedBefore.GetMediaPosition(fUseOriginalTime) + CDec(oSpan.TotalSeconds), eLineType)
        End If
        Return New MediaPositionEstimate(oSynchedBefore.GetMediaPosition(fUseOriginalTime), eLineType)
    End Function
    ''' <summary>
    ''' Falls back to the last positioned line, which may be a pause, when no later non-pause line
    ''' exists.
    ''' </summary>
    Public Function GetNextSyncedNonPausePoint(ByVal dRealTime As DateTime, ByVal fUseOriginalTime As Boolean) As ITranscriptLine Implements ITranscript.GetNextSyncedNonPausePoint
        Dim oRet As ITranscriptLine = Me.Lines.Where(
            Function(line)
                Return _
                    line.RealTime >= dRealTime AndAlso
                    line.GetMediaPosition(fUseOriginalTime).HasValue AndAlso
                    line.LineType <> TranscriptLineType.Pause
            End Function
        ).FirstOrDefault()
        If oRet Is Nothing Then
            'If still nothing, that means there are no (barring an exact match the asked for real time) real time synchronized 
            'non-pause points left from the desired point.  Therefore, find the last point...
            oRet = Me.Lines.LastOrDefault(
                Function(line)
                    Return line.GetMediaPosition(fUseOriginalTime).HasValue
                End Function)
            'We don't need to worry about pauses as the chance of a one being the last synchronized point 
            'in the transcript is very slim.
        End If
        Return oRet
    End Function
    ''' <summary>
    ''' A time before every sync point maps to the earliest positioned line. Lines without a Time
    ''' read as DateTime's default, so they always count as before.
    ''' </summary>
    Public Function GetPreviousSyncedPoint(ByVal dRealTime As DateTime, ByVal fUseOriginalTime As Boolean) As ITranscriptLine Implements ITranscript.GetPreviousSyncedPoint
        Dim oRet As ITranscriptLine = Me.Lines.Where(
            Function(line)
                Return _
                    line.RealTime <= dRealTime AndAlso
                    line.GetMediaPosition(fUseOriginalTime).HasValue
            End Function
        ).LastOrDefault()
        If oRet Is Nothing Then
            'If still nothing, then there might not be any synchronized point befor the asked for time.
            'In that case, find the first one.
            oRet = Me.Lines.FirstOrDefault(
                Function(line)
                    Return line.GetMediaPosition(fUseOriginalTime).HasValue
                End Function)
        End If
        Return oRet
    End Function

    Public ReadOnly Property MeetingOrEvent As TypedLookup Implements ITranscript.MeetingOrEvent
        Get
            ' Comparing with Nothing tests against the ID's default value. A nonzero meeting ID
            ' wins over the media event, and with neither set the result is ID 0 with the Default
            ' table.
            If Meeting.ID <> Nothing Then
                Return New TypedLookup With {.ID = Meeting.ID, .Type = M2Table.Meeting}
            ElseIf MediaEvent.ID <> Nothing Then
                Return New TypedLookup With {.ID = MediaEvent.ID, .Type = M2Table.MediaEvent}
            Else
                Return New TypedLookup With {.ID = 0, .Type = M2Table.Default}
            End If
        End Get
    End Property

    Public Sub SyncMediaPoint(oMinutesItem As IWithMediaPoint, fUseOriginalTime As Boolean) Implements ITranscript.SyncMediaPoint
        ' MediaPosition is also Nothing when the transcript gives no estimate.
        If oMinutesItem.StartTime.HasValue Then
            oMinutesItem.MediaPosition = Me.GetMediaPositionFromTime(oMinutesItem.StartTime.Value, fUseOriginalTime)
        Else
            oMinutesItem.MediaPosition = Nothing
        End If
    End Sub


    Private ReadOnly Property ITranscript_Updated As Date Implements ITranscript.Updated
        Get
            Return Me.Updated
        End Get
    End Property

    Public Property ID As Integer
    Public Property Meeting As MeetingLookup
    Public Property MediaEvent As MediaEventLookup
    Public Property IsViewable As Boolean
    Public Property Published As Date?
    Public Property Updated As Date
    Public Property UpdatedUser As UserLookup
    ''' <summary>
    ''' Searches pick first or last matches by array index, not by nearest value, so results depend
    ''' on the order of Lines.
    ''' </summary>
    Public Property Lines As TranscriptLineDetail()

    Private ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
        Get
            Return Me.ID
        End Get
    End Property

    Public ReadOnly Property TableType As M2Table Implements IDataRow.TableType
        Get
            Return M2Table.Transcript
        End Get
    End Property
End Class
End Namespace
