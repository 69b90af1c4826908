''' <summary>
''' This class is used to wrap a single item that "could" be invalid.
''' </summary>
Partial Public Class Recoverable(Of T As {Class, IRecoverable})
	Inherits GenericRecoverable(Of T)

End Class
