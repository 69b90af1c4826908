' Page number within a document version and part; both enums serialize to JSON as names rather
' than numbers.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace Model.Abstraction
	Public Class PageNumber
		<JsonConverter(GetType(StringEnumConverter))>
		Public Property Version As AgendaMinutesType
		<JsonConverter(GetType(StringEnumConverter))>
		Public Property DocumentPart As DocumentPart
		Public Property PageNum As Integer
	End Class
End Namespace
