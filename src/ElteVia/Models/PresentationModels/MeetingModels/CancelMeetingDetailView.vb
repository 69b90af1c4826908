' Carries a meeting cancellation request together with what is needed to present it: the cancelled
' meeting, the board address and the recipient emails.
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.MeetingModels
Public Class CancelMeetingRequestView
    Public Property ID As Integer
    Public Property NextMeetingID As Integer
    Public Property OverwriteVotes As Boolean
    Public Property CustomEmailText As String
    Public Property CustomPortalText As String
    Public Property DistributionLists() As Lookup()
End Class

Public Class CancelMeetingDetailView
    Public Request As CancelMeetingRequestView
    Public Property Meeting As MeetingSummary
    Public Property BoardAddress As MinuteTraqMisc.Address
    Public RecipientEmails As String

    ''' <summary>
    ''' Exposes the email text, not the portal text; Request must be set before this is read.
    ''' </summary>
    Public ReadOnly Property CustomText As String
        Get
            Return Request.CustomEmailText
        End Get
    End Property

    Public ReadOnly Property BoardName As String
        Get
            ' Requires Meeting and its MeetingGroup to be set.
            Return Meeting.MeetingGroup.Name
        End Get
    End Property

End Class
End Namespace
