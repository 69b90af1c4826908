' Contract for speaker sign-up: registering a speaker, reading and updating the speakers of a
' meeting or item, reading sign-up info, and uploading and downloading clerk comment files for
' agendas and minutes.
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports MinuteTraqMisc
Namespace Services.Interfaces.PresentationServiceInterfaces
Public Interface ISpeakerSignupPresentationService

    Function SignupToSpeak(Speaker As SpeakerSignupCreateModel) As SpeakerSignupResponse

    Function GetSpeakers(MeetingID As Integer) As SpeakerSignupOutlineView()

    Function UpdateSpeakers(Speakers As SpeakerSignupOutlineView()) As SpeakerSignupOutlineView()

    Function GetSpeakerSignupInfo(MeetingID As Integer) As SpeakerSignupInfoModel

    ''' <summary>
    ''' Overload without a meeting ID returns an array of info models instead of a single one.
    ''' </summary>
    Function GetSpeakerSignupInfo() As SpeakerSignupInfoModel()

    Function GetSpeakersForItem(item As LookupModels.TypedLookup) As SpeakerSignupOutlineView()

    ''' <summary>
    ''' The upload reports progress through progressCallback and hands back a FileToken;
    ''' isMinutesComment is the only flag distinguishing the two comment kinds.
    ''' </summary>
    Function UploadTemporaryClerkCommentsFile(stream As IO.Stream,
                                              isMinutesComment As Boolean,
                                              fileFormat As String,
                                              progressCallback As Action(Of FileTransferProgress)) As FileToken

    Function DownloadClerkAgendaCommentsFile(id As Integer) As DownloadStreamDataModel

    Function DownloadClerkMinutesCommentsFile(id As Integer) As DownloadStreamDataModel


End Interface
End Namespace
