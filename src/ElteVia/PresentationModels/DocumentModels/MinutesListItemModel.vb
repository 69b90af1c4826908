' Holds a minutes entry's files and nullable timestamps; unlike AgendaListItemModel it has no
' meeting date or Revised flag.
Namespace PresentationModels.DocumentModels
Public Class MinutesListItemModel
	Public Property ID As Long

	Public Property Documents As DataFileModel()

	Public Property Finalized() As Date?

	Public Property Generated() As Date?

	Public Property Published() As Date?

	Public Sub New()

	End Sub
End Class
End Namespace
