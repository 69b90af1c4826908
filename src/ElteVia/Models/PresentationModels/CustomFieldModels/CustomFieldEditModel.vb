Imports Newtonsoft.Json
Imports MinuteTraqMisc.Enums
Imports ElteVia.ValidationAttributes.CustomFieldsAttributes
Imports System.ComponentModel.DataAnnotations
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.CustomFieldModels

	''' <summary>
	''' Validates the model as a whole, beyond the per-property attributes.
	''' </summary>
	<CustomFieldsValidation>
	Public Class CustomFieldEditModel
		Inherits BaseCustomFieldEditModel

		Private ReadOnly mIsReadonly As Boolean
		Private ReadOnly mOrderNumber As Integer
		Public Property ID() As Integer


		''' <summary>
		''' Label is required and at most 35 characters; MeetingDocCustomFieldEditModel allows only
		''' 25.
		''' </summary>
		<Required, StringLength(35, ErrorMessageResourceType:=GetType(My.Resources.ValidationMessages), ErrorMessageResourceName:="Must_Be_Less_Than")>
		Public Property Label As String

		<Required, JsonConverter(GetType(DescriptionEnumConverter))>
		Public Property EntityType As ListingType

		Public Property Inactive As Boolean

		''' <summary>
		''' If null, then everyone can view the field.  Otherwise, only Advanced Users/Admin can view the field.
		''' </summary>
		<JsonConverter(GetType(DescriptionEnumConverter))>
		Public Property Visibility As CustomFieldVisibility?

		''' <summary>
		''' Can not be edited after the field is created.
		''' </summary>
		<Required, JsonConverter(GetType(DescriptionEnumConverter))>
		Public Property EditorType As EditorTypes

		''' <summary>
		''' The selectable values in a select list.
		''' </summary>
		Public Property Options As ICollection(Of String)

		''' <summary>
		''' Starts as an empty list, so a new instance never has Nothing here.
		''' </summary>
		Public Property LookupValues As New List(Of LookupWithInactive)


		Public ReadOnly Property OrderNumber As Integer
			Get
				Return mOrderNumber
			End Get
		End Property

		Public ReadOnly Property IsReadOnly As Boolean
			Get
				Return mIsReadonly
			End Get
		End Property

		''' <summary>
		''' Depends only on Label; a field with other values but no label still counts as null.
		''' </summary>
		Public ReadOnly Property IsNull As Boolean
			Get
				Return M2Common.Util.IsNullOrEmpty(Me.Label)
			End Get
		End Property

	End Class

End Namespace
