' Holds a single ExternalFilter as its only filter setting.
Namespace FilterModel
Public Class AttachmentFilter
    Public Property ExternalFilter As ExternalFilter
End Class
End Namespace
