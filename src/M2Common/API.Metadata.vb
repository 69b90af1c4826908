''' <summary>
''' Wraps a value of type T with the local time it was last assigned. The timestamp starts at
''' DateTime.MinValue, so WasUpdatedSince returns False for every argument until Item is set or
''' SetUpdatedNow runs.
''' </summary>
Public Class ChangeTrackedItem(Of T)

	Private moItem As T
	Private mdUpdated As DateTime = DateTime.MinValue

	Public ReadOnly Property LastUpdated As DateTime
		Get
			Return mdUpdated
		End Get
	End Property

	Public Property Item As T
		Get
			Return moItem
		End Get
		Set(value As T)
			moItem = value
			mdUpdated = DateTime.Now
		End Set
	End Property

	Public Function WasUpdatedSince(dDate As DateTime) As Boolean
		Return mdUpdated > dDate
	End Function

	Public Sub SetUpdatedNow()
		mdUpdated = DateTime.Now
	End Sub
End Class
