' Converts a media event row into a TypedLookup that pairs its ID with the MediaEvent table tag.
Imports DB_1_0
Imports M2Common.Model.Abstraction
Namespace Model.Logic
Public Module MediaEventExtensions

    <System.Runtime.CompilerServices.Extension()>
    Public Function ToTypedLookup(oRow As MediaEventRow) As TypedLookup
        Return New TypedLookup With {
        .ID = oRow.MediaEventID,
        .Type = M2Table.MediaEvent
        }
    End Function

End Module
End Namespace
