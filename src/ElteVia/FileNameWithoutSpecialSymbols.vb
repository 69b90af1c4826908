Imports System.ComponentModel.DataAnnotations

''' <summary>
''' Adds only a constructor, so its members are those of ValidationAttribute.
''' </summary>
Public Class FileNameWithoutSpecialSymbols : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
