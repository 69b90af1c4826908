' Builds the distribution-list search route, escaping the text and treating Nothing as empty, then
' returns the matching lookups as a list through the ICollection interface.
Imports MinuteTraqMisc.LookupModels

Namespace RemoteClient
    Partial Public Class DistributionListPresentationServiceRemote

        ''' <summary>
        ''' ExistingID, when given, is sent too, e.g. "Search?Text=board&amp;ExistingID=3".
        ''' </summary>
        Public Function Search(SearchString As String, ExistingID As Integer?) As ICollection(Of Lookup) Implements PresentationServiceInterfaces.IDistributionListPresentationService.Search
            Dim sAction As String = "Search?Text=" & Uri.EscapeDataString(If(SearchString, String.Empty))
            ' Without a value, no ExistingID parameter is added at all.
            If ExistingID.HasValue Then sAction &= "&ExistingID=" & ExistingID.Value
            Return [Get](Of List(Of Lookup))(sAction, Nothing)
        End Function

    End Class
End Namespace
