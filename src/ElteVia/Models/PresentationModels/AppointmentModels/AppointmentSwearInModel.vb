' Request to swear in a set of appointments, identified by lookups and checked by CanSwearIn, with
' a required SwearInModel stating who swore them in.
Imports System.Collections.Generic
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.BaseModels
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.AppointmentModels
    Public Class AppointmentSwearInModel

        <CanSwearIn()>
        Public Property Appointments() As ICollection(Of Lookup)

        <Required()>
        Public Property SwornInBy() As SwearInModel

    End Class
End Namespace
