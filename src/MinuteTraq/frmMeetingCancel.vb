Imports M2Common.DB_1_0
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.Models.PresentationModels.MeetingModels

''' <summary>
''' Cancels a meeting: the next meeting its open items move to, whether recorded votes are
''' replaced by the cancelled result, the texts of the notice e-mail and portal, and the
''' distribution lists to notify. Cancel hands the request to the owner (the minutes maker, or a
''' stand-alone helper), which records the cancellation. One such window is open at a time.
''' </summary>
Friend Class frmMeetingCancel

    Private Shared moActive As frmMeetingCancel

    Private moMeeting As MeetingRow
    Private moOwner As IMeetingCancelInterop

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the window for the meeting; sBackText names the button that leaves without
    ''' cancelling (for example "Back to Minutes").
    ''' </summary>
    Public Shared Sub ShowForm(ByVal oMeeting As MeetingRow, ByVal oOwner As IMeetingCancelInterop, ByVal sBackText As String)
        CloseActiveForm()
        moActive = New frmMeetingCancel With {.moMeeting = oMeeting, .moOwner = oOwner}
        With moActive
            .cmdBack.Text = sBackText
            .lblMeeting.Text = "Cancel the meeting of " & oMeeting.MeetingDate.ToString("M/d/yyyy h:mm tt")
            For Each oList As DistributionListRow In Main.Data.Cache.DistributionList.OrderBy(Function(r) r.DistributionListName)
                .lstDistributionLists.Items.Add(New Lookup With {.ID = oList.DistributionListID, .Name = oList.DistributionListName})
            Next
            .lstDistributionLists.DisplayMember = "Name"
        End With
        RefreshValueLists(oMeeting.DepartmentID, oMeeting.MeetingID)
        moActive.Show(TryCast(oOwner, IWin32Window))
    End Sub

    Public Shared Sub CloseActiveForm()
        If moActive IsNot Nothing AndAlso Not moActive.IsDisposed Then moActive.Close()
        moActive = Nothing
    End Sub

    ''' <summary>
    ''' Fills the open window's list of later meetings of the group (the next one chosen).
    ''' </summary>
    Public Shared Sub RefreshValueLists(ByVal MeetingGroupID As Integer, ByVal MeetingID As Integer)
        If moActive Is Nothing OrElse moActive.IsDisposed Then Return
        Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(MeetingID)
        Dim dFrom As Date = If(oMeeting Is Nothing, Date.MinValue, oMeeting.MeetingDate)
        Dim oLater = Main.Data.Cache.Meeting.Where(Function(m) m.RowState <> DataRowState.Deleted AndAlso m.DepartmentID = MeetingGroupID AndAlso m.MeetingDate > dFrom).OrderBy(Function(m) m.MeetingDate).ToList()
        With moActive.cboNextMeeting
            .Items.Clear()
            .DisplayMember = "Name"
            For Each m As MeetingRow In oLater
                .Items.Add(New Lookup With {.ID = m.MeetingID, .Name = m.MeetingDate.ToString("M/d/yyyy h:mm tt")})
            Next
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With
    End Sub

    Private Sub cmdCancelMeeting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelMeeting.Click
        Dim oNext As Lookup = TryCast(cboNextMeeting.SelectedItem, Lookup)
        Dim oRequest As New CancelMeetingRequestView With {
            .ID = moMeeting.MeetingID,
            .NextMeetingID = If(oNext Is Nothing, 0, oNext.IDInt),
            .OverwriteVotes = chkOverwriteVotes.Checked,
            .CustomEmailText = txtEmailText.Text,
            .CustomPortalText = txtPortalText.Text,
            .DistributionLists = lstDistributionLists.CheckedItems.Cast(Of Lookup)().ToArray()}
        Try
            moOwner.CancelMeeting(oRequest)
            Close()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Cancelling the Meeting")
        End Try
    End Sub

    Private Sub cmdBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBack.Click
        Close()
    End Sub

    Private Sub frmMeetingCancel_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If moActive Is Me Then moActive = Nothing
    End Sub
End Class
