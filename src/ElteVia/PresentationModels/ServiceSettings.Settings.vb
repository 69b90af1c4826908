' Partial ServiceSettings part that adds a string-to-string Settings dictionary.
Namespace PresentationModels
Partial Public Class ServiceSettings

    Public Property Settings As IDictionary(Of String, String)

End Class
End Namespace
