Namespace Model.Abstraction
''' <summary>
''' An application for a board position, as the appointment state of 022 lists them; it holds
''' nothing the callers read.
''' </summary>
Public Class Application

End Class
End Namespace
