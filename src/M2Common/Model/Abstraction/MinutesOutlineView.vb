' Minutes variant of the shared outline view, adding no members.
Namespace Model.Abstraction
Public Class MinutesOutlineView
    Inherits AgendaOrMinutesOutlineView
End Class
End Namespace
