' Form model that submits a list of appointment positions together with a flag for notifying the
' user.
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.My.Resources

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentListEditModel

        ''' <summary>
        ''' The Appointments list must pass all four validation attributes. An empty or missing list
        ''' is reported with the Required message from ValidationMessages.
        ''' </summary>
        <AppointmentAppliedToActivePosition()>
        <AppointmentsValidForApplication()>
        <AppointmentsUnique()>
        <RequiredCollection(ErrorMessageResourceType:=GetType(ValidationMessages), ErrorMessageResourceName:="Required")>
        Public Property Appointments() As ICollection(Of AppointmentPositionModel)

        Public Property IsNotifyUser() As Boolean

    End Class
End Namespace
