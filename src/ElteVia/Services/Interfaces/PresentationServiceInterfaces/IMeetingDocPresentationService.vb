' Contract for meeting document operations: saving general data, reading it by ID or by filter,
' starting a new document from clone, template and type lookups, listing headers and statuses,
' renumbering, custom fields, history and external links. Create and update share one call, which
' returns the resulting general model.
Imports M2Common.Model.Abstraction
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.MeetingDocModels


Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IMeetingDocPresentationService 

    Function CreateOrUpdateMeetingDocGeneral(doc As MeetingDocCreateModel) As MeetingDocGeneralModel

    Function GetMeetingDocGeneralByID(id As Integer) As MeetingDocGeneralModel

    Function GetMeetingDocGeneralByFilter(filter As FilterModel.MeetingDocFilter) As MeetingDocGeneralModel

    Function GetNewMeetingDoc(Clone As LookupModels.Lookup,
                              Template As LookupModels.Lookup,
                              DocType As LookupModels.Lookup) As MeetingDocGeneralModel

    Function GetStatusList(Filter As FilterModel.MeetingDocFilter) As IEnumerable(Of Models.PresentationModels.MeetingDocModels.MeetingDocStatusView)

    Function GetList(Filter As FilterModel.MeetingDocFilter) As IEnumerable(Of MeetingDocHeader)

    ''' <summary>
    ''' Returns headers in both modes; the Boolean is the caller's only switch between them.
    ''' </summary>
    Function ReformatNumbers(MeetingDocType As LookupModels.Lookup, PreviewOnly As Boolean) As IEnumerable(Of MeetingDocHeader)

    Function GetCustomFields(id As Integer) As MeetingDocCustomFieldsModel

    Function UpdateCustomFields(customFields As MeetingDocCustomFieldsModel) As MeetingDocCustomFieldsModel

    Function GetMeetingDocHistory(filter As FilterModel.MeetingDocFilter) As MeetingDocHistoryModel

    ''' <summary>
    ''' Takes a Long ID where the other ID lookups here take Integer.
    ''' </summary>
    Function GetExternalLinks(id As Long) As ExternalLinksView
End Interface
End Namespace
