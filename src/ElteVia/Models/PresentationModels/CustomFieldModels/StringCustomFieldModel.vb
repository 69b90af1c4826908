' Custom field holding free text of at most 2500 characters. It exposes the text through
' GetStringValue and never has a date value, so its emptiness is judged by the text.
Imports MinuteTraqMisc.Enums
Imports System.ComponentModel.DataAnnotations
Imports ElteVia.ValidationAttributes

Namespace Models.PresentationModels.CustomFieldModels
  Public Class StringCustomFieldModel
    Inherits BaseCustomFieldModel

    Public Sub New()

    End Sub

    Public Sub New(Title As String, EditorType As EditorTypes,
               EntityType As ListingType, Values As String, Required As Boolean,
               CustomFieldId As Integer, Value As String)
      MyBase.New(Title, EditorType, EntityType, Values, Required, CustomFieldId)
      Me.Value = Value
    End Sub

    <StringLength(2500, ErrorMessageResourceName:="Must_Be_Less_Than", ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages))>
    Public Property Value As String

    Friend Overrides Function GetDateValue() As Date?
      Return Nothing
    End Function

    Friend Overrides Function GetStringValue() As String
      If String.IsNullOrEmpty(Value) Then Return String.Empty
      ' Wraps the text in "%S%" markers like the multi-select field, so "abc" becomes "%S%abc%S%".
      ' Null or empty text stays empty, so ValueIsNothingOrEmpty reports it as empty.
      Return String.Format("{0}{1}{0}", "%S%", Value)
    End Function

  End Class

End Namespace
