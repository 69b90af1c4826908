Namespace Models.PresentationModels.Workflow
Public Enum VoteVisibility
    ''' <summary>
    ''' AllVisible = 0 is the value of an unset field.
    ''' </summary>
    AllVisible = 0
    ''' <summary>
    ''' Individual votes shall NOT be visible in Minutes or by Public. However aggregates for the votes of all Capacities shall be shown.
    ''' </summary>
    ''' <remarks></remarks>
    TotalOnly = 1
End Enum
End Namespace
