' Abstract Lookup subclass that adds an Inactive flag for derived row types.
Imports Newtonsoft.Json

Namespace Model.Abstraction
Public MustInherit Class DropDownRow
    Inherits Lookup

    Public Property Inactive As Boolean
End Class
End Namespace
