' Gives a GenericEntity a settable name; the row-based constructor copies the ID, table type and
' name from a named data row.
Imports M2Common

Public Class GenericNamedEntity
    Inherits GenericEntity
    Implements INamedItem

    Public Sub New(ByVal id As Long, ByVal table As Enums.M2Table, ByVal entityName As String)
        MyBase.New(id, table)
        Name = entityName
    End Sub

    Public Sub New(ByVal item As INamedDataRow)
        MyClass.New(item.ID, item.TableType, item.Name)
    End Sub

    Public Property Name As String Implements INamedItem.Name

End Class
