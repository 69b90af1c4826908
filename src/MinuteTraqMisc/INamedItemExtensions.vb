Imports System.Runtime.CompilerServices
Imports MinuteTraqMisc.LookupModels

Public Module INamedItemExtensions

    ''' <summary>
    ''' Convert to a Lookup entity; if the item param is null, returns an empty Lookup entity.
    ''' </summary>
    <Extension>
    Public Function ToLookup(Of T As INamedItem)(ByVal item As T) As LookupModels.Lookup
        ' A null item gives ID 0 and Name "", so callers can read Name without a null check.
        If item Is Nothing Then
            Return New LookupModels.Lookup With {
                .ID = 0,
                .Name = ""
            }
        Else
            Return New LookupModels.Lookup With {
                .ID = item.ID,
                .Name = item.Name
            }
        End If
    End Function

End Module
