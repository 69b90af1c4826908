' Holds board-meeting session settings, either left at their defaults or copied from the setup
' form's checkboxes. It also records when the start-vote permission last changed, which callers
' can read through LastPermissionsChangedTime.
Option Explicit On 
Option Strict On

Public Class EBSettings
    ''' <summary>
    ''' Starts at 2 January 0001 until the permission setter first sees a real change.
    ''' </summary>
    Private mLastPermissionsChangeTime As Date = #1/2/0001#
    Public Property OnlyClerksAndChairpersonCanStartVote As Boolean
        Get
            Return mOnlyClerksAndChairpersonCanStartVote
        End Get
        Set(value As Boolean)
            ' Only a change of value moves the timestamp, so assigning the same value again leaves
            ' it untouched.
            If Not value = mOnlyClerksAndChairpersonCanStartVote Then
                mLastPermissionsChangeTime = DateTime.Now
            End If
            mOnlyClerksAndChairpersonCanStartVote = value
        End Set
    End Property

    Private mOnlyClerksAndChairpersonCanStartVote As Boolean
    Public ReadOnly Property LastPermissionsChangedTime As DateTime
        Get
            Return mLastPermissionsChangeTime
        End Get
    End Property
    Public Property AutoStartTimerForBoardMembers As Boolean = False
    Public Property AutoStopVote As Boolean
    Public Property AutoShowSpeakerQueue As Boolean
    Public Property ShowVoteResultsInRealTime As Boolean
    Public Property ShowMoverSeconderIndicator As Boolean
    Public Property AutoStopTimer As Boolean
    Public Property PlayTimerSound As Boolean
    Public Sub New()
    End Sub
    Public Sub New(frmSetup As frmEBStart)
        ' Because this goes through the property, a checked box (True against the default False)
        ' stamps the change time with the current time.
        OnlyClerksAndChairpersonCanStartVote = frmSetup.chkOnlyClerkAndChairCanStartVote.Checked
        AutoStartTimerForBoardMembers = frmSetup.chkAutoStartTimerForBoard.Checked
        AutoStopVote = frmSetup.chkAutoFinishVote.Checked
        AutoShowSpeakerQueue = frmSetup.chkAutoShowSpeakers.Checked
        ShowVoteResultsInRealTime = frmSetup.chkVotesRealTime.Checked
        ShowMoverSeconderIndicator = frmSetup.chkMoverSeconderIndicator.Checked
        PlayTimerSound = frmSetup.chkTimerSound.Checked
    End Sub
End Class
