''' <summary>
''' An empty public class that declares no members at all.
''' </summary>
Public Class Department

End Class
