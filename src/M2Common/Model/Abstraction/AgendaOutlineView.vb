' Agenda variant of the shared outline view, adding no members.
Namespace Model.Abstraction
Public Class AgendaOutlineView
    Inherits AgendaOrMinutesOutlineView
End Class
End Namespace
