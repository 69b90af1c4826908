' Formats an attendee's arrival as a short time ("t"), or returns an empty string when the row or
' the arrival is null.
Imports M2Common.Util
Imports M2Common.Model.Data

Public Module AttendeeExtensions
	<System.Runtime.CompilerServices.Extension()> Public Function GetArrivalTime(oAttendee As DB_1_0.AttendanceRow) As String
		If oAttendee IsNot Nothing AndAlso Not oAttendee.IsArrivedNull Then Return oAttendee.Arrived.ToString("t")
		Return String.Empty
	End Function

End Module
