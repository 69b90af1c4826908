' Pairs a long ID with the table it belongs to, so a single value can refer to a row in any of
' several tables.
Namespace LookupModels
Public Class TypedLookup
    Implements IWithIDLong
    Public Property ID As Long Implements IWithIDLong.ID

    Public Property TableType As Enums.M2Table

    Public Sub New()
    End Sub

    Public Sub New(ItemID As Long, table As Enums.M2Table)
        Me.ID = ItemID
        Me.TableType = table
    End Sub

    Public Function AsGenericEntity() As GenericEntity
        Return New GenericEntity(ID, TableType)
    End Function

    ''' <summary>
    ''' Returns 0 when the stored table differs, so a caller can read, say, a meeting ID without
    ''' checking the type first.
    ''' </summary>
    Public ReadOnly Property IDIfType(type As Enums.M2Table) As Long
        Get
            If type = Me.TableType Then Return ID
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Equality needs both ID and table to match, so ID 5 as Meeting differs from ID 5 as
    ''' MediaEvent.
    ''' </summary>
    Public Overrides Function Equals(obj As Object) As Boolean
        Dim other = TryCast(obj, TypedLookup)
        If other Is Nothing Then Return False

        Return Me.ID = other.ID AndAlso Me.TableType = other.TableType
    End Function
End Class
End Namespace
