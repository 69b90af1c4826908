' Defines a meeting's JSON-serialized detail record and two composite views built around it.
' MeetingDetail reports its ID and the Meeting table kind through IDataRow, with those interface
' members kept out of JSON. MeetingListView and MeetingOutlineView keep the meeting in the
' inherited Record and add agenda, minutes and media parts, at list or outline level.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters

Namespace Model.Abstraction
	Public Class MeetingDetail
		Implements IDataRow
		Public Property ID As Integer
		Public Property Department As DepartmentLookup
		Public Property [Date] As Date
		Public Property Type As MeetingTypeLookup
		Public Property Location As MeetingLocationLookup
		''' <summary>
		''' Status is written to JSON as its enum name, not its number.
		''' </summary>
		<JsonConverter(GetType(StringEnumConverter))>
		Public Property Status As MeetingStatus

		''' <summary>
		''' Hidden from JSON so the ID is not emitted twice; the Integer ID widens to Long.
		''' </summary>
		<JsonIgnore>
		Private ReadOnly Property IDataRow_ID As Long Implements IDataRow.ID
			Get
				Return ID
			End Get
		End Property
		<JsonIgnore>
		Private ReadOnly Property TableType As M2Table Implements IDataRow.TableType
			Get
				Return M2Table.Meeting
			End Get
		End Property
	End Class
	Public Class MeetingSummaryView
		Public Property MeetingID As Integer
		Public Property [Date] As Date
	End Class

	Public Class MeetingListView
		Inherits APICompositeView(Of MeetingDetail)
		''' <summary>
		''' Meeting is another name for the base Record, so setting either changes both.
		''' </summary>
		Public Property Meeting As MeetingDetail
			Get
				Return Record
			End Get
			Set(value As MeetingDetail)
				Record = value
			End Set
		End Property
		Public Property Agenda As AgendaListView
		Public Property Minutes As MinutesListView
		Public Property Media As MediaSummaryView
	End Class

	Public Class MeetingOutlineView
		Inherits APICompositeView(Of MeetingDetail)
		Public Property Meeting As MeetingDetail
			Get
				Return Record
			End Get
			Set(value As MeetingDetail)
				Record = value
			End Set
		End Property
		Public Property Agenda As AgendaOutlineView
		Public Property Minutes As MinutesOutlineView
		Public Property Media As MediaOutlineView
	End Class
End Namespace
