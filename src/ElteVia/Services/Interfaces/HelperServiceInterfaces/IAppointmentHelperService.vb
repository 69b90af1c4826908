' Appointment rule and persistence helpers: position rule lookup, appointment suggestions,
' re-appointment checks, saving with future-appointment updates, term renumbering, board-member
' permission grants and removals, start and end procedures, and reason lookups. Several members
' are overloaded, so the argument types pick the variant.
Imports CoreApi.Shared.Models.Appointments
Imports CoreApi.Shared.Models.Coverage
Imports ElteVia.Models.PresentationModels.ApiModels.Appointments
Imports ElteVia.Models.PresentationModels.AppointmentModels

Namespace Services.Interfaces.HelperServiceInterfaces
Public Interface IAppointmentHelperService

    ''' <summary>
    ''' Gets position rules configuration for specified position
    ''' </summary>
    Function GetPositionRulesConfiguration(PositionID As Integer) As PositionRulesConfiguration

    ''' <summary>
    ''' Gets position rules configuration for specified position
    ''' </summary>
    Function GetPositionRulesConfiguration(
     Position As Position, ' Position to get rules for
     Department As Department ' Department to get configuration for(for fixed length and re-appointment after gap)   
     ) As PositionRulesConfiguration


    Function GetAppointmentSuggestion(
        UserID As Integer,
        Position As Position,
        Department As Department
    ) As AppointmentSuggestionDto

    ''' <summary>
    ''' 'Determines whether MT should suggest re-appointment right after current one
    ''' </summary>
    ''' <param name="Appointment"></param>
    ''' <returns></returns>
    Function CanSuggestReAppointmentRightAfter(Appointment As Appointment, Position As Position, Department As Department) As Boolean

    ''' <summary>
    ''' This overload adds the user's department appointments and the position's future vacant
    ''' appointments; the shorter overload takes only the appointment, position and department.
    ''' </summary>
    Function CanSuggestReAppointmentRightAfter(
            Appointment As Appointment,
            Position As Position,
            Department As Department,
            TakenByDepartmentByUser As ICollection(Of Appointment),
            FutureVacantAppointmentsForPosition As ICollection(Of Appointment)
    ) As Boolean

    ''' <summary>
    ''' Three overloads share this name: one from an AppointmentEditModel with the old entity, one
    ''' from an AppointmentPositionModel (the only one returning an Appointment), and one from an
    ''' Appointment with a NotCount flag.
    ''' </summary>
    Sub SaveAndUpdateFutureAppointments(
            Model As AppointmentEditModel,
            OldEntity As Appointment
        )

    Function SaveAndUpdateFutureAppointments(
        Model As AppointmentPositionModel,
        OldEntity As Appointment
    ) As Appointment


    Sub SaveAndUpdateFutureAppointments(
           Appointment As Appointment,
           NotCount As Boolean
        )


    ''' <summary>
    ''' Takes the appointments together with the user's previous appointment that carries a term
    ''' number, for the given position.
    ''' </summary>
    Sub RenumberAppointmentTerms(
        PositionID As Integer,
        Appointments As IEnumerable(Of Appointment),
        PreviousUserAppointmentWithTermNumber As Appointment
    )

    Sub UpdateFutureAppointments(
        PositionID As Integer,
        AppointmentsForUserInFuture As ICollection(Of Appointment),
        PreviousUserAppointmentWithTermNumber As Appointment
    )

    ''' <summary>
    ''' Grant and removal come as a pair, each taking the Appointment that decides the permissions.
    ''' </summary>
    Sub GrantBoardMemberPermissionsAccordingToTheAppointment(Appointment As Appointment)

    Sub RemoveBoardMemberPermissionsAccordingToTheAppointment(Appointment As Appointment)


    Sub PerformStartProcedure()

    Sub PerformEndProcedure()

    Function GetAppointmentReasons(
        ShowInactive As Boolean
    ) As ICollection(Of AppointmentReasonModel)

End Interface
End Namespace
