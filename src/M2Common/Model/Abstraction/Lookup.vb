' Base ID and name pair that the lookup classes here inherit.
Namespace Model.Abstraction
Public Class Lookup
    Public Property ID() As Long
    Public Property Name() As String
End Class
End Namespace
