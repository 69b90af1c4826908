' Exception with a fixed message saying a thread has been terminated.
Imports MinuteTraq
Namespace Global.MinuteTraq
Public Class ThreadTerminationException
    Inherits System.Exception

    Public Sub New()
        MyBase.New("Thread has been terminated")

    End Sub

End Class
End Namespace
