''' <summary>
''' Presenter pages numbered from 1; no member has value 0.
''' </summary>
Public Enum EBPresenterPage
    MeetingInfo = 1
    Agenda = 2
    VoteSummary = 3
    SpeakerQueue = 4
End Enum
