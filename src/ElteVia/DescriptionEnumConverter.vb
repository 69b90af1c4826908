Imports System.ComponentModel
Imports System.Reflection
Imports Newtonsoft.Json

''' <summary>
''' Writes an enum (or a nullable enum) as the text of its Description attribute, or its name where
''' it has none, and reads it back from that text, the member name or the number. A null reads as
''' Nothing for a nullable enum.
''' </summary>
Public Class DescriptionEnumConverter
    Inherits JsonConverter

    Private Shared Function EnumTypeOf(objectType As Type) As Type
        Return If(Nullable.GetUnderlyingType(objectType), objectType)
    End Function

    Private Shared Function DescriptionOf(enumType As Type, name As String) As String
        Dim oField As FieldInfo = enumType.GetField(name)
        Dim oAttr As DescriptionAttribute = If(oField Is Nothing, Nothing, oField.GetCustomAttribute(Of DescriptionAttribute)())
        Return If(oAttr Is Nothing, name, oAttr.Description)
    End Function

    Public Overrides Function CanConvert(objectType As Type) As Boolean
        Return EnumTypeOf(objectType).IsEnum
    End Function

    Public Overrides Sub WriteJson(writer As JsonWriter, value As Object, serializer As JsonSerializer)
        If value Is Nothing Then
            writer.WriteNull()
            Return
        End If
        Dim oType As Type = value.GetType()
        Dim sName As String = [Enum].GetName(oType, value)
        If sName Is Nothing Then
            ' A value with no member of its own (e.g. combined flags) goes as its number.
            writer.WriteValue(Convert.ToInt64(value))
        Else
            writer.WriteValue(DescriptionOf(oType, sName))
        End If
    End Sub

    Public Overrides Function ReadJson(reader As JsonReader, objectType As Type, existingValue As Object, serializer As JsonSerializer) As Object
        Dim oEnumType As Type = EnumTypeOf(objectType)
        Dim fNullable As Boolean = oEnumType IsNot objectType

        If reader.TokenType = JsonToken.Null Then
            If fNullable Then Return Nothing
            Throw New JsonSerializationException("Null for the enum " & oEnumType.Name)
        End If

        If reader.TokenType = JsonToken.Integer Then
            Return [Enum].ToObject(oEnumType, reader.Value)
        End If

        Dim sText As String = Convert.ToString(reader.Value)
        If String.IsNullOrEmpty(sText) AndAlso fNullable Then Return Nothing

        For Each sName As String In [Enum].GetNames(oEnumType)
            If String.Equals(DescriptionOf(oEnumType, sName), sText, StringComparison.OrdinalIgnoreCase) Then
                Return [Enum].Parse(oEnumType, sName)
            End If
        Next
        For Each sName As String In [Enum].GetNames(oEnumType)
            If String.Equals(sName, sText, StringComparison.OrdinalIgnoreCase) Then
                Return [Enum].Parse(oEnumType, sName)
            End If
        Next
        Dim lNumber As Long
        If Long.TryParse(sText, lNumber) Then Return [Enum].ToObject(oEnumType, lNumber)

        Throw New JsonSerializationException($"'{sText}' is no member of the enum {oEnumType.Name}")
    End Function

End Class
