' Holds one postal address for editing, with a maximum length on each of its five parts: 50 for
' Address1, Address2 and City, 2 for State and 10 for Postal. No part is required, and
' StringLength passes Nothing, so a wholly blank address passes these checks.
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.UserModels
    Public Class UserAddressEditModel
        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Address1 As String

        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Address2 As String

        ''' <summary>
        ''' A two-character cap: "CA" passes, "Calif" fails.
        ''' </summary>
        <StringLength(2, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property State As String

        <StringLength(50, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property City As String

        <StringLength(10, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages),
                      ErrorMessageResourceName:=NameOf(My.Resources.ValidationMessages.Must_Be_Less_Than))>
        Public Property Postal As String

        ''' <summary>
        ''' Leaves all five parts as Nothing.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class
End Namespace
