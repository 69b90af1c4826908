' Node of a minutes outline tree, holding IDs, the displayed item number, order, an optional
' timestamp in seconds, payload details and child nodes.
Namespace Model.Abstraction
	Public Class MinutesOutlineItem
		Public Property MinutesItemID As Long
		Public Property MetadataID As Long
		Public Property Name As String
		Public Property ItemNumWithSeparator As String
		Public Property OrderID As Integer
		Public Property TimeStampSeconds As Long?
		Public Property PayloadDetails As GPMetadataPayloadCreationDetails
		Public Property Children As List(Of MinutesOutlineItem)
	End Class
End Namespace
