''' <summary>
''' The part of an agenda or minutes document a page number belongs to.
''' </summary>
Public Enum DocumentPart

	''' <summary>
	''' The outline (body) of the document
	''' </summary>
	Outline = 0

	''' <summary>
	''' Same as Outline: page numbers are stored as Outline and looked up as Body
	''' </summary>
	Body = 0

	''' <summary>
	''' The appendix (attachments) that follows the outline
	''' </summary>
	Appendix = 1

End Enum
