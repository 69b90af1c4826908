Option Compare Text

Imports Infragistics.Win.UltraWinGrid
Imports M2Common
Imports M2Common.Model.Logic

Partial Public Class frmMinutes

    Public Sub New()
        InitializeComponent()
        ' The speaker sign-up handlers: the tree and grid handlers link themselves to the speaker
        ' handler; the grid hands changes to the boardroom's speaker queue while one runs.
        mSpeakerSignupHandler = New SpeakerSignupHandler(Me)
        mSpeakerSignupTreeHandler = New SpeakerSignupTreeHandler(Me, mSpeakerSignupHandler)
        mSpeakerSignupGridHandler = New SpeakerSignupGridHelper(Me, mSpeakerSignupHandler, Function() mSpeakerQueueSyncHelper, Function() mSpeakerQueueManager)
        mSpeakerSignupGridHandler.SetupGrid(gridSpeakers)
        ' The time grid's helper (as frmMinutes_Load attaches it) keeps the items' media positions.
        mTimeGridHelper = New TimeGridHelper
        mTimeGridHelper.AttachEvents(gridTime, Me)
    End Sub

#Region " Attendance "

    ''' <summary>
    ''' Vote records and boardroom rights belong to user accounts, so the Voter and Chairperson
    ''' flags can only be set on a roll-call row that names a user.
    ''' </summary>
    Private Sub gridAttendance_BeforeEnterEditMode(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles gridAttendance.BeforeEnterEditMode
        Dim oCell As UltraGridCell = gridAttendance.ActiveCell
        If oCell Is Nothing Then Return
        If oCell.Column.Key = "Voter" OrElse oCell.Column.Key = "Chairperson" Then
            If M2Common.Util.NzI(oCell.Row.Cells("UserID").Value, 0) <= 0 Then
                MsgBox("The " & oCell.Column.Key & " option is only valid for users.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Invalid Option")
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region " e-Boardroom refresh "

    ''' <summary>
    ''' Set when the roll call changes; the next refresh sends the members their voter and
    ''' chairperson rights.
    ''' </summary>
    Private Property EBUserDataNeedsSync As Boolean
        Get
            Return mEBUserDataNeedsSync
        End Get
        Set(ByVal value As Boolean)
            mEBUserDataNeedsSync = value
        End Set
    End Property

    ''' <summary>
    ''' Shows who is connected, passes roll-call changes on to the boardroom (at most once a
    ''' second), takes in the messages the clerk's own boardroom client has received, and syncs
    ''' the speaker queue with the minutes' speakers.
    ''' </summary>
    Private Sub timEBRefresh_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timEBRefresh.Tick
        ' A slow tick must not start another one.
        If mfInRefresh Then Return
        mfInRefresh = True
        Try
            App.MainForm.EBStatusUpdate(moEBServer)
            If moEBServer Is Nothing OrElse Not moEBServer.IsRunning Then Return

            If mEBUserDataNeedsSync AndAlso Now >= mLastUserDataSyncTime.AddSeconds(1) Then
                mEBUserDataNeedsSync = False
                mLastUserDataSyncTime = Now
                EBSyncUserData()
            End If

            If moEBClient IsNot Nothing Then
                Dim fReceived As Boolean = False
                For i As Integer = 1 To 50
                    Dim oMessage As Global.EBoardroom.Messages.MessageWrapper = moEBClient.CheckClientMessages()
                    If oMessage Is Nothing Then Exit For
                    fReceived = True
                    EBHandleClientMessage(oMessage)
                Next
                ' The client has already applied the messages to its vote, timer and queue state.
                If fReceived Then EBOnVoteChanged(moEBClient.VoteInfo)
                mSpeakerQueueSyncHelper.SyncIfNeeded()
            End If
        Catch ex As Exception
            ExUtil.ExLog(ex, MTErrorLevel.Error, True)
        Finally
            mfInRefresh = False
        End Try
    End Sub

    ''' <summary>
    ''' The boardroom's attendance follows the roll call (who votes, who is present: the votes
    ''' counted, the end of a vote when everyone has voted), and each connected member gets the
    ''' voter and chairperson flags of their roll-call row. Votes may be started once every
    ''' roll-call row has a status.
    ''' </summary>
    Private Sub EBSyncUserData()
        Dim dsMembers As New DB
        dsMembers.Merge(dsMain.Attendance)
        dsMembers.Merge(Main.Data.Cache.UserAccount)
        moEBServer.FillBoardMemberInfo(dsMembers)
        moEBServer.SendAttendanceInfo()
        Dim fRollCallCompleted As Boolean =
            dsMain.Attendance.Select("MeetingID = " & moRecord.MeetingID).Length > 0 AndAlso
            M2Common.Util.FindRow(dsMain.Attendance, "MeetingID = " & moRecord.MeetingID & " AND AttendanceStatusID IS NULL", Nothing, DataViewRowState.CurrentRows) Is Nothing
        Dim fOnlyClerksAndChairperson As Boolean = mEBSettings IsNot Nothing AndAlso mEBSettings.OnlyClerksAndChairpersonCanStartVote

        For Each oConnection In moEBServer.ConnectionsValidUsers
            Dim oAttendance As DB_1_0.AttendanceRow = M2Common.Util.FindRowT(Of DB_1_0.AttendanceRow)(dsMain.Attendance,
                "MeetingID = " & moRecord.MeetingID & " AND UserID = " & oConnection.Credentials.UserID, Nothing, DataViewRowState.CurrentRows)
            Dim fIsVoter As Boolean = oAttendance IsNot Nothing AndAlso oAttendance.Voter
            Dim fIsChairperson As Boolean = oAttendance IsNot Nothing AndAlso UserEBPermissionsViewModule.IsChairperson(oAttendance)
            moEBServer.UserDataSync(oConnection, fIsVoter, fIsChairperson, fOnlyClerksAndChairperson, fRollCallCompleted)
        Next
    End Sub

#End Region

#Region " Toolbar dropdowns "

    ''' <summary>The tree's menu shows the selected item's own state and its speaker sign-up state, the speakers grid's the selected speaker's commands, the heading's the meetings, the time grid's what its active item allows.</summary>
    Private Sub tbForm_BeforeToolDropdown(ByVal sender As Object, ByVal e As BeforeToolDropdownEventArgs) Handles tbForm.BeforeToolDropdown
        If mSpeakerSignupTreeHandler.HandleBeforeToolDropdown(e.Tool.Key, GetSelectedItem()) Then Return
        If e.Tool.Key = "PublicSpeakers" AndAlso mSpeakerSignupGridHandler.HandleBeforeToolDropdown(e.Tool.Key) Then Return
        If e.Tool.Key = "MinutesMeetings" Then RefreshMeetings()
        If e.Tool.Key = "MinutesTree" Then RefreshTreeMenu()
        mTimeGridHelper.HandleBeforeToolDropdown(e.Tool.Key)
    End Sub

    ''' <summary>
    ''' As the wizard's: item commands need a selected item; number and lock commands need a file; Consent Agenda
    ''' needs a section. The check tools show the selected item's own settings, so a click toggles from them.
    ''' </summary>
    Private Sub RefreshTreeMenu()
        Dim oItem As MinuteTraqMisc.IOutlineItem = GetSelectedItem()
        Dim fSelected As Boolean = oItem IsNot Nothing
        Dim fResolution As Boolean = fSelected AndAlso oItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Resolution
        Dim fSection As Boolean = fSelected AndAlso (oItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.Section OrElse oItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.ConsentAgenda)

        tbForm.Tools("MinutesTreeOpen").SharedProps.Enabled = fSelected
        tbForm.Tools("MinutesTreeRename").SharedProps.Enabled = fSelected AndAlso Main.Data.Cache.Util.CanRenameItem(CType(oItem.ItemType, MinutesItemType), True)
        tbForm.Tools("MinutesTreeDelete").SharedProps.Enabled = fSelected
        tbForm.Tools("Tag").SharedProps.Enabled = fSelected
        tbForm.Tools("MinutesTreeSetResolutionNum").SharedProps.Enabled = fResolution
        tbForm.Tools("MinutesTreeClearResolutionNum").SharedProps.Enabled = fResolution AndAlso AgendaItemWrapperUtil.ResolutionID(oItem) <> 0
        tbForm.Tools("ResolutionClerkLockToggle").SharedProps.Enabled = fResolution
        tbForm.Tools("MinutesTreeDoNotNumber").SharedProps.Enabled = fSelected
        tbForm.Tools("MinutesTreeContinuousNumbering").SharedProps.Enabled = fSelected
        tbForm.Tools("MinutesTreeConsentAgenda").SharedProps.Enabled = fSection

        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "MinutesTreeDoNotNumber", False).InitializeChecked(fSelected AndAlso MinuteTraqMisc.IOutlineItemExtensions.DoNotNumber(oItem))
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "MinutesTreeContinuousNumbering", False).InitializeChecked(fSelected AndAlso MinuteTraqMisc.IOutlineItemExtensions.ContinuousNumbering(oItem))
        MTCUtil.InfragisticsUtil.GetCheckTool(tbForm, "MinutesTreeConsentAgenda", False).InitializeChecked(fSelected AndAlso oItem.ItemType = MinuteTraqMisc.Enums.MinutesItemType.ConsentAgenda)
    End Sub

#End Region

End Class
