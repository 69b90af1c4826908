''' <summary>
''' This is used to define the system sound
''' </summary>
Public Enum ApplicationSound

	''' <summary>
	''' Do not play a sound
	''' </summary>
	None = 0

	''' <summary>
	''' General purpose alert sound
	''' </summary>
	Alert

	Record

	Delete

	Memorize

	Click

	Send

	ZoomIn

	ZoomOut

	NewItem

	Dialog

	TimesUp
End Enum
