' Holds a background function, a UI completion action and an error handler, and Perform passes
' them with the form and input to StandardUtil.PerformBackgroundOperation.
Namespace MTCUtil
	Friend Class BackgroundOperation(Of TInput, TResult)
		Public Property BackgroundOperation() as System.Func(Of TInput, TResult)
		Public Property OnCompletedUIOperation() as System.Action(Of TResult)
		Public Property ErrorHandler() as System.Action(Of Exception)

        Public Sub Perform(ByVal form As Form, ByVal input As TInput)
			StandardUtil.PerformBackgroundOperation(form, input, Me.BackgroundOperation, Me.OnCompletedUIOperation, Me.ErrorHandler)
		End Sub
	End Class
End Namespace
