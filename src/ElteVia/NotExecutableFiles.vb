' A ValidationAttribute subclass adding only a parameterless base-calling constructor.
Imports System.ComponentModel.DataAnnotations
Public Class NotExecutableFiles : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
