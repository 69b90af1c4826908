Imports M2Common.Extensions.Generic

Namespace Models.PresentationModels.TallerioModels

    ''' <summary>
    ''' Settings view model for the video platform sync: read-only settings, the chosen server
    ''' value, available server instances and the legistar lookup.
    ''' </summary>
    Public Class SystemSettingsModel

        ''' <summary>
        ''' Read only collection with mapping between GP Setting name and its value
        ''' </summary>
        Public Property ReadOnlySettings() As IDictionary(Of MinuteTraqMisc.Enums.GPSettingName, String)

        ''' <summary>
        ''' Value of the remote system specific server in case there are multiple servers (tenants) available
        ''' </summary>
        Public Property RemoteServerValue() As String

        Public Property RemoteSystemInstances() As IDictionary(Of String, ElteVia.Models.PresentationModels.TallerioModels.TallerioServerModelApi)

        ''' <summary>
        ''' Builds a new dictionary from the entries ordered by key; RemoteSystemInstances itself
        ''' keeps its own order.
        ''' </summary>
        Public ReadOnly Property RemoteSystemInstancesAlphabeticallySorted() As IDictionary(Of String, ElteVia.Models.PresentationModels.TallerioModels.TallerioServerModelApi)
            Get
                If RemoteSystemInstances IsNot Nothing Then
                    Return RemoteSystemInstances.OrderBy(Function(i) i.Key).ToDictionary(Of String, ElteVia.Models.PresentationModels.TallerioModels.TallerioServerModelApi)(Function(ppp) ppp.Key)
                End If
                ' Reached only when RemoteSystemInstances is Nothing, so callers get Nothing here,
                ' not an empty dictionary.
                Return RemoteSystemInstances

            End Get
        End Property

        ''' <summary>
        ''' Collection of NETIDs of legistars
        ''' </summary>
        Public Property RemoteLegistars() As IDictionary(Of String, String)


    End Class

End Namespace
