' Lookup subclass with no added members, typing meeting lookups.
Namespace Model.Abstraction
Public Class MeetingLookup
    Inherits Lookup

End Class
End Namespace
