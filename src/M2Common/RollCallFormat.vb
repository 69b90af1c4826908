''' <summary>
''' How the roll call is written into an agenda or the minutes. The numbers are those the
''' generator switches on (0 writes nothing, 1 one line, 2-4 tables, 5 one line per attendee,
''' 6 present and absent lists); the older names of the agenda writer are kept as aliases.
''' </summary>
Public Enum RollCallFormat

	''' <summary>
	''' No roll call
	''' </summary>
	None = 0

	''' <summary>
	''' All names on one line, each followed by a blank: "Name: ____, Name: ____."
	''' </summary>
	List = 1
	NamesOnly = 1

	''' <summary>
	''' Table with Present / Absent / Late check boxes and the arrival time
	''' </summary>
	TableCheckbox = 2
	TableCheckboxes = 2
	[Default] = 2

	''' <summary>
	''' Table with name, organization, title, status and arrival time
	''' </summary>
	Table = 3
	NoDetail = 3

	''' <summary>
	''' Table with name, title, status and arrival time
	''' </summary>
	TableNoOrg = 4
	Compact = 4

	''' <summary>
	''' One line per attendee: tab, name, tab, title
	''' </summary>
	Formal = 5
	AsProse = 5

	''' <summary>
	''' The names of those present and those absent, each list under its own heading
	''' </summary>
	TableSimple = 6

End Enum
