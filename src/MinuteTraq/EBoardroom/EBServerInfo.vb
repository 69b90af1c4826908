Imports System.Net
Imports ElteVia
Imports ElteVia.PresentationModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports EBoardroom.Communication
Imports ElteVia.PresentationModels.SpeakerSignupModels

Namespace EBoardroom
    ''' <summary>
    ''' Every member either does nothing or returns a fixed empty result, so callers holding this
    ''' instance get no speakers, files, logo or meeting data, and no calls reach a server.
    ''' </summary>
    Class NullService
        Implements ISpeakerSignupPresentationService, IEBoardroomPresentationService

        ''' <summary>
        ''' The speaker-signup members all return Nothing rather than empty arrays or models, so
        ''' callers must check for Nothing before using the result.
        ''' </summary>
        Public Function GetSpeakers(MeetingID As Integer) As SpeakerSignupModels.SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakers
            Return Nothing
        End Function

        Public Function GetSpeakersForItem(item As MinuteTraqMisc.LookupModels.TypedLookup) As SpeakerSignupModels.SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakersForItem
            Return Nothing
        End Function

        Public Function GetSpeakerSignupInfo() As PresentationModels.SpeakerSignupModels.SpeakerSignupInfoModel() Implements ISpeakerSignupPresentationService.GetSpeakerSignupInfo
            Return Nothing
        End Function

        Public Function GetSpeakerSignupInfo(MeetingID As Integer) As PresentationModels.SpeakerSignupModels.SpeakerSignupInfoModel Implements ISpeakerSignupPresentationService.GetSpeakerSignupInfo
            Return Nothing
        End Function

        Public Function SignupToSpeak(Speaker As PresentationModels.SpeakerSignupModels.SpeakerSignupCreateModel) As SpeakerSignupModels.SpeakerSignupResponse Implements ISpeakerSignupPresentationService.SignupToSpeak
            Return Nothing
        End Function

        Public Function UpdateSpeakers(Speakers As PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView()) As PresentationModels.SpeakerSignupModels.SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.UpdateSpeakers
            Return Nothing
        End Function

        Public Function UploadTemporaryClerkCommentsFile(stream As IO.Stream,
                                                         isMinutesComment As Boolean,
                                                         fileFormat As String,
                                                         progressCallback As Action(Of MinuteTraqMisc.FileTransferProgress)) As MinuteTraqMisc.FileToken Implements ISpeakerSignupPresentationService.UploadTemporaryClerkCommentsFile
            ' Do nothing
            Return Nothing
        End Function

        Public Function DownloadClerkAgendaCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkAgendaCommentsFile
            ' Do nothing
            Return Nothing
        End Function

        Public Function DownloadClerkMinutesCommentsFile(id As Integer) As MinuteTraqMisc.DownloadStreamDataModel Implements ISpeakerSignupPresentationService.DownloadClerkMinutesCommentsFile
            ' Do nothing
            Return Nothing
        End Function

        Public Sub Authenticate() Implements IEBoardroomPresentationService.Authenticate
            ' Do nothing
        End Sub

        Public Sub CheckAutoStart(Optional force As Boolean = False) Implements IEBoardroomPresentationService.CheckAutoStart
            ' Do nothing
        End Sub
        Public Sub CheckClientMessages(clientAction As Action(Of Global.EBoardroom.EBMessageType)) Implements IEBoardroomPresentationService.CheckClientMessages
            ' Do nothing
        End Sub

        ''' <summary>
        ''' IsOffline is True while IsRunning and IsErrored are False, which describes a stopped
        ''' service that is not in an error state.
        ''' </summary>
        Public ReadOnly Property IsOffline As Boolean Implements IEBoardroomPresentationService.IsOffline
            Get
                Return True
            End Get
        End Property

        Public ReadOnly Property IsRunning As Boolean Implements IEBoardroomPresentationService.IsRunning
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property SpeakerSignupCommentRequired As Boolean Implements IEBoardroomPresentationService.SpeakerSignupCommentRequired
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The logo is set to Nothing before the method returns False, so the caller's reference is
        ''' cleared.
        ''' </summary>
        Function TryGetLogo(ByRef logo As Bitmap) As Boolean Implements IEBoardroomPresentationService.TryGetLogo
            logo = Nothing
            Return False
        End Function

        Public ReadOnly Property IsErrored As Boolean Implements IEBoardroomPresentationService.IsErrored
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Unlike TryGetLogo, this returns False without assigning value, so the caller's variable
        ''' keeps whatever it held before the call.
        ''' </summary>
        Function TryGetMeetingInfo(ByRef value As MeetingsDisplayModel) As Boolean Implements IEBoardroomPresentationService.TryGetMeetingInfo
            Return False
        End Function

        Sub ProcessUnsentMessages(ByRef queue As Queue(Of SpeakerSignupCreateModel)) Implements IEBoardroomPresentationService.ProcessUnsentMessages
            ' Do nothing
        End Sub

        ''' <summary>
        ''' Each read asks ConnectionFactory for a new empty connection; no instance is stored here.
        ''' </summary>
        ReadOnly Property Connection As IConnection Implements IEBoardroomPresentationService.Connection
            Get
                Return ConnectionFactory.CreateEmptyConnection()
            End Get
        End Property

        ReadOnly Property ConnectionLastErrorMessage As String Implements IEBoardroomPresentationService.ConnectionLastErrorMessage
            Get
                Return String.Empty
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Only a parameterless constructor is declared, so instances use the base Exception default
    ''' message.
    ''' </summary>
    Class InvalidMeetingServiceException : Inherits Exception
        Public Sub New()
        End Sub
    End Class
End Namespace

''' <summary>
''' Read-only record of one discovered server, filled once from an announcement string and changed
''' afterwards only through UpdateIp.
''' </summary>
Public Class EBServerInfo
    Private miProviderType As EBServerProviderType
    Private moIP As IPEndPoint
    Private msDescription As String
    Private maUserNames() As String
    Private msServerName As String
    Private msMeetingId As String
    Private msServerIP As String

    Public ReadOnly Property IPEndPoint() As IPEndPoint
        Get
            Return moIP
        End Get
    End Property
    Public ReadOnly Property ProviderType() As EBServerProviderType
        Get
            Return miProviderType
        End Get
    End Property
    Public ReadOnly Property Description() As String
        Get
            Return msDescription
        End Get
    End Property
    Public ReadOnly Property UserNames() As String()
        Get
            Return maUserNames
        End Get
    End Property
    Public ReadOnly Property ServerName() As String
        Get
            Return msServerName
        End Get
    End Property
    Public ReadOnly Property MeetingId() As String
        Get
            Return msMeetingId
        End Get
    End Property
    Public ReadOnly Property ServerIP() As String
        Get
            Return msServerIP
        End Get
    End Property
    ''' <summary>
    ''' sData holds tab-separated fields: name, label, comma-separated user names, then the meeting
    ''' ID and server IP in either order. Fields that are absent leave their properties as Nothing.
    ''' </summary>
    Public Sub New(ByVal oProvider As EBServerInfoProvider, ByVal oIP As IPEndPoint, ByVal sData As String)
        Dim maData() As String
        miProviderType = oProvider.ProviderType

        maData = sData.Split(Chr(9))
        msServerName = maData(0).Trim

        If maData.Length >= 3 Then maUserNames = maData(2).Split(Chr(44))

        'OLD server info data is passed with a Meeting ID, there won't be a server IP.
        If maData.Length = 4 Then msMeetingId = maData(3)

        ' If this is new format, check for meeting IDs and IP address
        If maData.Length >= 5 Then
            Dim miId As Integer
            If Integer.TryParse(maData(3), miId) Then
                msMeetingId = maData(3)
                msServerIP = maData(4)
            Else
                msMeetingId = maData(4)
                msServerIP = maData(3)
            End If
        End If

        'When the server sent a broadcast, use the server's own IP address
        'if it was passed, and only use the broadcast address when the
        'server's address isn't available.
        If oIP.Address.Equals(IPAddress.Broadcast) Then
            Dim msIPAddr As System.Net.IPAddress = Nothing
            ' The server IP replaces a broadcast source only when it is non-empty and parses as an
            ' address; the port always comes from the received endpoint.
            If Not M2Common.Util.Empty(msServerIP) AndAlso System.Net.IPAddress.TryParse(msServerIP, msIPAddr) Then
                moIP = New IPEndPoint(msIPAddr, oIP.Port)
            Else
                moIP = oIP
            End If
        Else
            moIP = oIP
        End If

        If maData.Length >= 2 Then msDescription = msServerName & " - " & maData(1).Trim & " (" & moIP.ToString & ")"
    End Sub

    ''' <summary>
    ''' The endpoint is replaced unconditionally, even when the description has no text to update.
    ''' </summary>
    Public Sub UpdateIp(address As IPEndPoint)
        moIP = address
        If msDescription Is Nothing Then Return

        ' This uses the last "(" and the last ")" in the description. If they are missing or
        ' out of order, only the endpoint changes and the text is left as it is.
        Dim originalAddressIndex = msDescription.LastIndexOf("(")
        Dim originalAddressEndIndex = msDescription.LastIndexOf(")")
        Dim bothBracketsExist = originalAddressIndex >= 0 And originalAddressEndIndex >= 0
        Dim isOpeningBracketBeforeClosingBracket = originalAddressEndIndex > originalAddressIndex
        If bothBracketsExist And isOpeningBracketBeforeClosingBracket Then
            Dim originalAddress As String = msDescription.Substring(originalAddressIndex, originalAddressEndIndex - originalAddressIndex + 1)
            Dim newAddress As String = "(" & address.ToString() & ")"
            msDescription = msDescription.Substring(0, originalAddressIndex) & newAddress & msDescription.Substring(originalAddressIndex + originalAddress.Length)
        End If
    End Sub
End Class
