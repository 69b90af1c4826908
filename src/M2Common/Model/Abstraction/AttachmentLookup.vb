' An ID and name reference to an attachment, adding nothing to Lookup.
Namespace Model.Abstraction
Public Class AttachmentLookup
    Inherits Lookup

End Class
End Namespace
