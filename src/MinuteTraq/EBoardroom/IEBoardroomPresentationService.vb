' Declares the eBoardroom presentation service: authentication, auto-start, polling of client
' messages, resending of queued speaker signups, and reads of logo, meeting info and connection
' status.
Imports System.Drawing
Imports EBoardroom
Imports ElteVia.PresentationModels.SpeakerSignupModels

Namespace EBoardroom
Public Interface IEBoardroomPresentationService
    Sub Authenticate()
    ''' <summary>
    ''' Force defaults to False, so a call with no argument behaves as a plain check.
    ''' </summary>
    Sub CheckAutoStart(Optional ByVal force As Boolean = False)
    Sub CheckClientMessages(ByVal clientAction As Action(Of EBMessageType))
    ''' <summary>
    ''' The queue is passed ByRef, so an implementation may replace the caller's queue variable
    ''' itself.
    ''' </summary>
    Sub ProcessUnsentMessages(ByRef queue As Queue(Of SpeakerSignupCreateModel))
    ''' <summary>
    ''' The Boolean reports success, and the logo is returned through the ByRef argument.
    ''' </summary>
    Function TryGetLogo(ByRef logo As Bitmap) As Boolean
    Function TryGetMeetingInfo(ByRef value As MeetingsDisplayModel) As Boolean
    ''' <summary>The connection state the kiosk and the speaker pages read before using the service.</summary>
    ReadOnly Property Connection As Global.EBoardroom.Communication.IConnection
    ReadOnly Property IsOffline As Boolean
    ReadOnly Property IsRunning As Boolean
    ReadOnly Property IsErrored As Boolean
    ReadOnly Property ConnectionLastErrorMessage As String
    ReadOnly Property SpeakerSignupCommentRequired As Boolean
End Interface
End Namespace
