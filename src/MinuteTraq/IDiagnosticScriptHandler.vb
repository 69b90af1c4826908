''' <summary>
''' Runs one DiagnosticScriptCommand with string arguments, returning a Boolean.
''' </summary>
Friend Interface IDiagnosticScriptHandler

    Function ExecuteCommand(ByVal sCommand As DiagnosticScriptCommand, ByVal sArgs() As String) As Boolean

End Interface
