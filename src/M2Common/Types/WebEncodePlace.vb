''' <summary>
''' Where HTML encoding is done: a host can point WebEncodeHtml at its own encoder; by default it is
''' Util.WebEncodeHtml.
''' </summary>
Public NotInheritable Class WebEncodePlace

    Public Shared WebEncodeHtml As Func(Of String, String) = AddressOf Util.WebEncodeHtml

    Private Sub New()
    End Sub

End Class
