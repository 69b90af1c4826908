Imports EBoardroom.Messages
Imports ElteVia.PresentationModels.SpeakerSignupModels

Namespace EBoardroom
''' <summary>
''' A meeting as the kiosk lists it: one row of the upcoming or live meetings grids, built from
''' a cloud sign-up info or from the meeting info a boardroom server sends.
''' </summary>
Public Class MeetingsDisplayModel

    Public Property Id As Integer
    Public Property Title As String
    Public Property MeetingDate As Date

    Public Sub New()
    End Sub

    Public Sub New(signupInfo As SpeakerSignupInfoModel)
        Me.Id = signupInfo.Meeting.ID
        Me.Title = signupInfo.Meeting.GetTitle()
        Me.MeetingDate = signupInfo.Meeting.Date
    End Sub

    Public Sub New(meetingInfo As MeetingInfoMessage)
        Me.Id = meetingInfo.MeetingID
        Me.Title = meetingInfo.MeetingDescription
        Me.MeetingDate = meetingInfo.MeetingDate
    End Sub

End Class
End Namespace
