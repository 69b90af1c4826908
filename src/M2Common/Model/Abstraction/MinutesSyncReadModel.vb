' Read model for syncing minutes: the minutes and meeting IDs, details of the full and public
' documents, and the item outline tree.
Namespace Model.Abstraction


	Public Class MinutesSyncReadModel
		Public Property MinutesID As Integer
		Public Property MeetingID As Integer
		Public Property FullDocumentDetails As MinutesDocumentDetails
		Public Property PublicDocumentDetails As MinutesDocumentDetails
		Public Property Outline As List(Of MinutesOutlineItem)
	End Class

	Public Class MinutesDocumentDetails
		Public Property Term As String
		Public Property FileFormat As String
		Public Property FileUpdated As Date
		Public Property DownloadURL As String
	End Class
End Namespace
