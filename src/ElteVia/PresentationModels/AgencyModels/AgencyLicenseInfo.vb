' Holds an agency's feature flags and licensing values. The parameterized constructor copies them
' from a MinuteTraqAgencyModel; after the empty constructor they are set directly. Four read-only
' properties return a renamed flag's value, so both names read one stored value.
Namespace PresentationModels.AgencyModels
Public Class AgencyLicenseInfo
	Public Sub New()

	End Sub

	''' <summary>
	''' Each source flag maps to a differently named property here, for example HasMinuteTraq into
	''' HasAgendasAndMinutes. Agency must not be Nothing, or the first assignment throws a
	''' NullReferenceException.
	''' </summary>
	Public Sub New(ByVal Agency As Models.PresentationModels.AgencyModels.MinuteTraqAgencyModel)
		Me.HasAgendasAndMinutes = Agency.HasMinuteTraq
		Me.HasCivicStreaming = Agency.HasMediaTraq
		Me.HasCivicStreamingHD = Agency.HasMediaTraqHD
		Me.HasDigitalBoardroom = Agency.HasEBoardroom
		Me.HasESignatures = Agency.HasESignatures
		Me.HasBoardsAndCommissions = Agency.HasBoardTraq
		Me.EncryptedESignatureAccessToken = Agency.EncryptedESignatureAccessToken
		Me.MeetingGroupLimit = Agency.MeetingGroupLimit
		Me.TallerioPlatformIntegrationEnabled = Agency.TallerioPlatformIntegrationEnabled
		Me.UseTallerioStreamingEngine = Agency.UseTallerioStreamingEngine
	End Sub

	Public Property HasAgendasAndMinutes As Boolean
	Public Property HasCivicStreaming As Boolean
	Public Property HasCivicStreamingHD As Boolean
	Public Property HasDigitalBoardroom As Boolean
	Public Property HasESignatures As Boolean
	Public Property HasBoardsAndCommissions As Boolean

	Public Property EncryptedESignatureAccessToken As String
	''' <summary>
	''' Being nullable, Nothing stays distinct from zero, though this class gives neither value any
	''' meaning.
	''' </summary>
	Public Property MeetingGroupLimit As Integer?
	Public Property TallerioPlatformIntegrationEnabled As Boolean
	Public Property UseTallerioStreamingEngine As Boolean

	''' <summary>
	''' The read-only aliases from here down have no storage of their own, so setting
	''' HasCivicStreaming also changes what HasMediaTraq returns.
	''' </summary>
	Public ReadOnly Property HasMediaTraq As Boolean
		Get
			Return Me.HasCivicStreaming
		End Get
	End Property

	Public ReadOnly Property HasMediaTraqHD As Boolean
		Get
			Return Me.HasCivicStreamingHD
		End Get
	End Property

	Public ReadOnly Property HasEBoardroom As Boolean
		Get
			Return Me.HasDigitalBoardroom
		End Get
	End Property

	Public ReadOnly Property HasBoardTraq As Boolean
		Get
			Return Me.HasBoardsAndCommissions
		End Get
	End Property
End Class
End Namespace
