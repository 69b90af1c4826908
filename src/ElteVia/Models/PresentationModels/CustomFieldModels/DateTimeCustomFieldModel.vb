' Custom field holding an optional date, which MinDate requires to be no earlier than 01/01/1753.
' It reports its value only through GetDateValue and always returns an empty string value, so its
' emptiness is judged by the date alone.
Imports MinuteTraqMisc.Enums
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.ValidationAttributes
Imports Newtonsoft.Json

Namespace Models.PresentationModels.CustomFieldModels

    Public Class DateTimeCustomFieldModel
        Inherits BaseCustomFieldModel

        Public Sub New()

        End Sub

        Public Sub New(Title As String, EditorType As EditorTypes,
                       EntityType As ListingType, Values As String, Required As Boolean,
                       CustomFieldId As Integer, Value As Date?)
            MyBase.New(Title, EditorType, EntityType, Values, Required, CustomFieldId)
            Me.Value = Value
        End Sub

        <DisplayName("Date"), MinDate("01/01/1753")>
        Public Property Value As Date?

        Friend Overrides Function GetDateValue() As Date?
            ' Date.MinValue counts as no value, so a default-initialised date makes
            ' ValueIsNothingOrEmpty report empty just as Nothing does. A null Value makes the
            ' comparison Nothing, which is treated as false, so Nothing is returned unchanged.
            Return If(Value = Date.MinValue, Nothing, Value)
        End Function

        Friend Overrides Function GetStringValue() As String
            Return String.Empty
        End Function

    End Class

End Namespace
