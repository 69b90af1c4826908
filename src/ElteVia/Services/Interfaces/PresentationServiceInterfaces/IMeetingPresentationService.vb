' Contract for reading meeting lists, recording summaries and dropdown items, each driven by a
' MeetingListFilter, plus one write that sets a meeting's recording start time.
Imports MinuteTraqMisc.FilterModel
Imports ElteVia.Models.PresentationModels.MeetingModels
Imports M2Common.Model.Abstraction
Imports ElteVia.PresentationModels.MeetingModels
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface IMeetingPresentationService

    Function GetList(ByVal MeetingListFilter As MeetingListFilter) As List(Of Models.PresentationModels.MeetingModels.MeetingListItemModel)

    Function GetListWithMeetingType(MeetingListFilter As MeetingListFilter) As List(Of MeetingListItemModelWithMeetingType)

    Function GetRecordingSummaryList(Filter As MeetingListFilter) As List(Of MeetingRecordingSummary)

    Function GetRecordingSummaryEnhanced(id As Integer) As MeetingRecordingSummary

    Function GetDropdownList(Filter As MeetingListFilter) As List(Of Models.PresentationModels.MeetingModels.MeetingSummary)

    ''' <summary>
    ''' startTimeDelta is UInteger, so a negative offset cannot be passed; the outcome comes back
    ''' only as a Boolean.
    ''' </summary>
    Function UpdateRecordingTimestampStart(meetingID As Integer, startTime As Date, startTimeDelta As UInteger) As Boolean

End Interface
End Namespace
