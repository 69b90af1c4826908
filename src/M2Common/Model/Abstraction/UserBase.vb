' Defines a user lookup type and the user detail record. UserDetail serializes its public
' properties, with Type written as its enum name. It reports its ID, name and the UserAccount
' table kind through INamedDataRow members. These are kept out of JSON so they do not duplicate
' the public ones.
Namespace Model.Abstraction
	Public Class UserLookup
		Inherits Lookup
	End Class

	Public Class UserDetail
		Implements INamedDataRow
		Public Property ID As Long
		<Newtonsoft.Json.JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
		Public Property Type As UserType
		Public Property Name As String
		Public Property UserLogin As String
		Public Property Password As String
		Public Property ContactInfo As ContactInfo
		Public Property Delegates As List(Of UserLookup)
		Public Property Biography As String
		Public Property ForceChangePassword As Boolean
		<Newtonsoft.Json.JsonIgnore>
		Private ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
			Get
				Return ID
			End Get
		End Property
		<Newtonsoft.Json.JsonIgnore>
		Private ReadOnly Property INamedDataRow_Name As String Implements INamedDataRow.Name
			Get
				Return Name
			End Get
		End Property
		<Newtonsoft.Json.JsonIgnore>
		Private ReadOnly Property TableType As M2Table Implements IDataRow.TableType
			Get
				Return M2Table.UserAccount
			End Get
		End Property
	End Class
End Namespace
