' Client for media-event recording summaries and event types under the "MediaEvent" route. Each
' recording lookup exists in a blocking form and in an Async form. The Async form builds the
' identical path and hands its result and error callbacks to GetAsync.
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.PresentationModels.MediaEventModels

Namespace RemoteClient
    Public Class MediaEventPresentationServiceRemote : Inherits RemoteClientBase : Implements IMediaEventPresentationService

        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("MediaEvent", connectionInfo, fnIsConnected)
        End Sub

        Public Function GetRecordingSummaryList(Filter As MediaEventListFilter) As MediaEventRecordingSummary() Implements IMediaEventPresentationService.GetRecordingSummaryList
            ' The FilterUtil.GetQueryString output is appended directly after "RecordingSummary"
            ' with no separator added here, so any "?" has to come from GetQueryString itself.
            Return [Get](Of MediaEventRecordingSummary())("RecordingSummary" & FilterUtil.GetQueryString(Filter), Nothing)
        End Function

        Public Function GetRecordingSummaryEnhanced(id As Integer) As MediaEventRecordingSummary Implements IMediaEventPresentationService.GetRecordingSummaryEnhanced
            ' The id is concatenated as text; for example, id 12 gives
            ' "RecordingSummaryEnhanced?id=12".
            Return [Get](Of MediaEventRecordingSummary)("RecordingSummaryEnhanced?id=" & id, Nothing)
        End Function

        Public Sub GetRecordingSummaryListAsync(Filter As MediaEventListFilter, fnResult As Action(Of List(Of MediaEventRecordingSummary)), fnError As Action(Of Exception))
            GetAsync(Of List(Of MediaEventRecordingSummary))("RecordingSummary" & FilterUtil.GetQueryString(Filter), fnResult, fnError)
        End Sub

        Public Sub GetRecordingSummaryEnhancedAsync(id As Long, fnResult As Action(Of MediaEventRecordingSummary), fnError As Action(Of Exception))
            GetAsync(Of MediaEventRecordingSummary)("RecordingSummaryEnhanced?id=" & id, fnResult, fnError)
        End Sub

        Public Function GetMediaEventTypes(includeInactive As Boolean) As MediaEventType() Implements IMediaEventPresentationService.GetMediaEventTypes
            ' A Boolean concatenates as "True" or "False", giving for example
            ' "MediaEventType?IncludeInactive=False".
            Return [Get](Of MediaEventType())("MediaEventType?IncludeInactive=" & includeInactive, Nothing)
        End Function

        Public Function GetMediaEventTypesEnhanced(includeInactive As Boolean) As MediaEventType() Implements IMediaEventPresentationService.GetMediaEventTypesEnhanced
            ' Sends the same query as GetMediaEventTypes, but to the "MediaEventTypesEnhanced"
            ' path (plural, unlike "MediaEventType").
            Return [Get](Of MediaEventType())("MediaEventTypesEnhanced?IncludeInactive=" & includeInactive, Nothing)
        End Function
    End Class

End Namespace
