' Plain public-field holder, not derived from Exception, pairing a FriendlyException with raw
' error details.
Namespace PresentationModels.ErrorModels
Public Class DetailedException
	Public FriendlyException As FriendlyException
	Public LocationHandled As String
	Public LocationThrown As String
	Public StackTrace As String
	Public InnerMessages As String
	Public FullMessage As String
End Class
End Namespace
