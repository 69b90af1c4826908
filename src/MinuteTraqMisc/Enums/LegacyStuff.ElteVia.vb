Namespace Enums
    ''' <summary>
    ''' The text form that a work item's special destination has in the database column
    ''' (CategoryWorkItem.SpecialDestination): the member's name.
    ''' </summary>
    Public NotInheritable Class LegacyStuff

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The member named by the text, any case; Nothing, empty or unknown text gives None.
        ''' </summary>
        Public Shared Function SpecialDestinationFromString(value As String) As WorkItemSpecialDestination
            Dim oResult As WorkItemSpecialDestination
            If Not String.IsNullOrWhiteSpace(value) AndAlso
                    [Enum].TryParse(value.Trim(), True, oResult) AndAlso
                    [Enum].IsDefined(GetType(WorkItemSpecialDestination), oResult) Then
                Return oResult
            End If
            Return WorkItemSpecialDestination.None
        End Function

        ''' <summary>
        ''' The member's name; None is stored as an empty text.
        ''' </summary>
        Public Shared Function SpecialDestinationToString(value As WorkItemSpecialDestination) As String
            If value = WorkItemSpecialDestination.None Then Return String.Empty
            Return value.ToString()
        End Function

    End Class
End Namespace
