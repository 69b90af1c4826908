''' <summary>
''' Extension that maps a direct URL to its CDN form through the provider. It returns an empty
''' string when the input is not a valid absolute URI.
''' </summary>
Public Module ICDNUrlProviderUtil
    <System.Runtime.CompilerServices.Extension>
    Public Function TryGetCDNUrl(provider As ICDNUrlProvider, directURL As String) As String
        Dim result As Uri = Nothing
        If Uri.TryCreate(directURL, UriKind.Absolute, result) AndAlso result IsNot Nothing Then
            Return provider.GetCDNUrl(result).ToString
        End If
        Return String.Empty
    End Function
End Module
