' Minutes variant of the shared list view, adding no members.
Namespace Model.Abstraction
Public Class MinutesListView
    Inherits AgendaOrMinutesListView

End Class
End Namespace
