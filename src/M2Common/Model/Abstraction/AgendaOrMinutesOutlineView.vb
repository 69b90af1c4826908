' Shared outline shape for agendas and minutes; unset Finalized or Published read as the Date
' default.
Namespace Model.Abstraction
Public MustInherit Class AgendaOrMinutesOutlineView
    Public Property ID As Long
    Public Property Outline As List(Of OutlineItem)
    Public Property DataFiles As List(Of DataFile)
    Public Property Documents As List(Of DataFile)
    Public Property Finalized As Date
    Public Property Published As Date
End Class
End Namespace
