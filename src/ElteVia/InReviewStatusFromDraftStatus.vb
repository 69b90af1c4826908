' Subclasses ValidationAttribute, adding only a parameterless constructor and no overrides.
Imports System.ComponentModel.DataAnnotations

Public Class InReviewStatusFromDraftStatus : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
