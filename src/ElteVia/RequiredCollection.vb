' Derives from ValidationAttribute and adds just a constructor forwarding to the base.
Imports System.ComponentModel.DataAnnotations
Public Class RequiredCollection : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
