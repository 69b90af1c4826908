' Minimal media record holding ID, file format and stream URL.
Namespace Model.Abstraction
Public Class MediaOutlineView

    Public Property ID As Integer
    Public Property FileFormat As String
    Public Property StreamURL As String

End Class
End Namespace
