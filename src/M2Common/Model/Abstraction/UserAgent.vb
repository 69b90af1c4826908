' Wraps a user-agent string for the IsIOS check.
Imports Newtonsoft.Json

Namespace Model.Abstraction
Public Class UserAgent
    Public Property UserAgentString As String

    Public ReadOnly Property IsIOS As Boolean
        Get
            ' iPad and iPhone match case-sensitively while the third token ignores case;
            ' UserAgentString must be set.
            Return UserAgentString.Contains("iPad") OrElse UserAgentString.Contains("iPhone") OrElse UserAgentString.ToLower.Contains("ValroRia".ToLower())
        End Get
    End Property

End Class


End Namespace
