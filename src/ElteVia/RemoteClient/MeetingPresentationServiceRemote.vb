' Client for meetings under the "Meeting" route. The list, typed-list, recording-summary and
' dropdown lookups all build their query from MeetingListFilter.QueryString after a fixed path and
' "?". Each list and summary lookup except the dropdown has an Async twin with the same path that
' passes result and error callbacks to GetAsync. One write call records a recording's start
' timestamp.
Imports System.Net.Http
Imports M2Common.Model.Abstraction
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports ElteVia.RemoteClient.Services.Interfaces
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Namespace RemoteClient
    Public Class MeetingPresentationServiceRemote : Inherits RemoteClientBase : Implements IMeetingPresentationService

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("Meeting", connectionInfo, fnIsConnected)
        End Sub

        Public Function GetList(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModel) Implements IMeetingPresentationService.GetList
            ' The path is just "?" plus the filter's query, so the request targets the route root.
            ' The filter must not be Nothing, because QueryString is read from it.
            Return [Get](Of List(Of MeetingListItemModel))("?" & MeetingListFilter.QueryString, Nothing)
        End Function

        Public Function GetListWithMeetingType(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModelWithMeetingType) Implements IMeetingPresentationService.GetListWithMeetingType
            ' Sends the same filter query as GetList, but to "ListWithMeetingType", and reads the
            ' reply into the WithMeetingType item model.
            Return [Get](Of List(Of MeetingListItemModelWithMeetingType))("ListWithMeetingType?" & MeetingListFilter.QueryString, Nothing)
        End Function

        Public Sub GetListAsync(MeetingListFilter As MeetingListFilter, fnResponse As Action(Of List(Of MeetingListItemModel)), fnError As Action(Of Exception))
            ' Builds exactly the path GetList uses. Being a Sub, it returns nothing and leaves the
            ' reply to the callbacks given to GetAsync.
            GetAsync(Of List(Of MeetingListItemModel))("?" & MeetingListFilter.QueryString, fnResponse, fnError)
        End Sub

        Public Sub GetListWithMeetingTypeAsync(MeetingListFilter As MeetingListFilter, fnResponse As Action(Of List(Of MeetingListItemModelWithMeetingType)), fnError As Action(Of Exception))
            GetAsync(Of List(Of MeetingListItemModelWithMeetingType))("ListWithMeetingType?" & MeetingListFilter.QueryString, fnResponse, fnError)
        End Sub

        Public Function GetRecordingSummaryList(Filter As MeetingListFilter) As List(Of PresentationModels.MeetingModels.MeetingRecordingSummary) Implements IMeetingPresentationService.GetRecordingSummaryList
            Return [Get](Of List(Of PresentationModels.MeetingModels.MeetingRecordingSummary))("RecordingSummary?" & Filter.QueryString, Nothing)
        End Function

        Public Function GetRecordingSummaryEnhanced(id As Integer) As PresentationModels.MeetingModels.MeetingRecordingSummary Implements IMeetingPresentationService.GetRecordingSummaryEnhanced
            ' The id is concatenated as text; for example, 7 gives
            ' "RecordingSummaryEnhanced?id=7". The Async version takes a Long but builds the same
            ' path.
            Return [Get](Of PresentationModels.MeetingModels.MeetingRecordingSummary)("RecordingSummaryEnhanced?id=" & id, Nothing)
        End Function

        Public Sub GetRecordingSummaryListAsync(MeetingListFilter As MeetingListFilter, fnResponse As Action(Of List(Of PresentationModels.MeetingModels.MeetingRecordingSummary)), fnError As Action(Of Exception))
            GetAsync(Of List(Of PresentationModels.MeetingModels.MeetingRecordingSummary))("RecordingSummary?" & MeetingListFilter.QueryString, fnResponse, fnError)
        End Sub

        Public Sub GetRecordingSummaryEnhancedAsync(id As Long, fnResponse As Action(Of PresentationModels.MeetingModels.MeetingRecordingSummary), fnError As Action(Of Exception))
            GetAsync(Of PresentationModels.MeetingModels.MeetingRecordingSummary)("RecordingSummaryEnhanced?id=" & id, fnResponse, fnError)
        End Sub

        Public Function GetDropdownList(Filter As MeetingListFilter) As List(Of Models.PresentationModels.MeetingModels.MeetingSummary) Implements IMeetingPresentationService.GetDropdownList
            ' Dropdown entries come from the "Dropdown" path with the same filter query, and are
            ' read into MeetingSummary items.
            Return [Get](Of List(Of Models.PresentationModels.MeetingModels.MeetingSummary))("Dropdown?" & Filter.QueryString, Nothing)
        End Function

        Public Function UpdateRecordingTimestampStart(mediaId As Integer, startTime As Date, startTimeDelta As UInteger) As Boolean Implements IMeetingPresentationService.UpdateRecordingTimestampStart
            ' The body joins the delta and the start time with "_". A delta of 250 gives "250_"
            ' followed by the time converted to local time in round-trip "o" format. ToLocalTime
            ' treats an Unspecified-kind value as UTC, so such a value shifts by the local offset.
            Dim timestamp As String = startTimeDelta.ToString() & "_" & startTime.ToLocalTime.ToString("o")
            ' The timestamp string is sent as the Put body to
            ' "{mediaId}/UpdateRecordingTimestampStart", and the reply is read as a Boolean.
            Return Put(Of String, Boolean)(mediaId.ToString() & "/UpdateRecordingTimestampStart", timestamp, Nothing)
        End Function

    End Class

End Namespace
