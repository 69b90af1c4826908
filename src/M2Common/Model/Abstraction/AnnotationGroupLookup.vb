' An ID and name reference to an annotation group, adding nothing to Lookup.
Namespace Model.Abstraction
Public Class AnnotationGroupLookup
    Inherits Lookup

End Class
End Namespace
