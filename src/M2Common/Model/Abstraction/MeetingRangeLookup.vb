' Lookup subclass that adds nothing beyond Lookup's own members.
Namespace Model.Abstraction
Public Class MeetingRangeLookup
    Inherits Lookup
End Class
End Namespace
