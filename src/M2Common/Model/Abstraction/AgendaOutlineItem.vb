' Plain data shapes for an agenda outline tree, in which each item nests its child items in
' Children. Alongside are document download details and a remote sync payload that pairs local
' agenda item IDs with remote metadata IDs. No logic runs here; callers fill and read the
' properties.
Namespace Model.Abstraction
Public Class AgendaOutlineItem

    Public Property AgendaItemID() As Long
    Public Property MetadataID() As Long
    Public Property Name() As String
    Public Property AgendaItemUID() As String
    Public Property ItemNumWithSeparator() As String
    Public Property OrderID() As Integer

    Public Property TimeStampSeconds() As Long?

    Public Property PayloadDetails As GPMetadataPayloadCreationDetails

    ''' <summary>
    ''' Holds the child items of this outline node and stays Nothing until a caller assigns a list.
    ''' </summary>
    Public Property Children As List(Of AgendaOutlineItem)

End Class

Public Class GPMetadataPayloadCreationDetails
    Public Property PayloadType As GPPayloadType
    Public Property DocumentDownloadURL As String
End Class

Public Class AgendaDocumentDetails


    Public Property Term As String
    Public Property FileFormat As String
    Public Property FileUpdated As DateTime
    Public Property DownloadURL As String

End Class

#Region "Remote Sync"
Public Class AgendaSyncUpdateModel
    Public Property AgendaItems As List(Of AgendaItemRemoteIDPair)
End Class

Public Class AgendaItemRemoteIDPair
    Public Property AgendaItemID As Long
    Public Property RemoteMetadataID As Long
End Class

#End Region


End Namespace
