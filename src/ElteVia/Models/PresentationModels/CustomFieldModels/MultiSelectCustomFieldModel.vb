' Custom field holding a collection of chosen options. It flattens them into one delimited string
' for the base class's emptiness check and never has a date value.
Imports MinuteTraqMisc.Enums
Imports System.ComponentModel.DataAnnotations

Namespace Models.PresentationModels.CustomFieldModels

  Public Class MultiSelectCustomFieldModel
    Inherits BaseCustomFieldModel

    Public Sub New()

    End Sub

    Public Sub New(Title As String, EditorType As EditorTypes,
               EntityType As ListingType, Values As String, Required As Boolean,
               CustomFieldId As Integer, Value As ICollection(Of String))
      MyBase.New(Title, EditorType, EntityType, Values, Required, CustomFieldId)
      Me.Value = Value
    End Sub

    Public Property Value As ICollection(Of String)

    Friend Overrides Function GetDateValue() As Date?
      Return Nothing
    End Function

    Friend Overrides Function GetStringValue() As String
      If Value Is Nothing OrElse Not Value.Any Then Return String.Empty
      ' Each item is wrapped in the same "%S%" delimiter the base constructor splits options on,
      ' so {"A","B"} becomes "%S%A%S%B%S%". A null or empty collection yields an empty string.
      Return String.Format("{0}{1}{0}", "%S%", String.Join("%S%", Value))
    End Function

  End Class
End Namespace
