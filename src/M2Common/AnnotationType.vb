''' <summary>
''' This defines the document annotation types
''' </summary>
Public Enum AnnotationType
	''' <summary>
	''' A note containing test left by anon approver
	''' </summary>
	Note = 10

	''' <summary>
	''' Highlighted text
	''' </summary>
	Highlight = 20

	''' <summary>
	''' Marked up image
	''' </summary>
	Image = 30

End Enum
