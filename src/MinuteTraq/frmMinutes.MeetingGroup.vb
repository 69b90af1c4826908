''' <summary>
''' The meeting group the minutes maker works in (IMeetingCancelInterop): set when the minutes
''' open, and read again from the minutes' meeting so that a meeting moved to another group
''' elsewhere is followed; a change refreshes the group's lists.
''' </summary>
Partial Public Class frmMinutes

    Private miCurrentMeetingGroupID As Integer

    Public Property CurrentMeetingGroupID() As Integer Implements IMeetingCancelInterop.CurrentMeetingGroupID
        Get
            If moRecord IsNot Nothing AndAlso moRecord.RowState <> DataRowState.Detached AndAlso moRecord.RowState <> DataRowState.Deleted Then
                Dim iGroup As Integer = Main.Data.Cache.Util.GetMeetingGroupID(moRecord)
                If iGroup <> 0 AndAlso iGroup <> miCurrentMeetingGroupID Then CurrentMeetingGroupID = iGroup
            End If
            Return miCurrentMeetingGroupID
        End Get
        Set(ByVal value As Integer)
            If value = miCurrentMeetingGroupID Then Return
            miCurrentMeetingGroupID = value
            If moRecord IsNot Nothing Then RefreshValueLists()
        End Set
    End Property
End Class
