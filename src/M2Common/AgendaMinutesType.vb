''' <summary>
''' This defines what is included in the minutes
''' </summary>
Public Enum AgendaMinutesType

	''' <summary>
	''' Include public items only
	''' </summary>
	[Public]

	''' <summary>
	''' Include public, board and staff items
	''' </summary>
	Full

	''' <summary>
	''' Include public and staff items
	''' </summary>
	Staff

	''' <summary>
	''' Include public and board items
	''' </summary>
	Board


End Enum
