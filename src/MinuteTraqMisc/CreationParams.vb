''' <summary>
''' Carries a clone source, a template lookup and a submit flag.
''' </summary>
Public Class CreationParams
    Public Property CloneItem As LookupModels.Lookup
    Public Property Template As LookupModels.Lookup
    Public Property Submit As Boolean
End Class
