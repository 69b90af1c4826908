' Declares the media-event lookups a client can request: a filtered recording summary list, one
' enhanced summary by id, and event types, optionally including inactive ones.
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.PresentationModels.MediaEventModels

Public Interface IMediaEventPresentationService
    Function GetRecordingSummaryList(Filter As MediaEventListFilter) As MediaEventRecordingSummary()
    Function GetRecordingSummaryEnhanced(id As Integer) As MediaEventRecordingSummary
    Function GetMediaEventTypes(includeInactive As Boolean) As MediaEventType()
    Function GetMediaEventTypesEnhanced(includeInactive As Boolean) As MediaEventType()
End Interface
