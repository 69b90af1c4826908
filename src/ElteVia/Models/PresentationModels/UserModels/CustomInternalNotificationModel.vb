' Carries a custom notification request: collections of application ids and user ids, a required
' subject of at most 150 characters, a required body of at most 5000, and an optional sender
' address.
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.My.Resources
Imports ElteVia.ValidationAttributes

Namespace Models.PresentationModels.UserModels

    ''' <summary>
    ''' Applied to the class, so its rule receives the whole model rather than a single property
    ''' value.
    ''' </summary>
    <CustomInternalNotificationModelValidation()>
    Public Class CustomInternalNotificationModel

        Public Property Applications As ICollection(Of Integer)

        Public Property Users As ICollection(Of Integer)

        <Required()>
        <StringLength(150)>
        Public Property SubjectLine As String

        <Required()>
        <StringLength(5000)>
        Public Property Body As String

        ''' <summary>
        ''' There is no Required attribute, and StringLength accepts Nothing, so a blank sender
        ''' passes the length check.
        ''' </summary>
        <EmailAddressValidation(ErrorMessageResourceName:=NameOf(ValidationMessages.Email_Not_Valid), ErrorMessageResourceType:=GetType(ValidationMessages))>
        <StringLength(100, ErrorMessageResourceName:=NameOf(ValidationMessages.Must_Be_Less_Than), ErrorMessageResourceType:=GetType(ValidationMessages))>
        Public Property EmailFrom As String

    End Class

End Namespace
