''' <summary>
''' Carries one connection's client, client version, user agent, last activity time and connection
''' flag.
''' </summary>
Public Class UserConnectionSummaryView
    Public Property Client As String
    Public Property ClientVersion As Model.Abstraction.Version
    Public Property UserAgent As String
    Public Property LastActivity As DateTime
    Public Property IsConnected As Boolean
End Class
