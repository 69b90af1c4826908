' Holds the same three fields as MediaOutlineView, as a separate type.
Namespace Model.Abstraction
Public Class MediaSummaryView

    Public Property ID As Integer
    Public Property FileFormat As String
    Public Property StreamURL As String
End Class
End Namespace
