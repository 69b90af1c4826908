' Lookup subclass that adds no members, giving media events their own type.
Namespace Model.Abstraction
Public Class MediaEventLookup
    Inherits Lookup

End Class
End Namespace
