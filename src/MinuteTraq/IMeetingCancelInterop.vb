Imports ElteVia

Friend Interface IMeetingCancelInterop

    ''' <summary>
    ''' Setting this property marks the MeetingGroupID as changed. Getting this property also checks for external changes.
    ''' </summary>
    Property CurrentMeetingGroupID() As Integer

    ''' <summary>
    ''' CancelMeeting receives the whole request view, so callers assemble every cancellation detail
    ''' first.
    ''' </summary>
    Sub CancelMeeting(ByVal request As Models.PresentationModels.MeetingModels.CancelMeetingRequestView)

End Interface
