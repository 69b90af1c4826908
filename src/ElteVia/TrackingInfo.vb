' Declares a ValidationAttribute subclass inside the ValidationAttributes.Application namespace,
' with only a base-calling constructor.
Imports System.ComponentModel.DataAnnotations

Namespace ValidationAttributes.Application

Public Class TrackingInfo : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub
End Class
End Namespace
