' Holds one new password for a change-password form, checked by stacked DataAnnotations: Required,
' StringLength capping it at 20 characters, plus attributes named MinPasswordLength,
' NotEqualOldPassword, NotEqualCurrentPassword and PasswordStrength.
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.My.Resources
Imports NotEqualCurrentPasswordAttribute
Namespace Models.PresentationModels.UserModels
    Public Class ChangePasswordModel
        <Required(ErrorMessageResourceName:=NameOf(ValidationMessages.Required), ErrorMessageResourceType:=GetType(ValidationMessages))>
        <MinPasswordLength()>
        <StringLength(20, ErrorMessageResourceName:=NameOf(ValidationMessages.Must_Be_Less_Than), ErrorMessageResourceType:=GetType(ValidationMessages))>
        <NotEqualOldPassword()>
        <NotEqualCurrentPasswordAttribute.NotEqualCurrentPassword()>
        <PasswordStrength()>
        Public Property Password As String
    End Class
End Namespace
