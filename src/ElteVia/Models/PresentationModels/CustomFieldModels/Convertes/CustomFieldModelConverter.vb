' Chooses the concrete custom field model by reading EditorType first, then has the serializer
' fill that model from the same JSON. The whole object is buffered in a JObject so it can be read
' twice: once for EditorType and once to populate. EditorType is decoded with
' DescriptionEnumConverter, so it may arrive as description text, member name or number.
Imports MinuteTraqMisc.Enums
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ElteVia.Models.PresentationModels.CustomFieldModels

Namespace Convertes
    ''' <summary>
    ''' Reads a BaseCustomFieldModel as the model its EditorType names: a date picker gives a
    ''' DateTimeCustomFieldModel, a multi-select a MultiSelectCustomFieldModel, any other a
    ''' StringCustomFieldModel. Writing is left to Json.NET.
    ''' </summary>
    Public Class CustomFieldModelConverter
        Inherits JsonConverter

        Public Overrides ReadOnly Property CanWrite As Boolean
            Get
                ' With False, Json.NET does not call WriteJson and writes the models with its
                ' default contract.
                Return False
            End Get
        End Property

        Public Overrides Function CanConvert(objectType As Type) As Boolean
            ' Only the exact base type matches, so populating a DateTimeCustomFieldModel or
            ' another subtype does not re-enter this converter.
            Return objectType Is GetType(BaseCustomFieldModel)
        End Function

        Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
            If reader.TokenType = JsonToken.Null Then Return Nothing
            Dim oJson As JObject = JObject.Load(reader)

            ' A missing or null EditorType stays Text, which falls to Case Else and yields a
            ' StringCustomFieldModel.
            Dim oEditorType As EditorTypes = EditorTypes.Text
            Dim oToken As JToken = oJson("EditorType")
            If oToken IsNot Nothing AndAlso oToken.Type <> JTokenType.Null Then
                Dim oConverter As New DescriptionEnumConverter
                Using oReader As JsonReader = oToken.CreateReader()
                    ' A fresh token reader starts before its value; one Read moves it onto the
                    ' value so ReadJson sees the right TokenType.
                    oReader.Read()
                    oEditorType = CType(oConverter.ReadJson(oReader, GetType(EditorTypes), Nothing, serializer), EditorTypes)
                End Using
            End If

            Dim oModel As BaseCustomFieldModel
            Select Case oEditorType
                Case EditorTypes.Datepicker
                    oModel = New DateTimeCustomFieldModel()
                Case EditorTypes.Multiselect
                    oModel = New MultiSelectCustomFieldModel()
                Case Else
                    oModel = New StringCustomFieldModel()
            End Select
            Using oReader As JsonReader = oJson.CreateReader()
                serializer.Populate(oReader, oModel)
            End Using
            Return oModel
        End Function

        Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
            Throw New NotSupportedException()
        End Sub

    End Class
End Namespace
