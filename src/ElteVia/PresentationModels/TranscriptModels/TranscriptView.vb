' Converts between wall-clock times and media positions, using as sync points the transcript lines
' that have a media position. Every search walks Lines in array order, so the results assume the
' lines are ordered by time and position. A flag picks OriginalMediaPosition or MediaPosition on
' each line, and CalcStartTimeFromMediaPosition passes the negation of its trimmed-video flag as
' that choice. GetMediaPositionFromTimeEx finds the synced line at or before the time, then either
' snaps to a position or projects forward by the elapsed seconds.
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.Enums
Imports M2Common
Imports ElteVia.PresentationModels.MediaModels
Imports MinuteTraqMisc
Namespace PresentationModels.TranscriptModels
Public Class TranscriptView
    Implements IWithIDLong

    Public Sub New()
    End Sub

    Public Property ID As Long Implements IWithIDLong.ID
    Public Property MeetingOrEvent As TypedLookup
    Public Property Lines As TranscriptLineView()
    Public Property Updated As Date
    Public Property Published As Date

    Public Function CalcStartTimeFromMediaPosition(ByVal iPosition As Decimal, fIsTrimmedVideo As Boolean) As Date
        ' Picks the last line whose RealTime is not before #1/2/0001# and whose position, passed
        ' through Util.Ne with 0D, is at or before iPosition.
        Dim oPriorLine As TranscriptLineView = Lines.LastOrDefault(Function(oLine) oLine.RealTime >= #1/2/0001# AndAlso Util.Ne(oLine.GetMediaPosition(Not fIsTrimmedVideo), 0D) <= iPosition)
        If (oPriorLine Is Nothing) Then Return #1/2/0001# ' if no lines found, then the transcript starts at time 0

        Dim iDeltaFromPriorLine As Decimal = iPosition - oPriorLine.GetMediaPosition(Not fIsTrimmedVideo).GetValueOrDefault
        ' Projects forward from that line: a line at position 100 with RealTime 10:00:00 and an
        ' iPosition of 130.5 gives 10:00:30.5.
        Return oPriorLine.RealTime.AddSeconds(iDeltaFromPriorLine)
    End Function

    Public Function GetMediaPositionFromTime(dTime As Date, fUseOriginalTime As Boolean) As Decimal?
        Dim oPos As PresentationModels.MediaModels.MediaPositionEstimate = GetMediaPositionFromTimeEx(dTime, fUseOriginalTime)
        If oPos Is Nothing Then Return Nothing
        Return oPos.PositionEstimate
    End Function

    Public Function GetMediaPositionFromTimeEx(dTime As Date, fUseOriginalTime As Boolean) As PresentationModels.MediaModels.MediaPositionEstimate
        Dim oPoint As TranscriptLineView = GetPreviousSyncedPoint(dTime, fUseOriginalTime)
        If oPoint Is Nothing Then Return Nothing

        Dim eType = M2Common.TranscriptLineType.Unrecognized
        If Not oPoint Is Nothing Then eType = oPoint.LineType

        Dim oNextPoint As TranscriptLineView = GetNextSyncedNonPausePoint(dTime, fUseOriginalTime)

        ' Takes the first line in array order whose position is strictly greater than the sync
        ' point's; a missing position counts as 0.
        Dim oNextLine As TranscriptLineView = Lines.FirstOrDefault(Function(t) t.GetMediaPosition(fUseOriginalTime).GetValueOrDefault() > oPoint.GetMediaPosition(fUseOriginalTime).GetValueOrDefault())

        If oNextLine IsNot Nothing AndAlso oNextLine IsNot Nothing AndAlso oNextLine.LineType = M2Common.TranscriptLineType.Pause Then
            'If transcript point is allowed for pauses anyway (trim sounds set "split intermediate transcript points during long pauses" then use that time point
            If oNextPoint IsNot Nothing Then
                ' Inside a pause the estimate is tagged Pause and snaps to the next synced
                ' non-pause line, or to the sync point when there is none.
                Return New PresentationModels.MediaModels.MediaPositionEstimate(oNextPoint.GetMediaPosition(fUseOriginalTime), M2Common.TranscriptLineType.Pause)
            Else
                Return New PresentationModels.MediaModels.MediaPositionEstimate(oPoint.GetMediaPosition(fUseOriginalTime), M2Common.TranscriptLineType.Pause)
            End If
        End If
        'app can not tell if it is within a pause... if on last line, return the last line, otherwise project a position forward from the point
        If oPoint.GetMediaPosition(fUseOriginalTime) = Lines.Last.GetMediaPosition(fUseOriginalTime) Then
            Return New PresentationModels.MediaModels.MediaPositionEstimate(oPoint.GetMediaPosition(fUseOriginalTime), eType)
        End If

        Dim dTimeDiff As TimeSpan = dTime - oPoint.RealTime
        ' A negative gap arises when GetPreviousSyncedPoint fell back to a line after dTime; the
        ' position is then not projected backward.
        If dTimeDiff.TotalMilliseconds < 0 Then
            Return New PresentationModels.MediaModels.MediaPositionEstimate(oPoint.GetMediaPosition(fUseOriginalTime), eType)
        End If

        ' For example, a sync point at position 60 with RealTime 10:00:00 and a dTime of 10:00:05
        ' gives 65.
        Dim iPos As Decimal? = oPoint.GetMediaPosition(fUseOriginalTime) + CDec(dTimeDiff.TotalSeconds)
        Return New PresentationModels.MediaModels.MediaPositionEstimate(iPos, eType)
    End Function

    Public Function GetNextSyncedNonPausePoint(dRealTime As Date, fUseOriginalTime As Boolean) As TranscriptLineView
        Dim oPoint As TranscriptLineView = Lines.Where(Function(line) line.RealTime >= dRealTime AndAlso line.GetMediaPosition(fUseOriginalTime) IsNot Nothing AndAlso line.LineType <> M2Common.TranscriptLineType.Pause).FirstOrDefault
            ' Falls back to the first synced line overall, which may be a pause or may lie before
            ' dRealTime.
            If oPoint Is Nothing Then
                oPoint = Lines.FirstOrDefault(Function(line) line.GetMediaPosition(fUseOriginalTime) IsNot Nothing)
            End If

        Return oPoint
    End Function
    Public Function GetPreviousSyncedPoint(dRealTime As Date, fUseOriginalTime As Boolean) As TranscriptLineView

        Dim oPoint As TranscriptLineView = Lines.Where(Function(line) line.RealTime <= dRealTime AndAlso line.GetMediaPosition(fUseOriginalTime) IsNot Nothing).LastOrDefault
        ' When no synced line is at or before dRealTime, the first synced line is used instead,
        ' and it lies after that time.
        If oPoint Is Nothing Then
            oPoint = Lines.FirstOrDefault(Function(line) line.GetMediaPosition(fUseOriginalTime) IsNot Nothing)
        End If

        Return oPoint
    End Function
End Class

Public Class TranscriptLineView
    Public Property LineType As M2Common.TranscriptLineType
    Public Property RealTime As Date
    Public Property MediaPosition As Decimal?
    Public Property OriginalMediaPosition As Decimal?
    Public Property Text As String
    ''' <summary>
    ''' True selects OriginalMediaPosition and False the current MediaPosition; either may be
    ''' Nothing for an unsynced line.
    ''' </summary>
    Public Function GetMediaPosition(fGetOriginal As Boolean) As Decimal?
        If fGetOriginal Then Return OriginalMediaPosition
        Return MediaPosition
    End Function
    Public Sub New()
    End Sub
End Class
End Namespace
