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

	' The sounds the program's forms name (020); the player has no wave file of its own for them.
	Save
	Complete
	Deleted
	ActionCompleted
	Asterisk
	Beep
	DeleteComplete
	DeleteConfirmed
	FinishedPDFJob
	ImportAgenda
	ItemLocked
	ItemUnlocked
	M2DeleteItem
	ObjectDeleted
	PromptOn
	Success
	SystemError
	SystemErrorInvisible
End Enum
