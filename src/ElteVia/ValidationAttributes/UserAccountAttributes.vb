Imports System.ComponentModel.DataAnnotations

''' <summary>
''' An e-mail address of the form name@domain.tld. Nothing and empty text pass (Required checks
''' presence).
''' </summary>
Public Class EmailAddressValidation : Inherits ValidationAttribute

    Private Shared ReadOnly mPattern As New Text.RegularExpressions.Regex(
        "^[^@\s;,]+@[^@\s;,]+\.[^@\s;,.]+$", Text.RegularExpressions.RegexOptions.CultureInvariant)

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function IsValid(value As Object) As Boolean
        Dim sText As String = TryCast(value, String)
        If String.IsNullOrEmpty(sText) Then Return True
        Return mPattern.IsMatch(sText.Trim())
    End Function

End Class

''' <summary>
''' The login must be given: Nothing, empty and blank text fail.
''' </summary>
Public Class RequiredLogin : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

    Public Overrides Function IsValid(value As Object) As Boolean
        Return Not String.IsNullOrWhiteSpace(TryCast(value, String))
    End Function

End Class

''' <summary>
''' Declares only a constructor; the rule is checked against the agency's accounts on the server.
''' OnlyNormal limits it to normal (internal) users.
''' </summary>
Public Class UserNameUnique : Inherits ValidationAttribute

    Public Property OnlyNormal As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the rule is checked against the agency's accounts on the server.
''' OnlyNormal limits it to normal (internal) users.
''' </summary>
Public Class UserLoginUnique : Inherits ValidationAttribute

    Public Property OnlyNormal As Boolean

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the minimum comes from the agency's security settings.
''' </summary>
Public Class MinPasswordLength : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the required strength comes from the agency's security settings.
''' </summary>
Public Class PasswordStrength : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the old password is known only to the server.
''' </summary>
Public Class NotEqualOldPassword : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the meeting group is looked up on the server.
''' </summary>
Public Class MeetingGroupExists : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the user's department memberships are checked on the server.
''' </summary>
Public Class DepartmentUserDepartmentUnique : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the delegates are user accounts checked on the server.
''' </summary>
Public Class Delegates : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class

''' <summary>
''' Declares only a constructor; the recipients of a custom notification are checked on the server.
''' </summary>
Public Class CustomInternalNotificationModelValidation : Inherits ValidationAttribute

    Public Sub New()
        MyBase.New()
    End Sub

End Class
