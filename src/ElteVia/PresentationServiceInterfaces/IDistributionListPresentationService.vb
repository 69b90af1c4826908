' Lists distribution list summaries and searches lookups by text. Search takes a nullable
' ExistingID, so Nothing is an accepted value.
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.DistributionListModels

Namespace PresentationServiceInterfaces
Public Interface IDistributionListPresentationService

#Region "List"

    Function GetLists() As DistributionListSummaryView()

#End Region

#Region "Search"

    Function Search(ByVal SearchString As String, ByVal ExistingID As Integer?) As ICollection(Of Lookup)

#End Region

End Interface
End Namespace
