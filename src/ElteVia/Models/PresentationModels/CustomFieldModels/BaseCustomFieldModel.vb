' Abstract base for a custom field that carries a user-entered value. The protected constructor
' sets the label, editor and entity types, required flag and ID, and splits the stored option
' string into a list. Subclasses supply their value through GetDateValue or GetStringValue, and
' ValueIsNothingOrEmpty picks between the two by EditorType. Restore resets the read-only label,
' options and required flag.
Imports System.ComponentModel
Imports MinuteTraqMisc.Enums
Imports Newtonsoft.Json

Namespace Models.PresentationModels.CustomFieldModels

	<JsonConverter(GetType(Convertes.CustomFieldModelConverter))>
	Public MustInherit Class BaseCustomFieldModel

		Private mTitle As String
		Private mOptions As ICollection(Of String)
		Private mRequired As Boolean

		''' <summary>
		''' Used for Serialization
		''' </summary>
		Friend Sub New()

		End Sub

		Protected Sub New(Title As String, EditorType As EditorTypes,
						  EntityType As ListingType, Values As String, Required As Boolean,
						  CustomFieldID As Integer)

			mTitle = Title
			Me.EditorType = EditorType
			Me.EntityType = EntityType
			If Not String.IsNullOrEmpty(Values) Then
				' Options are stored as one string joined by "%S%". RemoveEmptyEntries drops the
				' empty pieces left by leading, trailing or doubled markers, so "%S%Red%S%Blue%S%"
				' gives {"Red","Blue"}. A null or empty string leaves Options as Nothing.
				mOptions = Values.Split(New String() {"%S%"},
										StringSplitOptions.RemoveEmptyEntries)
			End If
			mRequired = Required
			ID = CustomFieldID

		End Sub

		Public ReadOnly Property Label As String
			Get
				Return mTitle
			End Get
		End Property

		<JsonConverter(GetType(DescriptionEnumConverter))>
		Public Property EditorType As EditorTypes

		<JsonConverter(GetType(DescriptionEnumConverter))>
		Public Property EntityType As ListingType

		Public ReadOnly Property Options As ICollection(Of String)
			Get
				Return mOptions
			End Get
		End Property

		Public ReadOnly Property Required As Boolean
			Get
				Return mRequired
			End Get
		End Property

		Public Property ID As Integer

		Public Function ValueIsNothingOrEmpty() As Boolean
			' Only Datepicker checks the date value, and every other editor type checks the string
			' value, so EditorType must match the subclass's override for the result to be
			' meaningful.
			Select Case EditorType
				Case EditorTypes.Datepicker
					Return Not GetDateValue().HasValue
				Case Else
					Return String.IsNullOrEmpty(GetStringValue())
			End Select

		End Function

		Friend MustOverride Function GetDateValue() As Date?

		Friend MustOverride Function GetStringValue() As String

		Public Sub Restore(Title As String, Options As ICollection(Of String), Required As Boolean)
			mTitle = Title
			mOptions = Options
			mRequired = Required
		End Sub

	End Class

End Namespace
