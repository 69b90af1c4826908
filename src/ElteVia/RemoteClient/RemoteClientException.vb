Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.ErrorModels
Imports M2Common
Imports System.IO
Imports System.Net
Imports System.Text

Namespace RemoteClient
''' <summary>
''' Wraps a failed remote call and keeps the server's raw response plus the verb, URL, auth value
''' and body, so BuildHTTPRequest can rebuild the request for debugging.
''' </summary>
Public Class RemoteClientException
    Inherits Exception

    Private mRequestBody As String
    Private mAuth As String
    Private mAction As String
    Private mURL As String
    Private mResponseText As String

    Public ReadOnly Property ResponseText As String
        Get
            Return mResponseText
        End Get
    End Property

    ''' <summary>
    ''' Private so instances come only from Create, which fills in the request fields after
    ''' construction.
    ''' </summary>
    Private Sub New(message As String, ex As Exception, responseText As String)
        MyBase.New(message, ex)
        mResponseText = responseText
    End Sub

    ''' <summary>
    ''' The Authorization value is written out as stored; only the copy saved to the temp file
    ''' replaces it with ***.
    ''' </summary>
    Public Function BuildHTTPRequest() As String
        Dim req As New StringBuilder
        req.AppendLine(mAction & " " & mURL)
        req.AppendLine("Content-Type: text/json")
        req.AppendLine("Authorization: " & mAuth)
        req.AppendLine(mRequestBody)
        Return req.ToString()
    End Function

#Region "Factory Methods"

    Public Shared Function Create(ex As Exception, controller As String, url As String, action As String, auth As String, Optional body As String = Nothing) As RemoteClientException

        '' Format an error message which is what we will use in case the if we fall back
        Dim msg As String = "Error sending request to " & controller & " URL=" & url
        ' Stays empty unless ex is a WebException that carries a response.
        Dim responseText As String = String.Empty

        '' Check if this is a web exception with a response text
        Dim webEx As WebException = TryCast(ex, WebException)

        If webEx IsNot Nothing AndAlso webEx.Response IsNot Nothing Then
            '' Read the response
            Dim sr As StreamReader = Nothing
            Try
                sr = New StreamReader(webEx.Response.GetResponseStream())
                responseText = sr.ReadToEnd()
            Catch subE As Exception
                ' A failed read must not stop the exception being built, so the reason is kept as
                ' the response text instead.
                responseText = "Unable to read response text: " & subE.Message
            Finally
                If sr IsNot Nothing Then sr.Dispose()
            End Try
        End If

        '' If we have a response body, try to extract and format it
        '' We add a new extract method for each different API
        Dim extractedEx As FriendlyException = ExtractFriendlyException(responseText)
        ' A message parsed from the server wins; otherwise the original exception's message is
        ' used, trimmed.
        If extractedEx IsNot Nothing Then
            '' If we were able to create a formatted exception, use the message
            msg &= vbCrLf & extractedEx.Message
        Else
            '' Otherwise just use the exception message (trimming to be safe)
            msg &= vbCrLf & M2Common.Util.TrimLongString(ex.Message, 100, "...")
        End If

        '' Finally create the new exception
        Dim rce As New RemoteClientException(msg, ex, responseText)
        ' Set after construction because the constructor takes only the message, inner exception
        ' and response text.
        rce.mAuth = auth
        rce.mAction = action
        rce.mRequestBody = body
        rce.mURL = url

        '' Save a debug log just in case
        Try
            ' One fixed file name, so only the most recent failed request is kept.
            Dim errorFilePath As String = IO.Path.Combine(IO.Path.GetTempPath(), "MinuteTraq", "ErrorLog", "lastfailedrequest.txt")
            If IO.File.Exists(errorFilePath) Then IO.File.Delete(errorFilePath)
            Dim requestText As String = rce.BuildHTTPRequest()
            ' Masks the credential before it reaches disk; the exception object itself still holds
            ' it.
            If Not String.IsNullOrEmpty(auth) Then requestText = requestText.Replace("Authorization: " & auth, "Authorization: ***")
            IO.File.WriteAllText(errorFilePath, requestText)
        Catch fileEx As Exception

        End Try

        Return rce

    End Function

    ''' <summary>
    ''' Tries two response shapes in order and returns Nothing if neither yields a message; parse
    ''' errors are swallowed so Create always completes.
    ''' </summary>
    Private Shared Function ExtractFriendlyException(json As String) As FriendlyException

        '' MinuteTraq API
        Try
            Dim r As _XMLResult(Of FriendlyException) = MinuteTraqMisc.JSONHelper.FromJSON(Of _XMLResult(Of FriendlyException))(json)
            ' A model without a Message falls through to the second shape.
            If r IsNot Nothing AndAlso r.Model IsNot Nothing AndAlso M2Common.Util.NotNullOrEmpty(r.Model.Message) Then
                Return r.Model
            End If
        Catch ex As Exception

        End Try

        '' MinuteTraq3 API - trying DetailedException
        Try
            Dim r As _XMLResult(Of DetailedException) = MinuteTraqMisc.JSONHelper.FromJSON(Of _XMLResult(Of DetailedException))(json)
            If r IsNot Nothing AndAlso r.Model IsNot Nothing AndAlso r.Model.FriendlyException IsNot Nothing Then
                Return r.Model.FriendlyException
            End If
        Catch ex As Exception

        End Try

        Return Nothing

    End Function

#End Region

    ''' <summary>
    ''' Matches a JSON response whose payload sits under a "Model" property.
    ''' </summary>
    Private Class _XMLResult(Of T)
        Public Model As T
    End Class


End Class
End Namespace
