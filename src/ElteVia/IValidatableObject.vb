' A separate type from the DataAnnotations IValidatableObject, though Validate returns its
' ValidationResult items.
Imports System.ComponentModel.DataAnnotations

Public Interface IValidatableObject

    Function Validate(ValidationContext As ValidationContext) As IEnumerable(Of ValidationResult)

End Interface
