' Gathers the selectable lookup values for one named field of a LegiFileType, keeping them unique
' by ID and ordered by name. ToString labels the filter as the type name and the field name.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.CategoryWorkItemModels
    Public Class CategoryWorkItemLookupFilter
        Public LegiFileType As Lookup
        Public FieldName As String
        Public PossibleValues As New List(Of LookupWithInactive)
        Public IsMultiselect As Boolean

        Public Sub AddPossibleValues(values As IEnumerable(Of LookupWithInactive))
            For Each v As LookupWithInactive In values
                ' Deduplicates by ID against the list as it grows, so the first value seen for an
                ' ID is kept and later repeats, even within the same call, are skipped.
                If Not PossibleValues.Any(Function(v2) v2.ID = v.ID) Then
                    PossibleValues.Add(v)
                End If
            Next
            ' Re-sorts after every call and replaces PossibleValues with a new list, so a
            ' reference to the old list taken earlier will not see the additions.
            PossibleValues = PossibleValues.OrderBy(Function(v) v.Name).ToList()
        End Sub

        Public Overrides Function ToString() As String
            ' LegiFileType must be set before this is called, since its Name is read directly.
            Return LegiFileType.Name & " - " & FieldName
        End Function
    End Class
End Namespace
