Imports System.ComponentModel.DataAnnotations

Namespace ValidationAttributes.CommonAttributes

    ''' <summary>
    ''' Fails a text that holds any of the given characters, e.g. NotContainsSimbols("^;") fails
    ''' "a;b". Nothing and empty text pass (Required checks presence).
    ''' </summary>
    Public Class NotContainsSimbols : Inherits ValidationAttribute

        Public ReadOnly Property Symbols As String

        Public Sub New(symbols As String)
            MyBase.New()
            Me.Symbols = symbols
        End Sub

        Public Overrides Function IsValid(value As Object) As Boolean
            Dim sText As String = TryCast(value, String)
            If String.IsNullOrEmpty(sText) OrElse String.IsNullOrEmpty(Symbols) Then Return True
            Return sText.IndexOfAny(Symbols.ToCharArray()) < 0
        End Function

        Public Overrides Function FormatErrorMessage(name As String) As String
            If ErrorMessageString Is Nothing OrElse ErrorMessageString = "" Then
                Return $"{name} must not contain any of the characters {Symbols}"
            End If
            Return MyBase.FormatErrorMessage(name)
        End Function

    End Class

End Namespace
