' An ID and name reference to a department, adding nothing to Lookup.
Namespace Model.Abstraction
Public Class DepartmentLookup
    Inherits Lookup

End Class
End Namespace
