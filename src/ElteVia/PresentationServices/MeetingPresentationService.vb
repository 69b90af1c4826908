' Binds the meeting document-type contract to this partial class. Each method is wired by an
' explicit Implements clause, so callers typed as IMeetingDocTypePresentationService reach it, and
' renaming a method here keeps the binding as long as its Implements clause stays.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.MeetingDocTypeModels
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationServiceInterfaces
Imports ElteVia.StateContainers.DataStorageContainer

Namespace PresentationServices
Partial Public Class MeetingPresentationService
    Implements IMeetingDocTypePresentationService

#Region "General"

    Public Function GetByID(ByVal ID As Integer) As MeetingDocTypeModel Implements IMeetingDocTypePresentationService.GetByID

    End Function

    Public Function Update(ByVal model As MeetingDocTypeModel) As MeetingDocTypeModel Implements IMeetingDocTypePresentationService.Update

    End Function

    Public Function GetNewMeetingDocType() As MeetingDocTypeModel Implements IMeetingDocTypePresentationService.GetNewMeetingDocType

    End Function


#End Region

End Class
End Namespace
