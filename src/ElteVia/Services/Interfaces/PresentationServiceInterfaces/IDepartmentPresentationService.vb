Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.PresentationModels.DepartmentModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.ApiModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.PublicApiModels
Imports MinuteTraqMisc.Enums

Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IDepartmentPresentationService

#Region "List"

    Function GetDepartmentFormalLookup(ByVal ID As Integer) As Lookup

    ''' <summary>
    ''' Gets the billing entities detail data
    ''' </summary>
    ''' <param name="ID">Billing Entity ID</param>
    Function GetDetails(ByVal ID As Integer) As DepartmentDetailsModel

    ''' <summary>
    ''' An internal model, separate from the DepartmentDetailsModel that GetDetails returns.
    ''' </summary>
    Function GetDepartmentDetailInternalModel(ID As Integer) As DepartmentDetailInternalModel

    ''' <summary>
    ''' Gets the billing entities list data
    ''' </summary>
    Function GetDepartmentListModel() As DepartmentListModel

    ''' <summary>
    ''' Read the order with GetMeetingGroupReorderModels and write it with SaveOrder.
    ''' ResetMeetingGroupsOrder takes no items.
    ''' </summary>
    Function GetMeetingGroupReorderModels() As ICollection(Of MeetingGroupReorderItemModel)
    Sub SaveOrder(Items As ICollection(Of MeetingGroupReorderItemModel))

    Function GetTooltipModel(ByVal DepartmentID As Integer) As DepartmentTooltipModel

    ''' <summary>
    ''' Saving a collection returns only a Boolean, while saving a single model returns a model.
    ''' </summary>
    Function Save(Model As ICollection(Of DepartmentDetailInternalModel)) As Boolean
    Function Save(Model As DepartmentDetailInternalModel) As DepartmentDetailInternalModel

    ''' <summary>
    ''' Params is a raw string dictionary rather than a typed filter.
    ''' </summary>
    Function GetDepartmentsList(Params As IDictionary(Of String, String)) As IEnumerable(Of DepartmentListItemModel)

    ''' <summary>
    ''' Gets the list of lookups by search string
    ''' </summary>
    ''' <param name="SearchString">Search string</param>
    Function GetLookups(ByVal SearchString As String, ByVal Filter As DepartmentFilterOptions, ByVal PositionDetailFilter As DepartmentPositionsDetail) As IEnumerable(Of MeetingGroupLookupModel)

    ''' <summary>
    ''' An overload with no arguments. The other GetLookups takes a search string and filters.
    ''' </summary>
    Function GetLookups() As ICollection(Of Lookup)

    Function GetLookupsWithMeetings() As IEnumerable(Of Lookup)

#Region "Department Types"

    Function GetOrgGroupTypes(ByVal OnlyActive As Boolean) As IEnumerable(Of Lookup)

    ''' <summary>
    ''' DepartmentID is nullable, so callers may pass Nothing.
    ''' </summary>
    Function GetParentDepartmentsLookup(ByVal DepartmentID? As Integer) As IEnumerable(Of Lookup)

#End Region

#End Region

#Region "Search"

    ''' <summary>
    ''' Gets the list of lookups by search string
    ''' </summary>
    ''' <param name="SearchString">Search string</param>
    Function Search(ByVal SearchString As String) As IEnumerable(Of Lookup)

    ''' <summary>
    ''' Takes a name and an ID together and answers with a Boolean.
    ''' </summary>
    Function Any(ByVal DepartmentName As String, ByVal DepartmentID As Integer) As Boolean

#End Region

#Region "Select Members"

    ''' <summary>
    ''' Gets the users list for specified billing entities
    ''' </summary>
    ''' <param name="DepartmentID">Billing Entity ID</param>
    Function GetDepartmentMembers(ByVal DepartmentID As Integer) As ICollection(Of DepartmentUserEditModel)

#End Region

#Region "Delete"

    ''' <summary>
    ''' Deletes the Department
    ''' </summary>
    ''' <param name="DepartmentId">Department ID</param>
    Sub Delete(ByVal DepartmentId As Integer)

#End Region

#Region "Bulk Update"

    ''' <summary>
    ''' Applies one action to many departments and reports it as a BulkOperationResult.
    ''' </summary>
    Function ApplyActionToDepartments(ByVal Model As PerformDepartmentActionModel) As BulkOperationResult

#End Region

#Region "Public Departments"

    ''' <summary>
    ''' The public models are separate types from the internal department models above.
    ''' </summary>
    Function GetPublicDepartmentsList() As ICollection(Of DepartmentPublicShortModel)

    Function GetPublicDepartment(ID As Integer) As DepartmentPublicModel

    Function GetMembers(ID As Integer) As ICollection(Of MemberDetails)

#End Region

    Sub ResetMeetingGroupsOrder()

End Interface
End Namespace
