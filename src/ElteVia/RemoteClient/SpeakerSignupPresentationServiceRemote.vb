' Client-side implementation of the speaker signup presentation service, built on RemoteClientBase
' with "Meeting" given to the base. It reads speaker lists and signup info, and it submits signups
' and speaker updates. It also moves clerk comment files: uploads go through UploadStream to one
' of two paths chosen by a flag, and downloads go through DownloadAndCacheFile with a matching
' data file type. The constructor also stores an ILocalFileHelperService in LocalFileHelper.
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MeetingModels
Imports ElteVia.PresentationModels.OrganizationModels
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports ElteVia.PresentationModels.UserModels
Imports ElteVia.PresentationServiceInterfaces
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient

  Partial Public Class SpeakerSignupPresentationServiceRemote
    Inherits RemoteClientBase
    Implements ISpeakerSignupPresentationService

    ''' <summary>
    ''' LocalFileHelper is set after MyBase.New because the base constructor call must be the first
    ''' statement.
    ''' </summary>
    Public Sub New(connectionInfo As ConnectionInfo, localFileService As ILocalFileHelperService, fnIsConnected As Func(Of Boolean))
      MyBase.New("Meeting", connectionInfo, fnIsConnected)
      LocalFileHelper = localFileService
    End Sub
#Region " Read "
    Public Function GetSpeakers(MeetingID As Integer) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakers
      Return [Get](Of SpeakerSignupOutlineView())(MeetingID & "/Speakers", Nothing)
    End Function

    Public Sub GetSpeakersAsync(MeetingId As Integer, fnResponse As Action(Of SpeakerSignupOutlineView()), fnError As Action(Of Exception))
      GetAsync(MeetingId & "/Speakers", fnResponse, fnError)
    End Sub


    ''' <summary>
    ''' This overload reads a list from "SpeakerSignupInfo" and converts it to an array; the
    ''' overload taking an ID reads a single model from "{MeetingID}/SpeakerSignupInfo".
    ''' </summary>
    Public Function GetSpeakerSignupInfo() As SpeakerSignupInfoModel() Implements ISpeakerSignupPresentationService.GetSpeakerSignupInfo
      Return [Get](Of List(Of SpeakerSignupInfoModel))("SpeakerSignupInfo", Nothing).ToArray()
    End Function

    Public Function GetSpeakerSignupInfo(MeetingID As Integer) As SpeakerSignupInfoModel Implements ISpeakerSignupPresentationService.GetSpeakerSignupInfo
      Return [Get](Of SpeakerSignupInfoModel)(MeetingID & "/SpeakerSignupInfo", Nothing)
    End Function


#End Region '--------------------------------------------------------------------

#Region " Create, Update "

    ''' <summary>
    ''' Signups are sent with PUT to "SignUpToSpeak", while UpdateSpeakers posts the whole edited
    ''' array to "Speakers" and returns the server's list as an array.
    ''' </summary>
    Public Function SignupToSpeak _
      (Speaker As SpeakerSignupCreateModel) As SpeakerSignupResponse Implements ISpeakerSignupPresentationService.SignupToSpeak
      Return Put(Of SpeakerSignupCreateModel, SpeakerSignupResponse)("SignUpToSpeak", Speaker, Nothing)
    End Function

    Public Function UpdateSpeakers(Speakers As SpeakerSignupOutlineView()) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.UpdateSpeakers
      Return Post(Of SpeakerSignupOutlineView(), List(Of SpeakerSignupOutlineView))("Speakers", Speakers).ToArray()
    End Function

#End Region '--------------------------------------------------------------------

    ''' <summary>
    ''' isMinutesComment picks the endpoint: True uploads to "SpeakerSignupMinutesComments" and
    ''' False to "SpeakerSignupAgendaComments". The stream, format and progress callback are
    ''' forwarded unchanged, and the server's FileToken is returned.
    ''' </summary>
    Public Function UploadTemporaryClerkCommentsFile(stream As IO.Stream, isMinutesComment As Boolean, fileFormat As String, progressCallback As Action(Of FileTransferProgress)) As MinuteTraqMisc.FileToken Implements ISpeakerSignupPresentationService.UploadTemporaryClerkCommentsFile
      If isMinutesComment Then
        Return UploadStream(Of MinuteTraqMisc.FileToken)("SpeakerSignupMinutesComments", stream, fileFormat, progressCallback)
      Else
        Return UploadStream(Of MinuteTraqMisc.FileToken)("SpeakerSignupAgendaComments", stream, fileFormat, progressCallback)
      End If
    End Function

    ''' <summary>
    ''' The ID appears in the path and again as its own argument alongside the agenda file type, so
    ''' 7 gives "SpeakerSignupAgendaComments/7"; the minutes variant mirrors this with its own path
    ''' and type.
    ''' </summary>
    Public Function DownloadClerkAgendaCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkAgendaCommentsFile
      Return DownloadAndCacheFile("SpeakerSignupAgendaComments/" & id, id, Enums.DataFileType.SpeakerSignupItemAgendaComments)
    End Function

    Public Function DownloadClerkMinutesCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkMinutesCommentsFile
      Return DownloadAndCacheFile("SpeakerSignupMinutesComments/" & id, id, Enums.DataFileType.SpeakerSignupItemMinutesComments)
    End Function
  End Class

End Namespace
