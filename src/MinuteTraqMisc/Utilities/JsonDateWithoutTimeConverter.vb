' Newtonsoft.Json converter for DateWithoutTime and its nullable form. It writes a value as its
' ToString text. It reads either a DateTime token or a string, and a null or blank value becomes
' Nothing.
Imports Newtonsoft.Json
Imports M2Common

Namespace Utilities
Public Class JsonDateWithoutTimeConverter
    Inherits JsonConverter
    Public Overrides Sub WriteJson(Writer As JsonWriter, Value As Object, Serializer As JsonSerializer)
        Dim Nullable As DateWithoutTime? = CType(Value, DateWithoutTime?)
        If Nullable.HasValue Then
            ' With no value, nothing at all is written for the token.
            Writer.WriteValue(Nullable.Value.ToString)
        End If
    End Sub

    Public Overrides Function ReadJson(Reader As JsonReader, ObjectType As Type, ExistingValue As Object, Serializer As JsonSerializer) As Object
        If Reader.Value Is Nothing Then Return Nothing
        ' Handles the case where the reader has already parsed the text into a DateTime.
        If Reader.ValueType Is GetType(DateTime) Then Return New DateWithoutTime(DirectCast(Reader.Value, DateTime))
        Dim Text As String = Reader.Value.ToString
        If Util.IsNullOrWhitespace(Text) Then Return Nothing
        Return New DateWithoutTime(Text)
    End Function

    Public Overrides Function CanConvert(ObjectType As Type) As Boolean
        Return ObjectType Is GetType(DateWithoutTime?) OrElse ObjectType Is GetType(DateWithoutTime)
    End Function
End Class
End Namespace
