''' <summary>
''' This defines the status of an agenda
''' </summary>
Public Enum AgendaStatus

	''' <summary>
	''' This is the normal draft state
	''' </summary>
	Draft = 10

	''' <summary>
	''' This indicates that the agenda has been documents have been generated and prepared
	''' </summary>
	Generated = 20

	''' <summary>
	''' The agenda has been published... which sends the public notification
	''' </summary>
	Published = 30

	''' <summary>
	''' The meeting convened and all documents have been converted to .pdf
	''' and attached to the final version of the minutes.
	''' </summary>
	Finalized = 40

End Enum
