' Plain data holders for a meeting location with its address, and a meeting group with an ID and
' title.
Namespace Model.Abstraction
	Public Class MeetingLocation
		Public Property MeetingLocationID As Integer
		Public Property MeetingLocationName As String
		Public Property Address As Address
	End Class

	Public Class MeetingGroup
		Public Property MeetingGroupID As Integer
		Public Property Title As String
	End Class
End Namespace
