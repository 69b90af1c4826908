' Contract for loading a meeting document type by ID, saving one and getting the model for a new
' one.
Imports ElteVia.Models.PresentationModels.MeetingDocTypeModels

Namespace PresentationServiceInterfaces
Public Interface IMeetingDocTypePresentationService

    Function GetByID(ByVal ID As Integer) As MeetingDocTypeModel

    Function Update(ByVal model As MeetingDocTypeModel) As MeetingDocTypeModel

    Function GetNewMeetingDocType() As MeetingDocTypeModel

End Interface
End Namespace
