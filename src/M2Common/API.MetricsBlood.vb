' Times the intervals between successive calls and remembers the longest one seen, starting the
' clock at construction.
Imports System.Text

Public Class DiagnosticStopwatch
	Private sw As New Stopwatch
	Private mLog As New StringBuilder
	Private mWaitTimeAlert As Long = Long.MaxValue
	Private mLongestWaitTime As Long

	Public Sub New(Optional waitTimeAlert As Long = Long.MaxValue)
		sw.Start()
		mWaitTimeAlert = waitTimeAlert
	End Sub

	''' <summary>
	''' Stops the clock, reads it, then restarts it from zero, so each call measures time since the
	''' previous call. For example, calls at 120 ms and 300 ms return 120 and 180 and leave the
	''' longest at 180.
	''' </summary>
	Public Function GetElapsed() As Long
		sw.Stop()
		Dim ms As Long = sw.ElapsedMilliseconds
		sw.Reset()
		sw.Start()
		If ms >= mLongestWaitTime Then mLongestWaitTime = ms
		Return ms
	End Function

	Public Function Log(message As String) As String
	End Function

	Public Sub BreakOnDelay(maxMS As Long)
	End Sub

	Public Function WriteLog() As String
		Return String.Empty
	End Function

End Class
