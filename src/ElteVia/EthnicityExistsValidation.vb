' A ValidationAttribute subclass whose documented parameterless constructor only calls the base
' constructor.
Imports System.ComponentModel.DataAnnotations

Public Class EthnicityExistsValidation : Inherits ValidationAttribute

    ''' <summary>
    ''' EthnicityID
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
End Class
