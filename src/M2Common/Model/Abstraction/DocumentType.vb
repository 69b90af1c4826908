' Plain pair of a type ID and a name, with a parameterless constructor.
Namespace Model.Abstraction
Public Class DocumentType

    Public Sub New()

    End Sub

    Public Property TypeID() As Integer
    Public Property Name() As String

End Class
End Namespace
