' Subclasses ValidationAttribute, contributing only a constructor that calls the base constructor.
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc35

Public Class CanBeAdvertisedThrougthTheTerm : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
