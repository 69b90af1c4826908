' Declares part of a Windows Forms voting form. It holds designer-managed controls for vote-result
' navigation, the vote-bar tabs and panels, the end-vote area, the user-name and settings header,
' and an annotations timer. It also holds private state for comment saving, the results summary,
' speaker-queue dragging and the last connected agency, plus a native cursor-positioning import.
Imports EBoardroom.Logic
Imports System.Threading
Imports [In] = EBoardroom.Logic.Interpreter
Imports MinuteTraq.Win.Controls
Imports System.Runtime.InteropServices
Imports EBoardroom.Item
Imports Windows7.Windows7.Touch
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports EBoardroom.Settings
Imports EBoardroom.Enums
Imports EBoardroom.Manager
Imports M2Common.Model.Extensions
Imports EBoardroom.Messages
Imports EBoardroom.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEBVoter
    Inherits System.Windows.Forms.Form
    Implements IDiagnosticScriptHandler

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these controls WithEvents lets methods of this class subscribe to their events
    ''' through Handles clauses; reassigning a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents lblVoteBarResult As System.Windows.Forms.Label
    Friend WithEvents lnkVoteResultPrevious As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkVoteResultNext As System.Windows.Forms.LinkLabel
    Friend WithEvents imgVoteResultNext As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents imgVoteResultBack As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents pnlVoteBarNav As System.Windows.Forms.Panel
    Friend WithEvents UltraTabSharedControlsPage5 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents lblVoteBarTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlVoteCountContainer As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents pnlResultsNavigation As Infragistics.Win.Misc.UltraPanel
    Friend WithEvents tabVoteBarInfo As Infragistics.Win.UltraWinTabControl.UltraTabControl
    Friend WithEvents UltraTabSharedControlsPage7 As Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
    Friend WithEvents pgeVoteInfo As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pgeResultsSummary As Infragistics.Win.UltraWinTabControl.UltraTabPageControl
    Friend WithEvents pnlVoteBarBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlVersionHolder As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents pnlVoteBarBottomExtra As System.Windows.Forms.Panel
    Friend WithEvents pnlEndVote As System.Windows.Forms.Panel
    Friend WithEvents lblWaitingOn As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents pnlVoteExtraDivider As System.Windows.Forms.Panel
    Friend WithEvents btnEndVote As Infragistics.Win.Misc.UltraButton
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can update
    ''' controls without marshaling calls across threads.
    ''' </summary>
    Friend WithEvents tmrAnnotationsUpdate As System.Windows.Forms.Timer
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblUserName As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdSettings As Infragistics.Win.Misc.UltraButton

    ''' <summary>
    ''' Holds DateTime.MinValue until first assigned, so any comparison against it must allow for
    ''' that unset value.
    ''' </summary>
    Private mdCommentSaveTime As DateTime
    Private mfCommentsNeedSave As Boolean

    ''' <summary> If we have more than one vote to view the summary of, this holds the latest one we checked summary info for. </summary>
    Private mVoteInfoForResultsPage As Global.EBoardroom.Logic.EBVoteInfo
    ''' <summary>
    ''' A Boolean field starts False until something sets it.
    ''' </summary>
    Private mfRecalcVoteInfoForResultsPage As Boolean
    Private miLastVoteViewPage As VoteViewPage
    ''' <summary>
    ''' Nothing until assigned, so readers must check for Nothing before use.
    ''' </summary>
    Private miVoteWaiting As Global.EBoardroom.EBVote

    Private mLastJumpedItem As M2Common.Model.Abstraction.OutlineItem
    ''' <summary>
    ''' Starts at 0, the same value as a real centre coordinate of 0.
    ''' </summary>
    Private miLastClientCenter As Integer
    ''' <summary> Did they try loading a file that did not exist and so hit a 404? </summary>
    Private msRequestedFile As String

#Region " Drag and Drop Speaker Queue "
    Private mfSentRequestToSpeak As Boolean
    Private moDraggingItem As EBSpeakerQueueEntry
    Private moDragOffset As Point
    Private miPanelScrollBeginPosition As Integer
    ''' <summary>
    ''' An Integer counter starting at 0; it can overflow if it is only ever incremented and never
    ''' reset.
    ''' </summary>
    Private miConsecutiveMouseMoveEvents As Integer
#End Region

    Private msLastConnectedAgencyName As String
    Private msLastConnectedAgencyServer As String
    ''' <summary>
    ''' A nullable Integer: HasValue is False when no index is set, which keeps "no index" distinct
    ''' from index 0.
    ''' </summary>
    Private mDiagnosticLoginIndex As Integer?
    Private mAnnotationSaveInProgress As Boolean

    ''' <summary>
    ''' Imports the Win32 SetCursorPos function, which moves the mouse cursor to screen coordinates
    ''' in pixels and returns nonzero on success.
    ''' </summary>
    Private Declare Function SetCursorPos Lib "user32" (ByVal X As Integer, ByVal Y As Integer) As Integer
End Class
