Imports M2Common
Imports MinuteTraqMisc

Namespace Services.Remote

    Partial Public Class ESignatureServiceRemoteClient

        ''' <summary>
        ''' A client of the e-signature service at params.ESignatureServer (e.g.
        ''' "https://esign.example.org"; without a scheme the MinuteTraq connection's Secure
        ''' decides), under the API version: requests go to
        ''' {server}/api/{ApiVersion}/Folder/…. The access token is decrypted from
        ''' params.EncryptedAccessTokens with AccessTokenDecryptionPassword; when that fails the
        ''' client goes on without one (the service then refuses the calls).
        ''' </summary>
        Public Sub New(params As ESignatureServiceRemoteParameters)
            MyBase.New(If(params.ApiVersion, String.Empty).Trim("/"c), ConnectionFor(params), Function() True)
            mServiceParam = params
            Try
                mAccessToken = Util.DecryptString(params.EncryptedAccessTokens, AccessTokenDecryptionPassword)
            Catch ex As Exception
                ExUtil.ExLog(ex, MTErrorLevel.Warn, True)
                mAccessToken = String.Empty
            End Try
        End Sub

        Private Shared Function ConnectionFor(params As ESignatureServiceRemoteParameters) As LM.Auth.Models.ConnectionInfo
            Dim sServer As String = If(params.ESignatureServer, String.Empty).Trim()
            Dim fSecure As Boolean = params.MTConnection IsNot Nothing AndAlso params.MTConnection.Secure
            If sServer.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
                fSecure = True
                sServer = sServer.Substring("https://".Length)
            ElseIf sServer.StartsWith("http://", StringComparison.OrdinalIgnoreCase) Then
                fSecure = False
                sServer = sServer.Substring("http://".Length)
            End If
            sServer = sServer.TrimEnd("/"c)
            If sServer.EndsWith("/api", StringComparison.OrdinalIgnoreCase) Then sServer = sServer.Substring(0, sServer.Length - 4)

            Dim oConnection As New LM.Auth.Models.ConnectionInfo With {.ConnectServer = sServer, .Secure = fSecure}
            If params.MTConnection IsNot Nothing Then
                oConnection.Timeout = params.MTConnection.Timeout
                oConnection.UserAgent = params.MTConnection.UserAgent
            End If
            Return oConnection
        End Function

    End Class

    Partial Public Class LegiFileServiceRemoteClient

        ''' <summary>
        ''' A client of the "LegiFile" controller of the MinuteTraq server.
        ''' </summary>
        Public Sub New(connectionInfo As LM.Auth.Models.ConnectionInfo, fnIsConnected As Func(Of Boolean))
            MyBase.New("LegiFile", connectionInfo, fnIsConnected)
        End Sub

    End Class

End Namespace
