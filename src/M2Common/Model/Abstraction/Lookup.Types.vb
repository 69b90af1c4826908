' Lookup subclasses that tell lookup kinds apart by type; only the meeting location lookup adds
' data, an Address.
Namespace Model.Abstraction
	Public Class MeetingLocationLookup
		Inherits Lookup
		Public Property Address As Address
	End Class
	Public Class MeetingTypeLookup
		Inherits Lookup
	End Class
	Public Class TranscriptLookup
		Inherits Lookup
	End Class
	Public Class LegiFileTypeLookup
		Inherits Lookup
	End Class
End Namespace
