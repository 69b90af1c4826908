' Extends IUserLookup with an editable appointment's ID, position and board lookups and term-limit
' flag; StartDate is read-only and EndDate is nullable.
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.Interfaces.UserAccountInterfaces

Namespace Models.Interfaces.AppointmentInterfaces
Public Interface IEditAppointment
    Inherits IUserLookup

    Property AppointmentID As Integer
    Property Position As Lookup
    Property Board As Lookup
    ReadOnly Property StartDate As Date
    ReadOnly Property EndDate As Date?
    Property NotCountAgainstTermLimit As Boolean

End Interface
End Namespace
