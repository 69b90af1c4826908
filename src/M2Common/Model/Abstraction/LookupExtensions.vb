' Extension helpers that read a lookup's ID or Name and return a caller-given default when the
' lookup is Nothing.
Namespace Model.Abstraction
Public Module LookupExtensions
    <System.Runtime.CompilerServices.Extension()>
    Public Function IDOrDefaultInt(oLookup As Lookup, Optional iDefault As Integer = 0) As Integer
        ' CInt throws OverflowException when ID falls outside the Integer range.
        Return If(oLookup Is Nothing, iDefault, CInt(oLookup.ID))
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function IDOrDefault(oLookup As Lookup, Optional iDefault As Integer = 0) As Long
        ' The default is an Integer widened to Long, so a default beyond the Integer range cannot
        ' be passed.
        Return If(oLookup Is Nothing, iDefault, oLookup.ID)
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Public Function NameOrDefault(oLookup As Lookup, Optional sDefault As String = "") As String
        Return If(oLookup Is Nothing, sDefault, oLookup.Name)
    End Function
End Module
End Namespace
