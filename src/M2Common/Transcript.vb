''' <summary>
''' Wraps a transcript row and converts between wall-clock times and media positions using the
''' transcript's lines, which carry a real time and, once synced, a media position in original or
''' trimmed form. Related data (minutes ID, media, time-ordered lines, minutes items) is pulled
''' lazily from the DataPool and cached on the instance. SyncMediaPoints sets each minutes item's
''' MediaPosition from its Start time through GetMediaPositionFromTime, which works forward from the
''' nearest earlier synced line. SyncG3MediaPoints does the same with explicit clock offsets and a
''' bracketing search in FindTimeInTranscriptLines, and CalcStartTimeFromMediaPosition maps a
''' position back to a time.
''' </summary>
Public Class Transcript
    Inherits EnhancedDataSet
    Private moPrimaryRow As M2Common.LiteModel.TranscriptRow = Nothing
    ''' <summary>
    ''' 0 means not looked up yet, so a minutes ID that really is 0 would be fetched again on every
    ''' read.
    ''' </summary>
    Private miMinutesID As Long = 0
    Private moMedia As Media

#Region " Convenience "

    Public Sub New(ByVal oPool As M2Common.DataPool, ByVal oRow As M2Common.LiteModel.TranscriptRow)
        MyBase.New(oRow, oPool)
    End Sub

    Public ReadOnly Property TranscriptRow As M2Common.LiteModel.TranscriptRow
        Get
            If moPrimaryRow Is Nothing Then
                moPrimaryRow = PrimaryRow
            End If

            Return moPrimaryRow
        End Get
    End Property

    Public ReadOnly Property MinutesID As Long
        Get
            If miMinutesID = 0 Then
                ' Finds the minutes of the transcript's own meeting; NeverNull is passed to
                ' Util.NullCheck, which governs what happens when no minutes row exists.
                miMinutesID = Util.NullCheck(Data.GetRow(Of M2Common.LiteModel.MinutesRow)(Function(ByVal m As M2Common.LiteModel.MinutesRow) m.MeetingID = Me.TranscriptRow.MeetingID), M2Common.NullOption.NeverNull).MinutesID
            End If
            Return miMinutesID
        End Get
    End Property

    Public ReadOnly Property Media As Media
        Get
            If moMedia Is Nothing Then
                ' Media is matched by the transcript's MeetingID and cached after the first read.
                moMedia = New Media(Data, Util.NullCheck(Data.GetRow(Of M2Common.LiteModel.MediaRow)(Function(m) m.MeetingID = TranscriptRow.MeetingID), NullOption.NeverNull))
            End If
            Return moMedia
        End Get
    End Property

    Private moLines As List(Of TranscriptLineEx)
    Public ReadOnly Property TranscriptLines As IEnumerable(Of TranscriptLineEx)
        Get
            If moLines Is Nothing Then
                ' Lines are ordered by RealTime; GetPreviousSyncedPoint,
                ' GetNextSyncedNonPausePoint and CalcStartTimeFromMediaPosition rely on this order
                ' when they take the first or last match.
                Dim ienumLines = Data.GetRows(Of M2Common.LiteModel.TranscriptLineRow)(Function(line) line.TranscriptID = TranscriptRow.TranscriptID) _
                                     .Select(Function(line) New TranscriptLineEx(Data, line)) _
                                     .OrderBy(Function(line) line.RealTime)

                ' Cached as a list, so lines added to the pool after the first read are not seen
                ' by this instance.
                moLines = ienumLines.ToList
            End If

            Return moLines
        End Get
    End Property

    Private moMinutesItems As IEnumerable(Of M2Common.LiteModel.MinutesItemRow) = Nothing

    Public ReadOnly Property MinutesItems As IEnumerable(Of M2Common.LiteModel.MinutesItemRow)
        Get
            If moMinutesItems Is Nothing Then
                ' Depends on MinutesID, so it needs a minutes row for the transcript's meeting.
                moMinutesItems = Data.GetRows(Of M2Common.LiteModel.MinutesItemRow)(Function(ByVal m As M2Common.LiteModel.MinutesItemRow) m.MinutesID = Me.MinutesID)
            End If
            Return moMinutesItems
        End Get
    End Property

#End Region

    Public Sub SyncMediaPoints(ByVal fUseTrimmedTimes As Boolean)
        For Each minutesItem As M2Common.LiteModel.MinutesItemRow In Me.MinutesItems
            ' The flag is negated because the callee takes "use original time" rather than "use
            ' trimmed time".
            SyncMediaPoint(minutesItem, Not fUseTrimmedTimes) ' If user doesn't want trimmed times, then they want original times.
        Next
    End Sub

    Public Sub SyncG3MediaPoints(useTrimmedTimes As Boolean,
                                transcript As Transcript,
                                mtgCreated As Date,
                                timeStampStart As Date,
                                timeStampStartDelta As Integer,
                                encoderStartDelta As Integer,
                                mtgEvtStart As Date)

        ' Works on the transcript passed in, not on Me, including its lines and minutes items.
        Dim lLines As List(Of TranscriptLineEx) = transcript.TranscriptLines.ToList

        Try
            If lLines.Count >= 0 Then
                ' Sorts by TranscriptLineID ascending, so lst follows ID order rather than the
                ' RealTime order of TranscriptLines, and FindTimeInTranscriptLines searches in
                ' this ID order.
                lLines.Sort(Function(e1, e2) If(e1.TranscriptLineRow.TranscriptLineID = e2.TranscriptLineRow.TranscriptLineID, 0, If(e1.TranscriptLineRow.TranscriptLineID < e2.TranscriptLineRow.TranscriptLineID, -1, 1)))
                Dim lst As TranscriptLineEx() = lLines.ToArray

                '-- G3 Diff From original movement method
                Dim encoderDeltaMilli = 0
                Dim timeStampDeltaMilli = 0
                ' Absolute gap between the two start deltas; example: 1500 and 400 give 1100, so
                ' timeStampMtgCreated becomes timeStampStart moved 1100 ms earlier.
                Dim encOffset As Integer = Math.Abs(timeStampStartDelta - encoderStartDelta)

                Dim timeStampMtgCreated = timeStampStart.AddMilliseconds(0 - encOffset)

                ' Signed milliseconds from timeStampMtgCreated to the event start plus its
                ' timestamp delta; it is added to every item's Start below.
                timeStampDeltaMilli = GetTimeAdjustmentDelta(mtgEvtStart.AddMilliseconds(timeStampStartDelta), timeStampMtgCreated) 'G2
                ' Signed offset for the encoder clock; it is added to every line's Time during the
                ' bracketing search.
                encoderDeltaMilli = GetTimeAdjustmentDelta(mtgEvtStart.AddMilliseconds(encoderStartDelta), mtgCreated) 'G2
                ' Absolute gap between the two shifted creation times, added to each computed
                ' duration in the interpolation branch.
                Dim mtgAdjFromNow = TimeSpan.FromMilliseconds(Math.Abs(CInt(GetTimeAdjustmentDelta(mtgCreated.AddMilliseconds(encoderDeltaMilli), timeStampMtgCreated.AddMilliseconds(timeStampDeltaMilli)))))

                Dim length As Integer = lst.Count
                Dim deltaEffectStartTime As Date = lst(0).TranscriptLineRow.Time.Value.AddMilliseconds(encoderDeltaMilli)
                Dim deltaEffectEndTime As Date = lst(length - 1).TranscriptLineRow.Time.Value.AddMilliseconds(encoderDeltaMilli)

                Dim iMediaPos As Decimal = Nothing

                Dim dItemDateTime As Date
                Dim tupleResult As Tuple(Of TranscriptLineEx, TranscriptLineEx)

                For Index As Integer = 0 To transcript.MinutesItems.Count - 1
                    Dim minutesItem As M2Common.LiteModel.MinutesItemRow = transcript.MinutesItems(Index)
                    If minutesItem IsNot Nothing Then
                        If minutesItem.Start IsNot Nothing Then
                            ' Shifts the item's start time by the timestamp offset so it can be
                            ' compared with the shifted line times.
                            dItemDateTime = minutesItem.Start.Value.AddMilliseconds(timeStampDeltaMilli)

                            ' Item1 is the last line whose shifted Time is at or before the item,
                            ' Item2 the first line whose shifted Time is after it.
                            tupleResult = transcript.FindTimeInTranscriptLines(lst, dItemDateTime, encoderDeltaMilli)

                            If (Not tupleResult.Item1 Is Nothing AndAlso Not tupleResult.Item2 Is Nothing) Then

                                ' An item falling between a Time line and the Pause line that
                                ' follows takes the pause's media position unchanged.
                                If tupleResult.Item1.TranscriptLineRow.TranscriptLineTypeID = TranscriptLineType.Time AndAlso tupleResult.Item2.TranscriptLineRow.TranscriptLineTypeID = TranscriptLineType.Pause Then
                                    iMediaPos = tupleResult.Item2.GetMediaPosition(Not useTrimmedTimes)
                                Else
                                    Dim iDelta As Decimal
                                    ' Otherwise the position is the elapsed time since the
                                    ' adjusted creation time plus mtgAdjFromNow, re-based on the
                                    ' preceding line. Example: 120 s + 2 s = 122; preceding
                                    ' original position 100 gives delta 22; if that line's chosen
                                    ' position is 90, the result is 90 + 22 + 0.5 = 112.5.
                                    Dim duration = dItemDateTime - timeStampMtgCreated.AddMilliseconds(timeStampDeltaMilli)

                                    duration = duration.Add(mtgAdjFromNow)
                                    iMediaPos = CDec(duration.TotalSeconds)
                                    iDelta = iMediaPos - tupleResult.Item1.TranscriptLineRow.OriginalMediaPosition.Value
                                    iMediaPos = tupleResult.Item1.GetMediaPosition(Not useTrimmedTimes) + iDelta
                                    iMediaPos += 0.5D
                                End If

                            ElseIf tupleResult.Item1 Is Nothing Then
                                ' Item lies before every line, so it points to the start of the
                                ' media.
                                iMediaPos = 0
                            ElseIf tupleResult.Item2 Is Nothing Then
                                ' Item lies after every line, so it takes the last line's position
                                ' in ID order.
                                iMediaPos = lst(lst.Count - 1).GetMediaPosition(Not useTrimmedTimes)
                            End If

                            minutesItem.MediaPosition = iMediaPos
                        End If
                    End If
                Next
            End If

        Catch ex As Exception
            ' Bare Throw rethrows with the original stack trace.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns ToTime minus FromTime in signed milliseconds, compared in UTC; example: 10:00:05
    ''' against 10:00:02 gives 3000, and swapping the two gives -3000.
    ''' </summary>
    Private Function GetTimeAdjustmentDelta(ToTime As Date, FromTime As Date) As Long

        Dim Delta As Long = 0
        Dim timeOffset As TimeSpan

        If ToTime.ToUniversalTime > FromTime.ToUniversalTime Then
            ' Get amount to move media pointers behind.
            Delta = (ToTime.ToUniversalTime - FromTime.ToUniversalTime).TotalMilliseconds

        Else
            ' Get amount to move media pointers ahead.
            timeOffset = (FromTime.ToUniversalTime - ToTime.ToUniversalTime)
            Delta = -timeOffset.TotalMilliseconds

        End If

        Return Delta
    End Function

    Private Function GetPreviousSyncedPoint(ByVal dRealTime As Date, ByVal fUseOriginalTime As Boolean) As TranscriptLineEx
        ' Latest line, by RealTime, at or before the time that has a position in the chosen mode.
        Dim foundLine As TranscriptLineEx = (From line In Me.TranscriptLines
                                             Where line.RealTime <= dRealTime AndAlso Not line.GetMediaPosition(fUseOriginalTime) Is Nothing).LastOrDefault

        If foundLine Is Nothing Then
            ' If the time is before every synced line, falls back to the earliest synced line.
            foundLine = (From line In TranscriptLines
                         Where Not line.GetMediaPosition(fUseOriginalTime) Is Nothing).FirstOrDefault
        End If

        Return foundLine
    End Function

    ''' <summary>
    ''' Pause lines are skipped only in the first search. The fallback returns the last positioned
    ''' line, which can be a pause.
    ''' </summary>
    Private Function GetNextSyncedNonPausePoint(ByVal dRealTime As Date, ByVal fUseOriginalTime As Boolean) As TranscriptLineEx
        ' Earliest non-pause line at or after the time that has a position in the chosen mode.
        Dim foundLine As TranscriptLineEx = (From line In Me.TranscriptLines
                                             Where line.RealTime >= dRealTime AndAlso Not line.GetMediaPosition(fUseOriginalTime) Is Nothing AndAlso Not line.TranscriptLineRow.TranscriptLineTypeID = TranscriptLineType.Pause).FirstOrDefault

        If foundLine Is Nothing Then
            foundLine = (From line In TranscriptLines
                         Where Not line.GetMediaPosition(fUseOriginalTime) Is Nothing).LastOrDefault
        End If

        Return foundLine
    End Function

    Private Sub SyncMediaPoint(ByVal oMinutesItem As M2Common.LiteModel.MinutesItemRow, ByVal fUseOriginalTime As Boolean)
        ' Items without a start time get their position cleared rather than left stale.
        If Not oMinutesItem.Start Is Nothing Then
            oMinutesItem.MediaPosition = GetMediaPositionFromTime(oMinutesItem.Start, fUseOriginalTime)
        Else
            ' Only writes when a position is set, so rows already null are not touched.
            If Not oMinutesItem.IsMediaPositionNull Then
                oMinutesItem.MediaPosition = Nothing
            End If
        End If
    End Sub

    Public Function GetMediaPositionFromTime(ByVal dTime As Date, ByVal fUseOriginalTime As Boolean) As Decimal?
        Dim MediaPosEstimate As MediaPositionEstimate = GetMediaPositionFromTimeEx(dTime, fUseOriginalTime)
        ' Nothing means the transcript has no line with a position in the chosen mode.
        If MediaPosEstimate Is Nothing Then
            Return Nothing
        Else
            Return MediaPosEstimate.PositionEstimate
        End If
    End Function

    Public Function GetMediaPositionFromTimeEx(ByVal dTime As Date, ByVal fUseOriginalTime As Boolean) As MediaPositionEstimate
        Dim oPreviousSyncedLine As TranscriptLineEx = GetPreviousSyncedPoint(dTime, fUseOriginalTime)
        ' No synced line at all, so no estimate can be made.
        If oPreviousSyncedLine Is Nothing OrElse oPreviousSyncedLine.TranscriptLineRow Is Nothing Then
            Return Nothing
        End If
        Dim transLineType = CType(oPreviousSyncedLine.TranscriptLineRow.TranscriptLineTypeID, TranscriptLineType)

        Dim oNextSyncedNonPauseLine As TranscriptLineEx = GetNextSyncedNonPausePoint(dTime, fUseOriginalTime)
        ' First line, by RealTime, whose position is past the previous synced line's; lines with
        ' no position never match.
        Dim firstPause As TranscriptLineEx = (From t In TranscriptLines
                                              Where t.GetMediaPosition(fUseOriginalTime) > oPreviousSyncedLine.GetMediaPosition(fUseOriginalTime)).FirstOrDefault

        ' If that next positioned line is a pause, the time is inside a pause, so the estimate
        ' jumps to the next non-pause synced line.
        If Not firstPause Is Nothing AndAlso Not firstPause.TranscriptLineRow Is Nothing AndAlso firstPause.TranscriptLineRow.TranscriptLineTypeID = TranscriptLineType.Pause AndAlso Not oNextSyncedNonPauseLine Is Nothing Then
            Return New MediaPositionEstimate(oNextSyncedNonPauseLine.GetMediaPosition(fUseOriginalTime), TranscriptLineType.Pause)
        ElseIf Not firstPause Is Nothing AndAlso Not firstPause.TranscriptLineRow Is Nothing AndAlso firstPause.TranscriptLineRow.TranscriptLineTypeID = TranscriptLineType.Pause AndAlso oNextSyncedNonPauseLine Is Nothing Then
            Return New MediaPositionEstimate(oPreviousSyncedLine.GetMediaPosition(fUseOriginalTime), TranscriptLineType.Pause)
        Else
            ' Check if the previous synced point is the last point in the transcript.
            ' If this point is the last point in the transcript then there is a danger that the transcript may continue to be extended,
            ' so the media position should be this last known value.
            If oPreviousSyncedLine.GetMediaPosition(fUseOriginalTime) = TranscriptLines.Last.GetMediaPosition(fUseOriginalTime) Then
                ' Return the last known value.
                Return New MediaPositionEstimate(oPreviousSyncedLine.GetMediaPosition(fUseOriginalTime), transLineType)
            End If

            ' Calculate the amount of time since this point...
            Dim duration As TimeSpan = (dTime - oPreviousSyncedLine.RealTime)

            ' Negative only when the fallback picked a line later than dTime, i.e. dTime is before
            ' the first synced line; the position is then held at that line. Example: a line at
            ' 10:00:00 with position 30 and dTime 10:00:12 gives 42.
            If duration.TotalMilliseconds >= 0 Then
                ' Increment the media position by the length of time since this point.
                Return New MediaPositionEstimate(oPreviousSyncedLine.GetMediaPosition(fUseOriginalTime) + duration.TotalSeconds, transLineType)
            Else
                Return New MediaPositionEstimate(oPreviousSyncedLine.GetMediaPosition(fUseOriginalTime), transLineType)
            End If

        End If
    End Function

    ''' <summary>
    ''' The parameter hides the TranscriptLines property, so the search runs on the array passed in,
    ''' in that array's order.
    ''' </summary>
    Public Function FindTimeInTranscriptLines(ByVal TranscriptLines As TranscriptLineEx(), ByVal itemTime As Date, ByVal delta As Integer) As Tuple(Of TranscriptLineEx, TranscriptLineEx)

        'Check for first and last Transcript Line TIME
        Dim NearestTimeBefore = (From tl In TranscriptLines.ToArray
                                 Where tl.TranscriptLineRow.Time.Value.AddMilliseconds(delta) <= itemTime).LastOrDefault

        Dim NearestTimeAfter = (From tl In TranscriptLines.ToArray
                                Where tl.TranscriptLineRow.Time.Value.AddMilliseconds(delta) > itemTime).FirstOrDefault

        Dim tupleResult As New Tuple(Of TranscriptLineEx, TranscriptLineEx)(NearestTimeBefore, NearestTimeAfter)
        Return tupleResult
    End Function

    Public Function CalcStartTimeFromMediaPosition(ByVal iPosition As Decimal, ByVal fIsTrimmedVideo As Boolean) As Date
        ' Skips lines whose RealTime is earlier than #1/2/0001#, then takes the last line in
        ' RealTime order whose position is at or before iPosition.
        Dim oPositiveTimeLine As TranscriptLineEx = (From oLine In TranscriptLines
                                                     Where oLine.RealTime >= #1/2/0001# AndAlso oLine.GetMediaPosition(Not fIsTrimmedVideo) <= iPosition).LastOrDefault

        If oPositiveTimeLine Is Nothing Then
            ' #1/2/0001# is returned when no line qualifies, and callers must test for it.
            Return #1/2/0001#
        Else
            Dim iVideoSeconds As Decimal = iPosition - oPositiveTimeLine.GetMediaPosition(Not fIsTrimmedVideo)
            ' Example: a matching line at position 40 and iPosition 55 gives that line's RealTime
            ' plus 15 seconds.
            Return oPositiveTimeLine.RealTime.AddSeconds(iVideoSeconds)
        End If
    End Function

End Class
