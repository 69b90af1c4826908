' Plain mutable holder for a postal address's two street lines, city, state and postal code.
Namespace Model.Abstraction
Public Class Address
    Public Property Line1 As String

    Public Property Line2 As String

    Public Property City As String

    Public Property State As String

    Public Property Postal As String

End Class
End Namespace
