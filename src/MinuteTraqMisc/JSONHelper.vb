Imports Newtonsoft.Json

''' <summary>
''' JSON text for the REST calls and the stored presentation models, written and read with
''' Newtonsoft.Json; dates without a time go through JsonDateWithoutTimeConverter.
''' </summary>
Public NotInheritable Class JSONHelper

    Private Sub New()
    End Sub

    Private Shared Function GetSettings(Optional ignoreNulls As Boolean = False) As JsonSerializerSettings
        Dim settings As New JsonSerializerSettings
        settings.Converters.Add(New Utilities.JsonDateWithoutTimeConverter)
        If ignoreNulls Then settings.NullValueHandling = NullValueHandling.Ignore
        Return settings
    End Function

    ''' <summary>
    ''' An empty indent writes the text on one line; otherwise each level is indented by that text.
    ''' </summary>
    Public Shared Function ToJson(obj As Object, Optional indent As String = "", Optional ignoreNulls As Boolean = False) As String
        Dim serializer As JsonSerializer = JsonSerializer.Create(GetSettings(ignoreNulls))
        Using writer As New IO.StringWriter(Globalization.CultureInfo.InvariantCulture)
            Using jsonWriter As New JsonTextWriter(writer)
                If Not String.IsNullOrEmpty(indent) Then
                    jsonWriter.Formatting = Formatting.Indented
                    jsonWriter.IndentChar = indent(0)
                    jsonWriter.Indentation = indent.Length
                End If
                serializer.Serialize(jsonWriter, obj)
            End Using
            Return writer.ToString()
        End Using
    End Function

    Public Shared Function FromJSON(Of T)(json As String) As T
        Return JsonConvert.DeserializeObject(Of T)(json, GetSettings())
    End Function

    ''' <summary>
    ''' A deep copy made by writing the item to JSON and reading it back.
    ''' </summary>
    Public Shared Function Copy(Of T)(item As T) As T
        If item Is Nothing Then Return Nothing
        Return FromJSON(Of T)(ToJson(item))
    End Function
End Class
