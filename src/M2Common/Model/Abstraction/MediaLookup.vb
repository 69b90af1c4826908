' Lookup subclass that adds no members of its own.
Namespace Model.Abstraction
Public Class MediaLookup
    Inherits Lookup

End Class
End Namespace
