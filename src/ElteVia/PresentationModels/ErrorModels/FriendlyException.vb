' Turns an exception into a display message, title and severity. If reading the exception throws,
' both converting constructors fall back to "Unknown error" texts with Error severity, so a
' failure there does not escape construction. For example, passing Nothing makes ex.Message throw
' a NullReferenceException, which is caught and its message put in the brackets.
Imports M2Common

Namespace PresentationModels.ErrorModels
Public Class FriendlyException
	Public Property Message As String
	Public Property Title As String
	Public Property Severity As MTErrorLevel

	''' <summary>
	''' Friend, so only code in this assembly can build one from FriendlyExceptionInternal; title
	''' and level come from ex, the message from GetBestMessage.
	''' </summary>
	Friend Sub New(ByVal ex As FriendlyExceptionInternal)
		Try
			Me.Message = GetBestMessage(ex)
			Me.Title = ex.Title
			Me.Severity = ex.ErrorLevel
		Catch e As Exception
			Me.Message = "Unknown error (" + e.Message + ")"
			Me.Title = "Unknown error"
			Me.Severity = MTErrorLevel.Error
		End Try
	End Sub

	Public Sub New(ByVal ex As Exception)
		Try
			Me.Message = GetBestMessage(ex)
			Me.Title = "Error in the application"
			Me.Severity = MTErrorLevel.Error
		Catch e As Exception
			Me.Message = "Unknown error (" + e.Message + ")"
			Me.Title = "Unknown error"
			Me.Severity = MTErrorLevel.Error
		End Try
	End Sub

	Public Sub New()
	End Sub

	''' <summary>
	''' I can't call ex.BestExceptionMessage so this will do it
	''' </summary>
	Private Function GetBestMessage(ByVal ex As Exception) As String
		' Descends only when the message contains "see the inner exception" in any case. It
		' recurses, so a chain of such wrappers ends at the first message without the phrase, or
		' at the last exception.
		If Util.ContainsIgnoreCase(ex.Message, "see the inner exception") _
				AndAlso ex.InnerException IsNot Nothing Then
			Return GetBestMessage(ex.InnerException)
		Else
			Return ex.Message
		End If
	End Function
End Class
End Namespace
