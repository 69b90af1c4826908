' Defines the contract for input controls in form validation: a required flag and its message, an
' emptiness test, a Validate event, an ErrorProvider, and re-validation either plainly or at a
' given FormValidationStage, whose values run 1 to 3.
Imports System.Windows.Forms

Namespace GarnoDor.Controls
Public Enum FormValidationStage
    LeavingControl = 1
    ControlRefresh = 2
    FormValidating = 3
End Enum
Public Interface FormValidator
    Property RequiredField() As Boolean
    Property RequiredFieldText() As String
    ReadOnly Property IsEmpty() As Boolean

    Event Validate(ByVal sender As Object, ByVal e As FormValidationEventArgs)

    Function ReValidate() As Boolean
    Function ReValidate(ByVal Stage As FormValidationStage) As Boolean

    Property ErrorProvider() As System.Windows.Forms.ErrorProvider
End Interface

End Namespace
