' Update payload that pairs each minutes item ID with the metadata ID assigned remotely.
Namespace Model.Abstraction
	Public Class MinutesSyncUpdateModel
		Public Property MinutesItems As List(Of MinutesItemRemoteIDPair)
	End Class

	Public Class MinutesItemRemoteIDPair
		Public Property MinutesItemID As Long
		Public Property RemoteMetadataID As Long
	End Class
End Namespace
