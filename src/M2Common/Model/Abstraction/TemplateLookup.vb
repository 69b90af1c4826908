' Adds nothing to Lookup; it gives template lookups their own type.
Namespace Model.Abstraction
    Public Class TemplateLookup
        Inherits Lookup

    End Class
End Namespace
