' Holds custom field edit models grouped under entity types. Both classes have empty Friend
' constructors and getter-only properties, so code outside the assembly cannot construct them
' directly.
Imports MinuteTraqMisc.Enums

Namespace Models.PresentationModels.CustomFieldModels

	Public Class CustomFieldListModel

		Friend Sub New()

		End Sub

		Public ReadOnly Property FieldModels As ICollection(Of CustomFieldListItemModel)

	End Class

	Public Class CustomFieldListItemModel

		Public ReadOnly Property EntityType As ListingType


		Public ReadOnly Property Fields As IEnumerable(Of CustomFieldEditModel)


		Friend Sub New()

		End Sub


	End Class

End Namespace
