' Gathers discovered servers from several EBServerInfoProvider instances behind one object. Start
' and Stop are forwarded to each provider in the order given, and GetItems joins what they have
' found.
Imports MinuteTraq
Namespace Global.MinuteTraq


    ''' <summary>
    ''' Provides the server info using multiple other providers - allows easily changing methods of connecting
    ''' </summary>
    Public Class CombinedServerInfoProvider
        Private moProviders As List(Of EBServerInfoProvider)
        Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType)

        ''' <summary>
        ''' Providers keep argument order; with none, GetItems yields nothing.
        ''' </summary>
        Public Sub New(ParamArray oProviders() As EBServerInfoProvider)
            moProviders = New List(Of EBServerInfoProvider)
            moProviders.AddRange(oProviders)
        End Sub

        Public Sub Start()
            For Each oProvider In moProviders
                logger.Debug("Starting " + oProvider.ProviderType.ToString)
                oProvider.Start()
            Next
        End Sub

        Public Sub [Stop]()
            For Each oProvider In moProviders
                logger.Debug("Stopping " + oProvider.ProviderType.ToString)
                oProvider.Stop()
            Next
        End Sub

        Public Function GetItems() As IEnumerable(Of EBServerInfo)
            ' Lazy: each provider's snapshot is taken when the result is enumerated, and a server
            ' found by two providers appears twice.
            Return moProviders.SelectMany(Function(p) p.GetItems())
        End Function

    End Class
End Namespace
