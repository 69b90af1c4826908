' Agency-specific lookup type that adds nothing to its Lookup base.
Namespace Model.Abstraction
Public Class AgencyLookup
    Inherits Lookup
End Class
End Namespace
