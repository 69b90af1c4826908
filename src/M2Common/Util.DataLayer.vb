' Util members that 017 (the data layer) calls.
Partial Public Module Util

	''' <summary>
	''' The length of a span as text, with the flag the Started/Ended overload takes.
	''' </summary>
	Public Function Duration(ByVal Span As TimeSpan, ByVal Ago As Boolean) As String
		Return Duration(Date.MinValue, Date.MinValue.Add(Span.Duration()), Ago)
	End Function
End Module
