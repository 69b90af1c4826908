' An exception type that only carries a message, passed to Exception.
Imports M2Common
Namespace Global.M2Common
Public Class UnauthorizedException
    Inherits Exception

    Public Sub New(sMessage As String)
        MyBase.New(sMessage)
    End Sub
End Class
End Namespace
