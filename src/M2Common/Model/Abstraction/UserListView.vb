' Pairs a user's detail with a last-connection summary and exposes it as an IDataRow keyed by that
' user's ID.
Imports Newtonsoft.Json

Namespace Model.Abstraction
	Public Class UserListView
		Implements IDataRow
		Public Property UserData As UserDetail
		Public Property LastConnection As UserConnectionSummaryView
		''' <summary>
		''' Reads through UserData, so it throws if UserData is not set.
		''' </summary>
		<JsonIgnore>
		Private ReadOnly Property ID As Long Implements IDataRow.ID
			Get
				Return Me.UserData.ID
			End Get
		End Property
		<JsonIgnore>
		Private ReadOnly Property TableType As M2Table Implements IDataRow.TableType
			Get
				Return M2Table.UserAccount
			End Get
		End Property
	End Class

End Namespace
