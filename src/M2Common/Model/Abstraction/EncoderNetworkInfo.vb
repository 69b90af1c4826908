' Carries an encoder's public IP, network name, broadcast port and broadcast URL.
Namespace Model.Abstraction
Public Class EncoderNetworkInfo
    Public Property PublicIP As String

    Public Property NetworkName As String

    Public Property BroadcastPort As Integer

    Public Property BroadcastURL As String

End Class
End Namespace
