' Turns resolver results into typed lookup objects through MappingHelper.ToLookup, so callers
' receive a lookup rather than the raw row.
Imports M2Common.Model.Abstraction

Public Module ILookupResolverExtensions

  Public Function GetLegiFileTypeLookup(resolver As ILookupResolver, id As Short) As LegiFileTypeLookup
    Return MappingHelper.ToLookup(Of LegiFileTypeLookup)(resolver.GetLegiFileType(id))
  End Function

  Public Function GetDepartmentLookup(resolver As ILookupResolver, id As Integer) As DepartmentLookup

    Dim row As INamedDataRow = resolver.GetDepartment(id)

    ' A department the resolver cannot find still yields a lookup, with the requested ID and
    ' "(unknown)" as its name.
    If row Is Nothing Then
      Return New DepartmentLookup With {
        .ID = id,
        .Name = "(unknown)"
      }
    End If

    Return MappingHelper.ToLookup(Of DepartmentLookup)(row)

  End Function

End Module
