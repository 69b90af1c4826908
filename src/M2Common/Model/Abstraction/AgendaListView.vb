' Agenda variant of the shared list view, adding no members.
Namespace Model.Abstraction
Public Class AgendaListView
    Inherits AgendaOrMinutesListView

End Class
End Namespace
