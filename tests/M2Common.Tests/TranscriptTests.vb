' Builds transcripts from LiteModel rows placed in a DataPool, with every line time counted in
' seconds from T0, and checks conversion between meeting times and media positions as well as the
' G3 sync. NewLine sets the time, the current position and the original position separately, so a
' test can leave the original empty. NewTranscript adds the lines to the pool before the
' Transcript is built from it.
Imports NUnit.Framework
Imports M2Common

''' <summary>
''' Transcript: media positions from meeting times and back, and the G3 sync of minutes items.
''' </summary>
<TestFixture>
Public Class TranscriptTests

    Private Shared ReadOnly T0 As Date = #3/5/2014 10:00:00 AM#

    <Test>
    Public Sub G3SyncFailureReachesTheCaller()
        Dim oPool As New DataPool
        oPool.Add(New LiteModel.MinutesRow With {.MinutesID = 1, .MeetingID = 1})
        ' The minutes item starts 5 s after T0, inside the span of the lines, while the first line
        ' has no original position.
        oPool.Add(New LiteModel.MinutesItemRow With {.MinutesItemID = 1, .MinutesID = 1, .Start = T0.AddSeconds(5)})
        Dim oTranscript As Transcript = NewTranscript(oPool, NewLine(1, TranscriptLineType.Time, 0, 0, Nothing), NewLine(2, TranscriptLineType.Time, 60, 60, 60))

        ' The exception must propagate out of SyncG3MediaPoints instead of being swallowed.
        Assert.Throws(Of InvalidOperationException)(Sub() oTranscript.SyncG3MediaPoints(True, oTranscript, T0, T0, 0, 0, T0))
    End Sub

    <Test>
    Public Sub TimeBeforeATrailingPauseDoesNotJumpToTheStart()
        Dim oTranscript As Transcript = NewTranscript(New DataPool, NewLine(1, TranscriptLineType.Time, 0, 0, 0), NewLine(2, TranscriptLineType.Time, 60, 60, 60), NewLine(3, TranscriptLineType.Pause, 100, 100, 100))

        ' 80 s lies between the 60 s line and the pause at 100 s; the result is the pause's
        ' position, 100, not 0.
        Assert.AreEqual(100D, oTranscript.GetMediaPositionFromTime(T0.AddSeconds(80), False))
    End Sub

    <Test>
    Public Sub StartTimeSkipsALaterLineWithoutAnOriginalPosition()
        Dim oTranscript As Transcript = NewTranscript(New DataPool, NewLine(1, TranscriptLineType.Time, 0, 0, 0), NewLine(2, TranscriptLineType.Time, 100, 100, Nothing))

        ' Position 50 is counted from the first line, where position 0 is at T0, so the start time
        ' is T0 plus 50 seconds.
        Assert.AreEqual(T0.AddSeconds(50), oTranscript.CalcStartTimeFromMediaPosition(50D, False))
    End Sub

    Private Shared Function NewLine(iID As Long, eType As TranscriptLineType, iSeconds As Integer, iPosition As Decimal, iOriginal As Decimal?) As LiteModel.TranscriptLineRow
        Return New LiteModel.TranscriptLineRow With {.TranscriptLineID = iID, .TranscriptID = 1, .TranscriptLineTypeID = eType, .Time = T0.AddSeconds(iSeconds), .MediaPosition = iPosition, .OriginalMediaPosition = iOriginal}
    End Function

    Private Shared Function NewTranscript(oPool As DataPool, ParamArray aLines() As LiteModel.TranscriptLineRow) As Transcript
        oPool.Add(aLines)
        Return New Transcript(oPool, New LiteModel.TranscriptRow With {.TranscriptID = 1, .MeetingID = 1})
    End Function

End Class
