' Contract for state held while editing appointments. It takes an AppointmentListEditModel through
' SetModel and exposes read-only collections of old appointments, applications, applied positions,
' and declined or inactive-position appointments, plus a uniqueness flag.
Imports ElteVia.Models.PresentationModels.AppointmentModels
Imports ElteVia.Models.PresentationModels.ApplicationModels
Namespace StateContainers.WrappersInterfaces.AppointmentWrappers
Public Interface IEditAppointmentStateWrapper
    Inherits IGenericStateWrapper(Of AppointmentListEditModel)

    ReadOnly Property OldAppointments() As ICollection(Of Appointment)

    ReadOnly Property NotDeclinedPositionsForApplications() As ICollection(Of ApplicationPositionRecommendation)

    ReadOnly Property ApplicationsForAppoint() As ICollection(Of M2Common.Model.Abstraction.Application)

    ReadOnly Property AppliedPositions() As ICollection(Of Position)

    ReadOnly Property DeclinedAppointmentsModels() As ICollection(Of AppointmentPositionModel)

    ReadOnly Property AppointmentsForInactivePositions() As ICollection(Of AppointmentPositionModel)

    ''' <summary>
    ''' A single flag over the whole state rather than a list of offending appointments.
    ''' </summary>
    ReadOnly Property AnyNotUniqueApplicationAppointments() As Boolean

End Interface
End Namespace
