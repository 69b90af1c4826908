' Represents one timestamped transcript entry, holding both a current media position and the
' original one so lines can be shifted by time sync while keeping their first timing. Lines are
' created live from the encoding start time, loaded from a data row in either a UTC-timed or a
' legacy tick-timed layout, or copied from another line with a new or shifted time. Helpers locate
' the preceding line by original time and measure pause gaps. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

''' <summary>
''' Contains all data about individual items in a transcript
''' </summary>
Public Class TranscriptLine
	Public TimeInSeconds As Decimal ' this might change after time sync or meeting start. Is also originally the only time.
	Public OriginalTimeInSeconds As Decimal ' this is the original time for the file.
	Public UTCTime As Date  ' current UTC time it was triggered.
	Public Data As String = String.Empty
	Public Type As TranscriptLineType = TranscriptLineType.Unrecognized
	''' <summary>
	''' Only the copy constructor carries Duration over; every other constructor leaves it at zero.
	''' </summary>
	Private _Duration As TimeSpan = TimeSpan.Zero
	Public ReadOnly Property Text() As String
		Get
			If Util.Empty(Data) Then
				Return UTCTime.ToString("o")
			Else
				Return Data
			End If
		End Get
	End Property

	''' <summary>
	''' Writes the "timestamp~data" form that the DataRow constructor splits back apart on the first
	''' "~", so Data may itself contain "~".
	''' </summary>
	Public ReadOnly Property CCXMLText As String
		Get
			If Util.Empty(Data) Then
				Return UTCTime.ToString("o")
			Else
				Return UTCTime.ToString("o") + "~" + Data
			End If
		End Get
	End Property

	' time converted to timespan
	Public ReadOnly Property TimeSpan() As TimeSpan
		Get
			' Rounds to whole milliseconds, so 12.3456 seconds becomes 12346 ms.
			Return New TimeSpan(0, 0, 0, 0, CInt(Me.TimeInSeconds * 1000))
		End Get
	End Property

	' time converted to timespan
	Public ReadOnly Property OriginalTimespan() As TimeSpan
		Get
			Return New TimeSpan(0, 0, 0, 0, CInt(Me.OriginalTimeInSeconds * 1000))
		End Get
	End Property

	''' <summary>
	''' Goes through the millisecond-rounded TimeSpan, unlike OriginalTime100NS: 1.23456789 s gives
	''' 12350000 here but 12345679 for the original time.
	''' </summary>
	Public ReadOnly Property Time100NS() As Long
		Get
			Return (TimeSpan.TotalMilliseconds * 10000)
		End Get
	End Property

	Public ReadOnly Property OriginalTime100NS() As Long
		Get
			Return CLng(Me.OriginalTimeInSeconds * 10000000)
		End Get
	End Property

	Public Property Duration() As TimeSpan
		Get
			Return _Duration
		End Get
		Set(ByVal value As TimeSpan)
			_Duration = value
		End Set
	End Property

	Public Sub New()

	End Sub

	' this is the new way we are creating transcript lines - most likely driven by the media player state machine/UI
	Public Sub New(ByVal iType As TranscriptLineType, sData As String, ByVal dEncodingStartTime As DateTime, addingForStartPaused As Boolean)
		' Starting paused pins the line to the encoding start, so TimeInSeconds is 0; otherwise it
		' is the seconds elapsed since that start on the synced clock.
		If addingForStartPaused Then
			UTCTime = dEncodingStartTime
		Else
			UTCTime = TimeSyncManager.GetCurrentUTCTime()
		End If
		TimeInSeconds = CType((UTCTime - dEncodingStartTime).TotalSeconds, Decimal)
		' Assigning Nothing to a Decimal stores 0.
		OriginalTimeInSeconds = Nothing
		Type = iType
		Data = sData
	End Sub

	Public Sub New(ByVal oRow As DataRow)
		' The TranscriptLineID column marks the UTC-timed layout; rows without it are read as the
		' legacy tick-based layout.
		If oRow.Table.Columns.Contains("TranscriptLineID") Then
			' New transcript (UTC timed)
			TimeInSeconds = CType(oRow("MediaPosition"), Decimal)
			If Convert.IsDBNull(oRow("OriginalMediaPosition")) Then
				OriginalTimeInSeconds = TimeInSeconds
			Else
				OriginalTimeInSeconds = CType(oRow("OriginalMediaPosition"), Decimal)
			End If

			' Get delimited text
			Dim sTokens() As String = oRow("Text").ToString().Split(New Char() {"~"c}, 2)
			' Text holds "timestamp~data"; if there is no "~", Data stays empty and Text falls
			' back to the UTC time.
			If sTokens.Length > 1 Then
				Data = sTokens(1)
			End If

			' Get Type
			Type = CByte(oRow("TranscriptLineTypeID"))
			UTCTime = CDate(oRow("Time"))
		Else
			' Legacy transcript (media time stamped)
			Dim tSpan As Long = CLng(oRow("Time"))
			' Legacy times are in 100 ns ticks, so 25,000,000 ticks gives 2.5 seconds.
			TimeInSeconds = (tSpan / TimeSpan.TicksPerSecond)
			If oRow.IsNull("OriginalTime") OrElse oRow("OriginalTime") <= 0 Then
				OriginalTimeInSeconds = TimeInSeconds
			Else
				OriginalTimeInSeconds = CDec(oRow("OriginalTime") / TimeSpan.TicksPerSecond)
			End If

			Type = TranscriptLineType.Unrecognized
			Select Case CStr(oRow("Type")).ToUpper()
				Case "TEXT", "CAPTION"
					Type = TranscriptLineType.Text
				Case "URL"
					Type = TranscriptLineType.URL
				' These legacy kinds are recognised but deliberately left as Unrecognized.
				Case "FILENAME", "EVENT", "OPENEVENT"
				Case "TIME"
					Type = TranscriptLineType.Time
				Case "PAUSE"
					Type = TranscriptLineType.Pause
			End Select

			Dim sTokens() As String = oRow("Text").ToString().Split(New Char() {"~"c}, 2)
			If sTokens.Length > 0 Then
				Try
					' If parsing fails, TryParse leaves UTCTime at DateTime.MinValue.
					Date.TryParse(sTokens(0), Nothing, System.Globalization.DateTimeStyles.RoundtripKind, UTCTime)
				Catch ex As Exception

				End Try

			End If
			' Only legacy text lines drop the timestamp prefix; every other type keeps the whole
			' stored text, timestamp included.
			If (Type = TranscriptLineType.Text) AndAlso (sTokens.Length > 1) Then
				Data = sTokens(1).Trim()
			Else
				Data = oRow("Text").ToString()
			End If
		End If
	End Sub

	''' <summary>
	''' The base line's current time becomes this line's original time, so a retimed line remembers
	''' where it sat before.
	''' </summary>
	Public Sub New(ByVal iNewTime As Decimal, ByVal oBase As TranscriptLine)
		TimeInSeconds = iNewTime
		OriginalTimeInSeconds = oBase.TimeInSeconds
		Type = oBase.Type
		UTCTime = oBase.UTCTime
		Data = oBase.Data
	End Sub

	Public Sub New(ByVal oFrom As TranscriptLine)
		TimeInSeconds = oFrom.TimeInSeconds
		OriginalTimeInSeconds = oFrom.OriginalTimeInSeconds
		Type = oFrom.Type
		UTCTime = oFrom.UTCTime
		Data = oFrom.Data
		Duration = oFrom.Duration
	End Sub

	''' <summary>
	''' Shifts both times earlier by the same amount, e.g. 10 s with a 3 s difference gives 7 s.
	''' </summary>
	Public Sub New(ByVal oBase As TranscriptLine, ByVal difference As TimeSpan)
		TimeInSeconds = oBase.TimeInSeconds - difference.TotalSeconds
		OriginalTimeInSeconds = oBase.OriginalTimeInSeconds - difference.TotalSeconds
		Type = oBase.Type
		UTCTime = oBase.UTCTime
		Data = oBase.Data
	End Sub

	Public Function GetPreviousLine(ByVal oLines As IEnumerable(Of TranscriptLine)) As TranscriptLine
		' Picks the line with the greatest original time strictly below this one; lines sharing
		' this line's original time are never chosen.
		Return oLines.Where(Function(l) l.OriginalTimeInSeconds < OriginalTimeInSeconds).OrderBy(Function(l) l.OriginalTimeInSeconds).LastOrDefault()
	End Function

	''' <summary>
	''' Measures the gap back to the preceding line, e.g. a pause at 30.5 s after a line at 20 s
	''' gives 10.5 s, and zero when no line precedes it.
	''' </summary>
	Public Function CalcPauseDuration(ByVal oLines As IEnumerable(Of TranscriptLine), ByVal fUseOriginalTimes As Boolean) As TimeSpan
		If Type <> TranscriptLineType.Pause Then Throw New Exception("This is not a Pause timestamp!")
		Dim oPreviousLine = GetPreviousLine(oLines)
		If oPreviousLine Is Nothing Then
			Return New TimeSpan(0)
		ElseIf fUseOriginalTimes Then
			Return New TimeSpan(0, 0, 0, 0, CInt((OriginalTimeInSeconds - oPreviousLine.OriginalTimeInSeconds) * 1000))
		Else
			Return New TimeSpan(0, 0, 0, 0, CInt((TimeInSeconds - oPreviousLine.TimeInSeconds) * 1000))
		End If
	End Function

	''' <summary>
	''' Shows the trigger time in local time beside the current and original media offsets.
	''' </summary>
	Public Overrides Function ToString() As String
		Return Me.Type.ToString + " " + _
		Me.UTCTime.ToLocalTime.ToString("hh:mm:ss tt") + _
		" -> " + _
		Util.ToReadableString(Me.TimeSpan) + "; Original=" + _
		Util.ToReadableString(Me.OriginalTimespan)
	End Function

End Class
