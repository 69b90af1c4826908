Option Explicit On
Imports System.IO
Imports EboardroomMisc35
Imports EBoardroom
Imports EBoardroom.Messages
Imports System.Runtime.InteropServices
Imports System.Threading
Imports AxFoxitPDFSDKProLib
Imports M2Common
Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmEBVoter
    Inherits System.Windows.Forms.Form

#Region "Members"

#Region "Controls"

#End Region

    Private WithEvents mBelleTorViewer As PDFViewer
    Private WithEvents mFoxitPDFViewer As FoxitPDFViewer
    ''' <summary>
    ''' Only the viewer type chosen in InitPDFViewer is ever created. If UseFoxit changed after
    ''' that, this would return Nothing.
    ''' </summary>
    Private ReadOnly Property PDFAgenda As IPDFViewer
        Get
            If PDFViewerRegistration.UseFoxit Then Return mFoxitPDFViewer
            Return mBelleTorViewer
        End Get
    End Property
    Private ReadOnly Property PDFAgendaAsControl As Control
        Get
            ' This conversion requires each viewer implementing IPDFViewer to also be a Control.
            Return PDFAgenda
        End Get
    End Property

    Private WithEvents pdfAnnotEditors As New List(Of AnnotationEditor)
    Private WithEvents moVideo As AxWMPLib.AxWindowsMediaPlayer
    Private WithEvents moClient As New EBClient   '' The Envision or eBoardroom "model"
    Private moBoardMemberNames As New Dictionary(Of String, String())

    '-- Form states
    Private mfFormIsReady As Boolean = False 'Don't do events on control intitiations before this property is set to true
    Private mfShowTopBar As Boolean = False

    Private miTopBarHeight As Integer = 45
    Private miVoteBarHeight As Integer = 0
    Private miVoteBarExtendedHeight As Integer = 0

    Private mfMissedSetCurrentItem As Boolean = False   'Set to true if the current item was changed, but the agenda was not loaded

    Private mfSwitchToVotingItemOnResultsPage As Boolean = False   ' Causes us to open the agenda item for an issue when we finally go to the results page

    Private mLastTreeUpdateHash As String = ""

    '-  Archive stuff

    Private moStickyNoteFocusInfo As New TextboxFocusInfo
    Private mUnsentStickyNotes As New List(Of UserNoteUpdateMessage)

#Region "Speaker Queue"
    Private moSpeakerQueueEntries As New List(Of EBSpeakerQueueEntry)
    Private isUpdatingSpeakRequest As Boolean = False

    Private Enum MovingButton
        none
        request
        yield
        oretract
        keepotherlines
        pass
        noyield
    End Enum
#End Region

    ''' <summary>
    ''' 864,000,000,000 ticks at 10,000,000 per second is 86,400 seconds, one day after
    ''' Date.MinValue. Any real check time is later than this.
    ''' </summary>
    Private mdLastAutoUpdateCheckTime As Date = New Date(864000000000L)  ' Initialize to an impossible date so we'll always check first time.

    ' (declared in frmEBVoter.vb; this repeat is left as a comment)
    ' Private Property mDiagnosticLoginIndex As Integer? = Nothing  ' not nothing if we're in a diagnostic and need to verify.
    Private Property DiagnosticUpdateTime As Long = 0 ' not nothing if the machine needs to run a full or partial update.
    Private Property DiagnosticDoLogout As Boolean = False ' not nothing if the machine needs to logout.

#End Region

#Region "Form Management"

    Public Sub New()
        Try
            ' A failure here is logged quietly, and InitForm below still runs against whatever
            ' controls were created.
            Me.InitializeComponent()

            lblVersion.Text = "v" & System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).ProductVersion

            moClient.ClientVersion = MinuteTraqApp.ClientVersion
            moClient.FormCloseAction = AddressOf FormCloseFromThread

            EBMeetings.StartTimer()

            tbMain.Tools("Annotations").SharedProps.Visible = False ' Always off by default. Annotations Cannot be shown on the voter.

        Catch oEx As Exception
            oEx.ExLog(MTErrorLevel.ErrorQuiet, True)
        End Try


        '-------------------------
        '-- Set up the display --
        '-------------------------
        InitForm()

        '-- Start ready!
        mfFormIsReady = True

    End Sub

    Private Sub frmEBVoter_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        e.Handled = FormKeyPressed(e.KeyCode, e.Shift, e.Control, e.Alt, False)
    End Sub

    Private Function FormKeyPressed(keyCode As Integer, shift As Boolean, control As Boolean, alt As Boolean, raisedByPDFControl As Boolean) As Boolean
        If keyCode = Keys.F5 Then
            '-- F5 - Regoto the current item  --
            lblGotoCurrent_Click(Nothing, Nothing)
            Return True
        ElseIf keyCode = Keys.D0 AndAlso control Then
            '-- CTRL + 0 -- align PDF
            PDFAlignCurrentPage(True)
            Return True
        End If

        '-- Vote --
        If alt AndAlso moClient.IsVoting Then
            ' Vote keys count only while a vote is open. The function still returns False after
            ' sending a vote, so the key is not marked handled.
            Select Case keyCode
                Case Keys.N ' Vote No
                    VoteSend(EBVote.No)
                Case Keys.A ' vote abstain
                    VoteSend(EBVote.Abstain)
                Case Keys.Y ' vote yes
                    VoteSend(EBVote.Yes)
            End Select
        End If

        '-- Avoid duplicate of the code in FormKeyPressed method --
        '-- when it is raised by PDF Control --
        If raisedByPDFControl = False Then
            If control Then
                Select Case keyCode
                    Case Keys.Oemplus ' zoom in
                        ' The horizontal position is saved before the zoom change and restored
                        ' afterwards. Alignment is otherwise lost when the page scales.
                        PDFRememberHorizontalAlignment()
                        ' Zooming in (times 1.25) and then out (divided by 1.25) is a round trip.
                        ' 100% becomes 125% and then 100% again.
                        PDFAgenda.ZoomLevel *= 1.25
                        PDFAlignCurrentPage(False)
                    Case Keys.OemMinus ' zoom out
                        PDFRememberHorizontalAlignment()
                        PDFAgenda.ZoomLevel /= 1.25
                        PDFAlignCurrentPage(False)
                End Select
            End If
        End If
        Return False
    End Function

    Private Sub frmEBVoter_Load(
       ByVal sender As Object,
       ByVal e As System.EventArgs) _
       Handles MyBase.Load

        '-- Set up form
        InitFormLoad()

        If True Then
            RefreshLeftPanel()
        End If

    End Sub

    Private Sub frmEBVoter_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        '-- Shut down
        On Error Resume Next
        EBMeetings.StopTimer()

        ' Stop is called only on a running client.
        If Not moClient Is Nothing AndAlso moClient.IsRunning Then moClient.Stop("")

        If PDFAgenda IsNot Nothing Then PDFAgenda.CloseFile()
    End Sub

    Private Sub InitForm()
        '-- Make sure the user gets the login page
        SetDisplayMode(DisplayMode.LoginPage)

        TreeSetup()

        '-- Set up the top bar slidedown
        pnlTopSlidedown.Height = 0
        pnlTopSlidedown.Visible = False

        '-- Set up the PDF viewer
        InitPDFViewer()

        If Main.NoFullScreenMode Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
        End If

        '''''''''''' Sets up Timer Text ''''''''''''''''''
        MTCUtil.InfragisticsUtil.GetLabelTool(tbMain, "Timer", False).SharedProps.Caption = ""

        ''''''''''''''''' Setup graphical elements
        Try
            ' 6.1 is the first version with touch gestures. Any failure is swallowed and leaves
            ' moGestureHandler as Nothing, so touch is optional.
            If (Environment.OSVersion.Platform = PlatformID.Win32NT) AndAlso (Environment.OSVersion.Version.CompareTo(New Version(6, 1)) >= 0) Then
                'If we are on windows 7 handle touches.
                moGestureHandler = Windows7.Multitouch.WinForms.Factory.CreateHandler(Of Windows7.Multitouch.GestureHandler)(pnlSpeakerQueue)
            End If
        Catch ex As Exception

        End Try

        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer, True)

        SpeakerQueueScrollbarVisible = False

        Dim oHeaderColor As Color = Color.FromArgb(60, 60, 60)

        lblVotedHeader.ForeColor = oHeaderColor
        lblVoteWaitingHeader.ForeColor = oHeaderColor
        lblWhoVoted.ForeColor = oHeaderColor
        lblWhoDidntVote.ForeColor = oHeaderColor

        ' The plain vote bar height leaves out the extra bottom panel; the extended height
        ' includes it. Both are read from the designer sizes, so this must run after
        ' InitializeComponent.
        miVoteBarHeight = pnlVoteBar.Height - pnlVoteBarBottomExtra.Height
        miVoteBarExtendedHeight = pnlVoteBar.Height

    End Sub
    Private Sub InitPDFViewer()
        Try
            If PDFViewerRegistration.UseFoxit Then
                mFoxitPDFViewer = New FoxitPDFViewer
                AddHandler mFoxitPDFViewer.OnZoomChange, AddressOf PDFAgenda_OnZoomChange
                AddHandler mFoxitPDFViewer.PreviewKeyDown, AddressOf PDFAgenda_PreviewKeyDown
                AddHandler mFoxitPDFViewer.OnShowSavePrompt, AddressOf PDFAgenda_OnShowSavePromptFoxit
                pgeAgenda.Controls.Add(mFoxitPDFViewer)
            Else
                mBelleTorViewer = New PDFViewer
                AddHandler mBelleTorViewer.OnZoomChange, AddressOf PDFAgenda_OnZoomChange
                AddHandler mBelleTorViewer.PreviewKeyDown, AddressOf PDFAgenda_PreviewKeyDown
                AddHandler mBelleTorViewer.OnShowSavePrompt, AddressOf PDFAgenda_OnShowSavePrompt
                pgeAgenda.Controls.Add(mBelleTorViewer)
            End If
        Catch ex As Exception
            ' InitForm is called outside the constructor's Try. A viewer failure therefore
            ' surfaces from New with this message and the original exception as inner.
            Throw New Exception("PDF Viewer failed to load:" & ex.Message, ex)
        End Try
    End Sub



    Private Sub AddColorHighlight(ByVal sName As String, ByVal oColor As Color)

        Dim oTool As StateButtonTool = MTCUtil.InfragisticsUtil.GetCheckTool(tbMain, "AnnotHighlight", False)
        Dim oOptionSet As OptionSet = oTool.OptionSet
        ' Tools in one option set behave as a radio group, so at most one highlight colour is
        ' checked. AllowAllUp lets the user uncheck all of them.
        oOptionSet.AllowAllUp = True

        ' The first call fills in the existing "AnnotHighlight" tool, whose Tag is still Nothing.
        ' Later calls add a new tool keyed "AnnotHighlight_" & sName that shares the same option
        ' set.
        If oTool.Tag IsNot Nothing Then
            oTool = New StateButtonTool("AnnotHighlight_" & sName)
            oTool.OptionSet = oOptionSet
            tbMain.Tools.Add(oTool)

            MTCUtil.InfragisticsUtil.GetPopupTool(tbMain, "Annotations", False).Tools.AddTool("AnnotHighlight_" & sName)
        End If

        oTool.Tag = oColor

        oTool.SharedProps.Caption = sName & " Highlight"

        ' This returns Nothing if no resource is embedded under this exact name, and the Bitmap
        ' constructor then fails.
        Dim oStream As Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("MinuteTraq.highlighter.png")

        '' Use standard bitmap to preserve transparency.
        Using oBitmap As New Bitmap(oStream)
            ' A Bitmap built from a width and height is 32bpp ARGB, so the copied alpha values
            ' survive.
            Dim oImage As New Bitmap(oBitmap.Width, oBitmap.Height)

            ' replace orange pixels with selected color, preserving antialiasing edge effects.
            For j As Integer = 0 To oImage.Height - 1
                For i As Integer = 0 To oImage.Width - 1
                    Dim oOrig As Color = oBitmap.GetPixel(i, j)
                    ' A pixel is recoloured only if it is visible, has red above 30 and has more
                    ' red than blue. Transparent, dark or bluish pixels are copied unchanged.
                    If oOrig.A > 0 AndAlso oOrig.R > 30 AndAlso oOrig.R > oOrig.B Then
                        ' Only the hue is replaced; alpha, saturation and brightness come from the
                        ' source pixel, so soft edges keep their shading. GetHue returns 0 to 360
                        ' and is scaled to 0 to 1 here, so a green of hue 120 passes 0.333.
                        oImage.SetPixel(i, j, Util.HSBToRGB(oOrig.A, oColor.GetHue / 360, oOrig.GetSaturation, oOrig.GetBrightness))
                    Else
                        oImage.SetPixel(i, j, oOrig)
                    End If
                Next
            Next

            oTool.SharedProps.AppearancesSmall.Appearance.Image = oImage
        End Using
    End Sub

    Private Sub InitFormLoad()

        Me.Text = Main.EboardroomProductName

        '' Mostly here because we start out AutoSized and the pnlControls is
        '' docked top, a totally irrelavent control
        '' When pnlControls is docked to form it seeems that we start off with an appropriate
        '' width for the controls.
        ResizeMe()

        '-- Make sure the user gets the login page
        SetDisplayMode(DisplayMode.LoginPage)

        '' It has been seen that sometimes PDF control doesn't load properly while excuting InitFormLoad
        If PDFAgenda IsNot Nothing Then
            PDFAgenda.OnLoad()
            ResizeAgendaViewer()
            ' The viewer stays hidden until an agenda is loaded into it.
            PDFAgendaAsControl.Visible = False
            PDFAgenda.SetLicense()
        End If

    End Sub

    Private Sub ResizeMe()
        '--- Fit form to screen before calling InitForm above.
        Dim oScreen As Screen = Screen.AllScreens(0)

        ' If SECONDARY display exists, show on that!
        If Screen.AllScreens.Length > 1 Then oScreen = Screen.AllScreens(1)

        If Main.NoFullScreenMode Then
            '--- If Eb is Set tobe noncase in developer settings then show it in center of screen
            If Screen.AllScreens.Length = 1 Then
                If oScreen.WorkingArea.Width > 2000 Then
                    ' A single working area wider than 2000 px is treated as a first 1920 px
                    ' screen plus a second one. The form is centred in the part to the right of
                    ' 1920. For example, a width of 3840 and a form 1200 wide give X = 1920 +
                    ' (3840 - 1920 - 1200) \ 2 = 2280.
                    Me.Location =
                    New Point(oScreen.WorkingArea.X + 1920 + (oScreen.WorkingArea.Width - 1920 - Me.Width) \ 2,
                          oScreen.WorkingArea.Y + (oScreen.WorkingArea.Height - Me.Height) \ 2)
                    Return
                End If
            End If


            Me.Location = New Point(oScreen.WorkingArea.X + (oScreen.WorkingArea.Width - Me.Width) \ 2, oScreen.WorkingArea.Y + (oScreen.WorkingArea.Height - Me.Height) \ 2)
        Else
            ' The size and position come from the working area so the taskbar stays uncovered.
            If Main.EBClientShowTaskBar Then
                Me.Location = New Point(oScreen.WorkingArea.X, oScreen.WorkingArea.Y)
                Me.Width = oScreen.WorkingArea.Width
                Me.Height = oScreen.WorkingArea.Height
            Else
                Me.Location = New Point(oScreen.Bounds.X, oScreen.Bounds.Y)
                Me.Width = oScreen.Bounds.Width
                Me.Height = oScreen.Bounds.Height
            End If
        End If
    End Sub

    Private Sub moClient_ClientStopped(ByVal sError As String) Handles moClient.ClientStopped
        ' An empty error means the client stopped without a fault, so no message is shown.
        If Not Util.Empty(sError) Then
            MsgBox(sError, MsgBoxStyle.Exclamation, "eBoardroom Disconnected")
        End If
    End Sub

#End Region



End Class
