' Routes meeting-document queries to the remote controller. The general view and the history both
' POST the same MeetingDocFilter as the body, to "ByFilter" and "History". External links are a
' GET keyed by the document's Long ID, e.g. "42/ExternalLinks".
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.PresentationModels.MeetingDocModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class MeetingDocPresentationServiceRemote

        Public Function GetMeetingDocGeneralByFilter(filter As MeetingDocFilter) As MeetingDocGeneralModel Implements IMeetingDocPresentationService.GetMeetingDocGeneralByFilter
            Return Post(Of MeetingDocFilter, MeetingDocGeneralModel)("ByFilter", filter)
        End Function

        Public Function GetMeetingDocHistory(filter As MeetingDocFilter) As MeetingDocHistoryModel Implements IMeetingDocPresentationService.GetMeetingDocHistory
            Return Post(Of MeetingDocFilter, MeetingDocHistoryModel)("History", filter)
        End Function

        Public Function GetExternalLinks(id As Long) As ExternalLinksView Implements IMeetingDocPresentationService.GetExternalLinks
            Return [Get](Of ExternalLinksView)(id & "/ExternalLinks", Nothing)
        End Function

    End Class
End Namespace
