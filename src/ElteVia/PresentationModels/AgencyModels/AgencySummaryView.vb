Imports ElteVia.PresentationModels.ApplicationModels
Imports ElteVia.PresentationModels.DocumentModels

Namespace PresentationModels.AgencyModels
''' <summary>
''' Summary of the current agency, held by StartupData.CurrentAgency. FormalName, ServerURL,
''' TimeZone and UseTallerioStreamingEngine use explicit backing fields. All other members are
''' auto-properties.
''' </summary>
Public Class AgencySummaryView
	Public Property ID As Integer
	Public Property Name As String
	Public Property FormalName As String
		Get
			Return _FormalName
		End Get
		Set(value As String)
			_FormalName = value
		End Set
	End Property

	Public Property ServerURL As String
		Get
			Return _ServerURL
		End Get
		Set(value As String)
			_ServerURL = value
		End Set
	End Property
	Public Property Logo As DataFileModel

	Public Property TimeZone As String
		Get
			Return _TimeZone
		End Get
		Set(value As String)
			_TimeZone = value
		End Set
	End Property
	Public Property UseTallerioStreamingEngine As Boolean
		Get
			Return _UseTallerioStreamingEngine
		End Get
		Set(value As Boolean)
			_UseTallerioStreamingEngine = value
		End Set
	End Property

	Private _FormalName As String
	Private _ServerURL As String
	Private _TimeZone As String
	Private _UseTallerioStreamingEngine As Boolean
End Class
End Namespace
