' Requests and caches a bearer token for the Construct API by posting the app credentials and user
' login, as a form body, to the configured token URL. Callers use GetAccessToken before each
' request; it reuses the cached token until more than 20 hours have passed, as measured by
' HoursAgo on the time of the last successful fetch. When an API call fails, CheckTokenInvalidated
' reads the error text and forces a new token so the caller can retry. mToken and
' mTokenReplaceTime hold the shared state.
Imports System.Net
Imports Accela.Web.SDK
Imports Accela.Web.SDK.Models
Imports M2Common.Util
Imports System.IO

Public Enum ConfigKey
    app_id
    app_secret
    api_url
    authentication_url
    token_url
    token_request_url
    environment
End Enum
Public Class TokenManager
    Private mConfig As IntegrationConfig
    Private mToken As AccessTokenResponse
    Private mTokenReplaceTime As Date = New Date(864000000000L)
    Public Sub New(config As IntegrationConfig)
        mConfig = config
    End Sub
    Public Function GetAccessToken(Optional alwaysGetNew As Boolean = False) As String
        ' A forced request skips the age check. If the fetch throws, the exception propagates and
        ' mToken keeps its previous value.
        If HoursAgo(mTokenReplaceTime) > 20 OrElse alwaysGetNew Then
            mToken = GetNewAccessToken()
        End If
        If mToken Is Nothing Then Throw New Exception("Unable to create an access token")
        Return mToken.access_token
    End Function
    Public Function CheckTokenInvalidated(ex As Exception) As Boolean

        ' The text is matched without regard to case. True means a newer token was stored, so a
        ' retry may succeed; a failed fetch throws instead of returning False.
        If ContainsIgnoreCase(ex.Message, "token has expired") OrElse ContainsIgnoreCase(ex.Message, "invalid token") Then
            Dim prevTime = mTokenReplaceTime
            GetAccessToken(True)
            Return mTokenReplaceTime > prevTime
        End If
        Return False
    End Function
    Private Function GetNewAccessToken(Optional refreshToken As String = Nothing) As AccessTokenResponse
        Try

            ' Each missing setting is reported by name. The general Catch below wraps it in an
            ' "Unable to get new access token" message.
            If IsNullOrEmptyOrWhitespace(mConfig.AppID) Then Throw New Exception("AppID was not set")
            If IsNullOrEmptyOrWhitespace(mConfig.AppSecret) Then Throw New Exception("App Secret was not set")
            If IsNullOrEmptyOrWhitespace(mConfig.UserName) Then Throw New Exception("UserName was not set")
            If IsNullOrEmptyOrWhitespace(mConfig.Password) Then Throw New Exception("Password was not set")
            If IsNullOrEmptyOrWhitespace(mConfig.Agency) Then Throw New Exception("Agency was not set")

            Using client = New WebClient
                client.Headers.Add("content-type", "application/x-www-form-urlencoded ")

                Dim s As New System.Text.StringBuilder

                s.AppendFormat("client_id={0}&", WebUtility.UrlEncode(mConfig.AppID))
                s.AppendFormat("client_secret={0}&", WebUtility.UrlEncode(mConfig.AppSecret))
                ' A refresh token selects the refresh_token grant. Otherwise the password grant
                ' sends user name, password, scope, agency and environment, each URL-encoded so
                ' that & or = inside a value cannot split the fields.
                If NotNullOrEmpty(refreshToken) Then
                    s.AppendFormat("grant_type={0}&", "refresh_token")
                    s.AppendFormat("refresh_token={0}&", WebUtility.UrlEncode(refreshToken))
                Else
                    s.AppendFormat("grant_type={0}&", "password")
                    s.AppendFormat("username={0}&", WebUtility.UrlEncode(mConfig.UserName))
                    s.AppendFormat("password={0}&", WebUtility.UrlEncode(mConfig.Password))
                    s.AppendFormat("scope={0}&", WebUtility.UrlEncode(mConfig.Scope))
                    s.AppendFormat("agency_name={0}&", WebUtility.UrlEncode(mConfig.Agency))
                    s.AppendFormat("environment={0}", WebUtility.UrlEncode(mConfig.Environment))
                End If
                Dim response = client.UploadString(mConfig.TokenRequestURL, s.ToString)
                Dim m As AccessTokenResponse = MinuteTraqMisc.JSONHelper.FromJSON(Of AccessTokenResponse)(response)
                ' This is set only after the response parses, so a failed request leaves the reuse
                ' window unchanged.
                mTokenReplaceTime = Date.Now
                Return m
            End Using
        Catch ex As WebException
            Dim responseText As String
            Dim stream As StreamReader = Nothing
            Try
                ' The server's error body goes into the message. If there is no response to read,
                ' that failure is caught and described instead.
                stream = New StreamReader(ex.Response.GetResponseStream())
                responseText = stream.ReadToEnd()
            Catch exReadText As Exception
                responseText = "Unable to read response text: " & exReadText.Message
            Finally
                If stream IsNot Nothing Then stream.Dispose()
            End Try

            Throw New Exception("Unable to get new access token: " & responseText, ex)
        Catch ex As Exception
            Throw New Exception("Unable to get new access token: " & ex.Message, ex)
        End Try
    End Function
    Private Class AccessTokenResponse
        Public Property access_token As String
        Public Property token_type As String
        Public Property refresh_token As String
        Public Property scope As String
    End Class
End Class
