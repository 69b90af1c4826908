' Client-side department lookup service that builds its query strings by hand and hands them to
' RemoteClientBase.Get. A List is deserialized and returned directly as IEnumerable without
' copying.
Imports M2Common
Imports LM.Auth.Models
Imports MinuteTraqMisc
Imports ElteVia.Models.PresentationModels.DepartmentModels.PublicApiModels
Imports ElteVia.Services.Interfaces

Imports ElteVia.Models.PresentationModels.ApplicationModels
Imports ElteVia.Models.PresentationModels.DepartmentModels
Imports ElteVia.Models.PresentationModels.DepartmentModels.ApiModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports MinuteTraqMisc.LookupModels
Imports MinuteTraqMisc.Enums

Namespace RemoteClient
Public Class DepartmentPresentationServiceRemote
        Inherits RemoteClientBase
        Implements IDepartmentPresentationService


    Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
        MyBase.New("Department", connectionInfo, fnIsConnected)
    End Sub

    Public Function GetLookups(SearchString As String, Filter As DepartmentFilterOptions, PositionDetailFilter As DepartmentPositionsDetail) As IEnumerable(Of MeetingGroupLookupModel) Implements IDepartmentPresentationService.GetLookups
        ' Nothing becomes an empty string before escaping, because Uri.EscapeDataString throws on
        ' null. Escaping keeps reserved characters from splitting the query: "a&b" is sent as
        ' "SearchString=a%26b". Both enums are sent by their ToString names.
        Return Me.Get(Of List(Of MeetingGroupLookupModel))("Lookups?SearchString=" & Uri.EscapeDataString(If(SearchString, String.Empty)) & "&Filter=" & Filter.ToString() & "&PositionDetailFilter=" & PositionDetailFilter.ToString(), Nothing)
    End Function

    Public Function GetLookupsWithMeetings() As IEnumerable(Of Lookup) Implements IDepartmentPresentationService.GetLookupsWithMeetings
        ' This takes no parameters, so the fixed "LookupsWithMeetings" path is the whole request.
        Return Me.Get(Of List(Of Lookup))("LookupsWithMeetings", Nothing)
    End Function
End Class
End Namespace
