' Appointment presentation contract covering deletion, board lists and tooltips, dashboard items,
' application-linked editing, view models, swear-in, end reasons, validations, printout templates,
' saving for multiple or single officers, and statistics per department.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.Interfaces.AppointmentInterfaces
Imports ElteVia.Models.PresentationModels.AppointmentModels
Imports ElteVia.Models.PresentationModels.PrintOutModels
Imports ElteVia.StateContainers.WrappersInterfaces.AppointmentWrappers

Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IAppointmentPresentationService

    Sub Delete(ByVal AppointmentId As Integer)

#Region "Appointment Board"

    Function LoadAppointmentBoardListModel(ByVal Filter As AppointmentFilter) As AppointmentBoardListModel

    ''' <summary>
    ''' Filters arrive as a string dictionary rather than a typed filter, unlike
    ''' LoadAppointmentBoardListModel.
    ''' </summary>
    Function GetAppointmentList(ByVal Params As IDictionary(Of String, String)) As IEnumerable(Of AppointmentListItemModel)

    Function GetTooltipModel(ByVal AppointmentID As Integer) As AppointmentTooltipModel

#End Region

#Region "DashboardAppointments"

    ''' <summary>
    ''' Take caps the number of items requested.
    ''' </summary>
    Function GetDashboardAppointments(ByVal Take As Integer) As IEnumerable(Of AppointmentListItemModel)

#End Region

#Region "Applications"

    Function GetByApplicationForEdit(ApplicationID As Integer) As ApplicationAppointmentEditModel

#End Region

#Region "Appointments"

    Function GetModel(ByVal AppointmentID As Integer) As AppointmentViewEditModel

#End Region

#Region "Siwear-In"

    Function SwearIn(ByVal Model As AppointmentSwearInModel) As AppointmentSwearInModel

#End Region

#Region "End Appointment"

    Function AppointmentReasonLookups(ShowInactive As Boolean) As IEnumerable(Of AppointmentReasonModel)

#End Region

#Region "Validations"

    ''' <summary>
    ''' Recommendation checks return keyed messages in a dictionary, while requirement checks over
    ''' IEditAppointment items return a plain message collection.
    ''' </summary>
    Function ValidateAppointmentRecommendations(ByVal Model As PreAppointmentListModel) As Dictionary(Of String, String)
    Function ValidateAppointmentRequirements(Appointments As ICollection(Of IEditAppointment)) As ICollection(Of String)

#End Region

#Region "Multiple Officers"

    Function LoadPrintoutTemplates(IDs As ICollection(Of Integer)) As ICollection(Of TemplateModelItem)

    ''' <summary>
    ''' Save is overloaded: the multiple-officer form also takes a state wrapper and returns
    ''' nothing, while the single-officer form returns a Boolean.
    ''' </summary>
    Sub Save(Model As AppointmentListEditModel, Wrapper As IEditAppointmentStateWrapper)

#End Region

#Region "Single Officer"

    Function Save(Model As AppointmentPositionModel) As Boolean

#End Region

#Region "Statistics"

    ''' <summary>
    ''' Statistics are requested for a whole collection of department IDs in one call.
    ''' </summary>
    Function Statistic(DepartmentIds As ICollection(Of Integer)) As IEnumerable(Of AppointmentStatisticItemModel)

#End Region

End Interface
End Namespace
