' Groups the current agency summary, meeting range and group lookups, API and minimum client
' versions, terminology, license flags and a proxy URL into one object. Every property only stores
' and returns its value. None is initialized, so each stays Nothing until a caller sets it.
Imports ElteVia.PresentationModels.AgencyModels
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace PresentationModels.AgencyModels
Public Class StartupData
	Public Property CurrentAgency As AgencySummaryView
		Get
			Return _CurrentAgency
		End Get
		Set(value As AgencySummaryView)
			_CurrentAgency = value
		End Set
	End Property

	Public Property MeetingRanges As List(Of Lookup)
	Public Property MeetingGroups As List(Of Lookup)

	Public Property APIVersion As Version
		Get
			Return _APIVersion
		End Get
		Set(value As Version)
			_APIVersion = value
		End Set
	End Property

	''' <summary>
	''' Stored as System.Version rather than text, so versions compare numerically: 2.10 ranks above
	''' 2.9, where a string comparison would rank it below.
	''' </summary>
	Public Property MinimumClientVersion As Version
		Get
			Return _MinimumClientVersion
		End Get
		Set(value As Version)
			_MinimumClientVersion = value
		End Set
	End Property

	Public Property Terminology As TerminologyHelper
		Get
			Return _Terminology
		End Get
		Set(value As TerminologyHelper)
			_Terminology = value
		End Set
	End Property

	''' <summary>
	''' Set independently of CurrentAgency; this class does not check that both describe the same
	''' agency.
	''' </summary>
	Public Property LicenseInfo As AgencyLicenseInfo
		Get
			Return _LicenseInfo
		End Get
		Set(value As AgencyLicenseInfo)
			_LicenseInfo = value
		End Set
	End Property

	Public Property ProxyURL As String
		Get
			Return _ProxyURL
		End Get
		Set(value As String)
			_ProxyURL = value
		End Set
	End Property

	Private _CurrentAgency As AgencySummaryView
	Private _APIVersion As Version
	Private _MinimumClientVersion As Version
	Private _Terminology As TerminologyHelper
	Private _LicenseInfo As AgencyLicenseInfo
	Private _ProxyURL As String
End Class
End Namespace
