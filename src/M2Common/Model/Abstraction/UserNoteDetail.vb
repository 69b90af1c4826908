' A user note with its creator, the typed item it refers to and its text. It reports to IDataRow
' as a UserComment row, with the interface members hidden from JSON.
Imports Newtonsoft.Json

Namespace Model.Abstraction
	Public Class UserNoteDetail
		Implements IDataRow
		Public Property ID As Long
		Public Property Creator As UserLookup
		Public Property ReferencedItem As TypedLookup
		Public Property Text As String
		<JsonIgnore>
		Private ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
			Get
				Return ID
			End Get
		End Property
		<JsonIgnore>
		Private ReadOnly Property TableType As M2Table Implements IDataRow.TableType
			Get
				Return M2Table.UserComment
			End Get
		End Property
	End Class
End Namespace
