Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

    ''' <summary>
    ''' Sets up the connection as Connect does (connection info, service address, timeout) without
    ''' calling the server: the digital boardroom works offline from it and gets its data from the
    ''' boardroom server. DisconnectSetup undoes it. A maxTimeout given as Nothing caps nothing.
    ''' </summary>
    Public Sub ConnectSetup(ByVal Secure As Boolean, ByVal Server As String, ByVal Agency As String, ByVal Timeout As Integer, ByVal UserType As LM.Auth.Models.UserType, ByVal UserLogin As String, ByVal Password As String, Optional ByVal maxTimeout As Integer? = 100000)
        M2Common.Main.Master.SetConnectionInfo(Server, Agency, UserType, UserLogin, Password, Timeout)
        M2Common.Main.Master.ConnectionInfo.Secure = Secure

        Me.Url = IIf(Secure, "https://", "http://") & Server & "/MinuteTraqService/Data_1_0.asmx"
        Me.Timeout = If(maxTimeout.HasValue, Math.Min(Timeout, maxTimeout.Value), Timeout)
        Me.PreAuthenticate = False
    End Sub

End Class
