''' <summary>
''' This class is used to wrap a single item that "could" be invalid.
''' </summary>
Partial Public Class Recoverable(Of T As {Class, IRecoverable})
	Inherits GenericRecoverable(Of T)

	Sub New(ByVal sName As String, ByVal oInitialValue As T, ByVal Validator As Func(Of T, Boolean), ByVal Factory As Func(Of T), ByVal Cleanup As Action(Of T), ByVal ReportError As Action(Of Exception), ByVal ReportMessage As Action(Of String), ByVal iResetDelayMS As Int32)
		MyBase.New(sName, oInitialValue, Validator, Factory, Cleanup, ReportError, ReportMessage, iResetDelayMS)
	End Sub

End Class
