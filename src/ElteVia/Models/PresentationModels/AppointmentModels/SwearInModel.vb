' Records who swore someone in and when: ID, name, date (with the same minimum-date floor) and
' SwearInByType, while SwearInValidation checks the whole object.
Option Strict On

Imports MinuteTraqMisc
Imports ElteVia.BaseModels

Namespace Models.PresentationModels.AppointmentModels
    <SwearInValidation()>
    Public Class SwearInModel

        Public Property ID() As Integer
        Public Property Name() As String

        <MinDate("01/01/1753")>
        Public Property [Date]() As DateWithoutTime

        Public Property Type() As SwearInByType

    End Class
End Namespace
