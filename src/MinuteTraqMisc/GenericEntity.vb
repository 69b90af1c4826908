''' <summary>
''' Identifies a row by its numeric ID and table type, both fixed at construction either directly or
''' from a TypedLookup.
''' </summary>
Public Class GenericEntity
    Implements IEntity
    Private mID As Long
    Public ReadOnly Property ID As Long Implements IEntity.ID
        Get
            Return mID
        End Get
    End Property
    Private mType As Enums.M2Table
    Public Sub New(id As Long, table As Enums.M2Table)
        mID = id
        mType = table
    End Sub
    Public Sub New(lookup As LookupModels.TypedLookup)
        mID = lookup.ID
        mType = lookup.TableType
    End Sub
    Public Function GetTableType() As Enums.M2Table
        Return mType
    End Function
End Class
