Friend Class CancelMeetingStandaloneHelper
    Implements IMeetingCancelInterop

    Private mMeeting As M2Common.DB_1_0.MeetingRow

    Public Sub New(ByVal meeting As M2Common.DB_1_0.MeetingRow)
        mMeeting = meeting
    End Sub

    Public Sub CancelMeeting(ByVal request As ElteVia.Models.PresentationModels.MeetingModels.CancelMeetingRequestView) Implements IMeetingCancelInterop.CancelMeeting
        ' Since we are not using the portal, after the details have been obtained create
        ' minutes and save them to fire off the smart list rules, etc that would occur
        ' in portal
        MsgBox("Minutes will now be created for this Cancelled Meeting. Please review these Minutes and then press Save to Cancel this Meeting.", MsgBoxStyle.Information)
        MinuteTraq.Main.App.OpenMinutes(0, request.ID)
        ' Runs after OpenMinutes so the cancellation starts on the minutes just opened for this
        ' meeting; the cancel completes only when the user saves.
        MinuteTraq.Main.App.Minutes.CancelMeeting(request)
    End Sub

    Public Property CurrentMeetingGroupID As Integer Implements IMeetingCancelInterop.CurrentMeetingGroupID
        Get
            ' The department serves as the meeting's group.
            Return mMeeting.DepartmentID
        End Get
        Set(value As Integer)
            ' The group always comes from the meeting's row, so any assignment throws.
            Throw New NotSupportedException()
        End Set
    End Property

End Class
