' Converts data-row interfaces and System.Version values into the abstraction model's lookup,
' typed-lookup and version objects, and tests a lookup for emptiness.
Imports M2Common.Model.Abstraction

Public Module MappingHelper
    <System.Runtime.CompilerServices.Extension()>
    Public Function ToLookup(Of T As {New, Model.Abstraction.Lookup})(oRow As INamedDataRow) As T
        ' A null row still yields a new default T rather than Nothing, unlike ToTypedLookup, which
        ' returns Nothing for a null row.
        Dim oLookup As New T()
        If oRow IsNot Nothing Then
            oLookup.ID = oRow.ID
            oLookup.Name = oRow.Name
        End If
        Return oLookup
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToTypedLookup(Of T As IDataRow)(oRow As T) As Model.Abstraction.TypedLookup
        If oRow Is Nothing Then
            Return Nothing
        Else
            Return New Model.Abstraction.TypedLookup() With {.ID = oRow.ID, .Type = oRow.TableType}
        End If
    End Function

    Public Function GetChildAsTypedLookup(oRow As IWithSingleChild) As Model.Abstraction.TypedLookup
        Return New Model.Abstraction.TypedLookup() With {.ID = oRow.ChildID(), .Type = oRow.ChildType()}
    End Function

    ''' <summary>
    ''' All four parts are copied as they are, so a System.Version built with fewer parts passes its
    ''' -1 Build or Revision straight through.
    ''' </summary>
    Public Function ToAbstraction(oVersion As System.Version) As Model.Abstraction.Version
        Return New Model.Abstraction.Version With {.Major = oVersion.Major, .Minor = oVersion.Minor, .Build = oVersion.Build, .Revision = oVersion.Revision}
    End Function

    Public Function IsEmpty(oLookup As Model.Abstraction.Lookup) As Boolean
        ' Both a missing lookup and one whose ID is zero count as empty.
        Return oLookup Is Nothing OrElse oLookup.ID = 0
    End Function
End Module
