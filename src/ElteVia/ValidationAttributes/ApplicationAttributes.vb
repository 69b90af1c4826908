Imports System.ComponentModel.DataAnnotations

Namespace ValidationAttributes.Application

''' <summary>
''' Declares only a constructor; the recommended items are checked on the server.
''' </summary>
Public Class RecommendSelectedItems : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the voted items are checked on the server.
''' </summary>
Public Class VoteSelectedItems : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the workflow step is checked on the server.
''' </summary>
Public Class CompleteInProgressStepattribute : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the current user's workflow step is checked on the server.
''' </summary>
Public Class CurrentUserOnStep : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the application's custom fields are checked on the server.
''' </summary>
Public Class CustomFieldApplicationRequired : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

End Namespace
