''' <summary>
''' An empty public class; it declares no members of its own.
''' </summary>
Public Class Application

End Class
