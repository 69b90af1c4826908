Imports System.ComponentModel.DataAnnotations

Namespace ValidationAttributes.CustomFieldsAttributes

''' <summary>
''' Declares only a constructor; the custom field definitions are checked on the server.
''' </summary>
Public Class CustomFieldsValidation : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

End Namespace
