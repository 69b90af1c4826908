' Helpers that build or normalise lookups. They convert a named item with an inactive flag into a
' LookupWithInactive, null out or fill empty lookups, filter for active entries and test a
' DataFileLookup for emptiness.
Namespace LookupModels
Public Module LookupUtil

    ''' <summary>
    ''' A Nothing item yields ID 0 and an empty Name instead of Nothing, with Inactive left False.
    ''' </summary>
    Public Function ToLookupWithInactive(Of T As {INamedItem, IHasInactiveField})(item As T) As LookupWithInactive
        Return If(item Is Nothing, New LookupWithInactive() With {.ID = 0, .Name = ""}, New LookupWithInactive() With {.ID = item.ID, .Name = item.Name, .Inactive = item.RecordInactive})
    End Function

    Public Function NullIfEmpty(lookup As Lookup) As Lookup
        Return If(lookup.IsNullOrEmpty, Nothing, lookup)
    End Function

    Public Function AssignIfEmpty(lookup As Lookup, id As Long) As Lookup
        Return If(lookup.IsNullOrEmpty, New Lookup(id), lookup)
    End Function

    Public Function AssignIfEmpty(lookup As Lookup, id As Integer) As Lookup
        Return If(lookup.IsNullOrEmpty, New Lookup(id), lookup)
    End Function

    Public Function AssignIfEmpty(lookup As Lookup, id As Integer?) As Lookup
        ' An empty lookup with a Nothing id is returned unchanged, which may be Nothing itself.
        Return If(lookup.IsNullOrEmpty AndAlso id.HasValue, New Lookup(id.Value), lookup)
    End Function

    <System.Runtime.CompilerServices.Extension>
    Public Function ActiveValues(items As IEnumerable(Of LookupWithInactive)) As IEnumerable(Of LookupWithInactive)
        ' The filter is deferred, so it runs again on each enumeration.
        Return items.Where(Function(i) i.Inactive = False)
    End Function

    <System.Runtime.CompilerServices.Extension>
    Public Function IsNullOrEmpty(lookup As DataFileLookup) As Boolean
        ' Nothing and ID 0 both count as empty.
        Return lookup Is Nothing OrElse lookup.ID = 0
    End Function

End Module
End Namespace
