' Identifies a row by ID plus the table it lives in; TableType simply returns Type, and JSON
' writes Type as the enum's name.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace Model.Abstraction
Public Class TypedLookup
    Implements IDataRow

    Public Property ID As Long Implements IDataRow.ID

    <JsonConverter(GetType(StringEnumConverter))>
    Public Property Type As M2Table

    Public ReadOnly Property TableType As M2Table Implements IDataRow.TableType
        Get
            Return Type
        End Get
    End Property
End Class
End Namespace
