' Keeps the main window's task pane in step with the active MDI child, runs the PDF print inbox,
' and hosts the media viewer and encoder remote-control panel. The task pane refresh methods look
' up the active child by form name, ask it for its data, and show, hide or resize Infragistics
' explorer-bar groups inside BeginUpdate/EndUpdate. The PDF print manager is created by
' StartPDFPrintManager on the first connection and torn down by ClosePDFPrintManager. Its events
' feed RefreshPDFStatus, which sets the status button's text and tooltip. The media members lazily
' build a remote-control UI whose type follows the platform-integration setting, and they pass key
' presses on to the media viewer.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.IO
Imports M2Common
Imports M2Common.DBUType
Imports MinuteTraq.MTCUtil.StandardUtil
Imports MinuteTraq.MTCUtil
Imports MinuteTraq.API
Imports MinuteTraq.PDFPrinting
Imports M2Common.MiscUtil
Imports TalraLix.Main
Imports System.Windows.Forms
Imports ElteVia.PresentationModels.MediaModels
Imports System.ComponentModel
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports ElteVia
Imports ElteVia.Utility
Imports M2Table = M2Common.M2Table

Partial Public Class frmMain
  Inherits System.Windows.Forms.Form

#Region " Class Level Fields "

  ''' <summary>
  ''' Holds the event GUID last passed to ShowMediaControlPanelMeMa.
  ''' </summary>
  Private GPEventGUID As String

  ''' <summary>
  ''' Filled by RefreshTaskPaneDetails with the detail text that the active child reports.
  ''' </summary>
  Friend WithEvents lblDetailInfo As Infragistics.Win.Misc.UltraLabel
  Friend WithEvents lblDetailTitle As Infragistics.Win.Misc.UltraLabel
  ''' <summary>
  ''' Shared tooltip for the full detail text and for the PDF status button.
  ''' </summary>
  Friend WithEvents tipMain As System.Windows.Forms.ToolTip

#End Region

#Region "Task Pane Methods"

  ''' <summary>
  ''' Asks the active child for a title and detail text, then shows the Details group only when
  ''' either one is non-empty.
  ''' </summary>
  Public Sub RefreshTaskPaneDetails()

    mThreadChecker.VerifySameThread()

    Dim oGroup As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = pnlTaskPane.Groups("Details")

    Dim sTitle As String = String.Empty
    Dim sDetail As String = String.Empty
    If ActiveMdiChild IsNot Nothing Then

      ' Option Compare Text makes these name matches case-insensitive. Any form not listed here
      ' leaves both strings empty, which hides the group.
      Select Case ActiveMdiChild.Name

        Case "frmDashboard"
          DirectCast(ActiveMdiChild, frmDashboard).GetDetailInfo(sTitle, sDetail)
        Case "frmResolutionList"
          DirectCast(ActiveMdiChild, frmResolutionList).GetDetailInfo(sTitle, sDetail)
        Case "frmPlanner"
          DirectCast(ActiveMdiChild, frmPlanner).GetDetailInfo(sTitle, sDetail)
        Case "frmPublicHearingList"
          DirectCast(ActiveMdiChild, frmPublicHearingList).GetDetailInfo(sTitle, sDetail)
        Case "frmResolution"
          DirectCast(ActiveMdiChild, frmResolution).GetDetailInfo(sTitle, sDetail)
        Case "frmAgenda"
          DirectCast(ActiveMdiChild, frmAgenda).GetDetailInfo(sTitle, sDetail)
        Case "frmMinutes"
          DirectCast(ActiveMdiChild, frmMinutes).GetDetailInfo(sTitle, sDetail)
        Case "frmMinutesList"
          DirectCast(ActiveMdiChild, frmMinutesList).GetDetailInfo(sTitle, sDetail)
        Case "frmLetters"
          DirectCast(ActiveMdiChild, frmLetters).GetDetailInfo(sTitle, sDetail)
        ' No call is made for this form, so its title and detail stay empty and the Details group
        ' is hidden.
        Case "frmResolutionHistory"
        Case "frmDocument"
          DirectCast(ActiveMdiChild, frmDocument).GetDetailInfo(sTitle, sDetail)
        Case "frmDocumentList"
          DirectCast(ActiveMdiChild, frmDocumentList).GetDetailInfo(sTitle, sDetail)
        Case "frmLegalNoticeList"
          DirectCast(ActiveMdiChild, frmLegalNoticeList).GetDetailInfo(sTitle, sDetail)
        Case "frmAttachment"
          DirectCast(ActiveMdiChild, frmAttachment).GetDetailInfo(sTitle, sDetail)
        Case "frmTask"
          DirectCast(ActiveMdiChild, frmTask).GetDetailInfo(sTitle, sDetail)
        Case "frmTaskList"
          DirectCast(ActiveMdiChild, frmTaskList).GetDetailInfo(sTitle, sDetail)
        Case "frmContentFileList"
          DirectCast(ActiveMdiChild, frmContentFileList).GetDetailInfo(sTitle, sDetail)
        Case "frmTemplateList"
          DirectCast(ActiveMdiChild, frmTemplateList).GetDetailInfo(sTitle, sDetail)
        Case "frmAccelaAutomationImport"
          DirectCast(ActiveMdiChild, frmAccelaAutomationImport).GetDetailInfo(sTitle, sDetail)
      End Select
    End If

    ' A child may hand back Nothing for the title. Setting it to empty keeps the Length test below
    ' from failing.
    If String.IsNullOrEmpty(sTitle) Then
      sTitle = String.Empty
    End If
    lblDetailTitle.Text = sTitle
    lblDetailInfo.Text = sDetail

    tipMain.SetToolTip(lblDetailInfo, sDetail)

    oGroup.Visible = sTitle.Length > 0 OrElse sDetail.Length > 0


    ' Height is the label's preferred height plus the title height plus 25, with a floor of 70.
    ' For example, 30 + 20 + 25 gives 75, while 10 + 20 + 25 gives 55, which is raised to 70.
    Dim iHeight As Integer = lblDetailInfo.PreferredSize.Height + lblDetailTitle.Height + 25
    iHeight = Math.Max(iHeight, 70)
    oGroup.Settings.ContainerHeight = iHeight

  End Sub

  ''' <summary>
  ''' Shows at most one group whose key starts with AgendaFilter: the one named after the agenda or
  ''' minutes child's ActiveFilter. All other filter groups are hidden and collapsed.
  ''' </summary>
  Public Sub RefreshTaskPaneFilters()

    mThreadChecker.VerifySameThread()

    Dim sActiveFilter As String = Nothing

    If ActiveMdiChild IsNot Nothing Then
      Select Case ActiveMdiChild.Name
        Case "frmAgenda"
          ' If ActiveFilter were "Items", only the group keyed AgendaFilterItems would stay
          ' visible and expanded.
          sActiveFilter = "AgendaFilter" & DirectCast(ActiveMdiChild, frmAgenda).ActiveFilter
        Case "frmMinutes"
          sActiveFilter = "AgendaFilter" & DirectCast(ActiveMdiChild, frmMinutes).ActiveFilter
      End Select
    End If

    ' With no matching child, the empty string matches no group key, so every filter group is
    ' hidden.
    If sActiveFilter Is Nothing Then sActiveFilter = String.Empty

    Try
      Me.pnlTaskPane.BeginUpdate()

      For Each oGroup As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup In Me.pnlTaskPane.Groups()
        If oGroup.Key.StartsWith("AgendaFilter") Then
          oGroup.Visible = (sActiveFilter = oGroup.Key)
          oGroup.Expanded = oGroup.Visible
        End If
      Next

    Finally
      ' EndUpdate sits in Finally so the pane resumes painting even if a group update throws.
      Me.pnlTaskPane.EndUpdate()
    End Try

  End Sub

  ''' <summary>
  ''' Only the minutes form sets up the view items. For any other child, visible items are hidden,
  ''' so both groups end up hidden.
  ''' </summary>
  Public Sub RefreshEBoardroomPanel(Optional ByVal expand As Boolean = False)

    mThreadChecker.VerifySameThread()

    Dim oGroup As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = pnlTaskPane.Groups("EBoardroomView")
    Dim oGroupSpeaker As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = pnlTaskPane.Groups("EBoardroomSpeakerQueue")

    ' The group caption is set on every refresh, before the visibility work.
    oGroup.Text = EboardroomProductName


    Try
      Me.pnlTaskPane.BeginUpdate()

      If ActiveMdiChild Is Nothing Then
        oGroup.Visible = False
        oGroupSpeaker.Visible = False
        ' Finally still runs EndUpdate after this Return, but the expand step below is skipped
        ' when no child is active.
        Return
      Else

        Dim bAny As Boolean = False

        For Each oItem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem In oGroup.Items()
          If ActiveMdiChild.Name = "frmMinutes" Then
            DirectCast(ActiveMdiChild, frmMinutes).SetupEBoardroomPanel(oItem)
          ElseIf oItem.Visible Then
            oItem.Visible = False
          End If
          If oItem.Visible Then
            bAny = True
          End If

        Next

        ' The speaker-queue group follows the view group: both appear only when at least one view
        ' item ended up visible.
        oGroup.Visible = bAny
        oGroupSpeaker.Visible = bAny

        If oGroupSpeaker.Visible AndAlso ActiveMdiChild.Name <> "frmMinutes" Then oGroupSpeaker.Visible = False
      End If

    Finally
      Me.pnlTaskPane.EndUpdate()
    End Try

    ' Expanding happens after EndUpdate and only when the caller asks for it.
    If expand Then
      oGroupSpeaker.Expanded = True
      oGroup.Expanded = True
    End If
  End Sub

  ''' <summary>
  ''' Lets the minutes or letters child set up each Tasks item. For any other child, the items are
  ''' hidden. The group is shown only if some item stays visible.
  ''' </summary>
  Public Sub RefreshTaskPaneTasks()

    mThreadChecker.VerifySameThread()

    Dim oGroup As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = pnlTaskPane.Groups("Tasks")

    Try
      Me.pnlTaskPane.BeginUpdate()

      If ActiveMdiChild Is Nothing Then
        oGroup.Visible = False
      Else
        Dim bAny As Boolean = False

        For Each oItem As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem In oGroup.Items()
          Select Case ActiveMdiChild.Name
            Case "frmMinutes"
              DirectCast(ActiveMdiChild, frmMinutes).SetupTask(oItem)
            Case "frmLetters"
              DirectCast(ActiveMdiChild, frmLetters).SetupTask(oItem)
            Case Else
              If oItem.Visible Then oItem.Visible = False
          End Select
          If oItem.Visible Then bAny = True
        Next

        oGroup.Visible = bAny
      End If

    Finally
      Me.pnlTaskPane.EndUpdate()
    End Try

  End Sub

#End Region

#Region "PDF Printing"

  ''' <summary>
  ''' The inbox button and both PDF inbox toolbar tools follow the data connection state.
  ''' </summary>
  Public Sub RefreshPrintManager()

    Dim bEnabled As Boolean = Main.Data.Connected

    ' The inbox is started once, on the first connection, and kept until the window closes.
    If bEnabled AndAlso moPDFPrintManager Is Nothing Then StartPDFPrintManager()

    Me.cmdPDFPrintManager.Enabled = bEnabled
    Me.tbMain.Tools("PDFPrintInbox").SharedProps.Enabled = bEnabled
    Me.tbMain.Tools("ToolsPDFPrintInbox").SharedProps.Enabled = bEnabled


  End Sub

  Public Sub RefreshMeetingGroupMenu()

    Dim bEnabled As Boolean = False

    Me.tbMain.Tools("MeetingGroups").SharedProps.Enabled = bEnabled

  End Sub

  ''' <summary>
  ''' Is Nothing before the first connection and again after ClosePDFPrintManager.
  ''' </summary>
  Public ReadOnly Property PDFPrintManager() As PDFPrintManager
    Get
      Return moPDFPrintManager
    End Get
  End Property

  ''' <summary>
  ''' Read by the JobFinished handler to decide whether a finished job is opened at once.
  ''' </summary>
  Public ReadOnly Property IsPDFPopupEnabled() As Boolean
    Get
      Dim oTool As Infragistics.Win.UltraWinToolbars.StateButtonTool = tbMain.GetCheckTool("PDFPrintPromptOnReceive", False)
      Return oTool.Checked
    End Get
  End Property

  ''' <summary>
  ''' Throws when not connected. RefreshPrintManager calls this only after checking the connection.
  ''' </summary>
  Friend Sub StartPDFPrintManager()

    If Not Main.Data.Connected Then Throw New Exception("You must be connected to start the PDF Print Manager.")

    ' Errors are shown to the user and not rethrown. If the constructor succeeded but a later step
    ' failed, the manager stays assigned, so RefreshPrintManager will not start it again.
    Try

      ' The same folder as the program's own manager (MinuteTraqApp.PDFPrintManager) uses.
      moPDFPrintManager = New PDFPrintManager(Path.Combine(Main.Data.SavePath, "PDF Printer"))
      ' CDI HOOK-UP

      Dim oDLL As CDI = Me.PDFPrintManager.CDI

      ' load prior jobs
      Me.PDFPrintManager.LoadJobData()

      ' start the monitor if applicable
      If Me.PDFPrintManager.IsPrinterInstalled AndAlso Main.App.PDFPrintManagerEnabled Then Me.PDFPrintManager.StartMonitor()

    Catch ex As Exception
      ' The Finally below still refreshes the status, so the button reflects whatever state the
      ' manager reached.
      MsgBox("An error occurred while trying to load PDF Inbox." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Loading PDF Inbox")
    Finally
      RefreshPDFStatus(Nothing)
    End Try


  End Sub

  ''' <summary>
  ''' The steps run in order: clean old jobs by the retention setting, save the job list, then
  ''' record whether monitoring was on. The saved flag decides whether StartPDFPrintManager restarts
  ''' the monitor next time.
  ''' </summary>
  Friend Sub ClosePDFPrintManager()

    If moPDFPrintManager IsNot Nothing Then
      Try
        ' cleanup old documents based upon set criteria
        Me.PDFPrintManager.CleanJobData(Main.App.WorkFileRetention, True)

        ' save job list just in case, stopping print monitor
        Me.PDFPrintManager.SaveJobData()

        ' set the enabled property based upon the status at close
        Main.App.PDFPrintManagerEnabled = Me.PDFPrintManager.IsMonitoring

      Catch ex As Exception
        MsgBox("An error occurred while trying to save PDF Inbox." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Saving PDF Inbox")
      Finally
        ' Dispose has its own Try so that a failure there still lets the field be cleared and the
        ' status refreshed.
        Try
          moPDFPrintManager.Dispose()
        Catch ex As Exception
          MsgBox("An error occurred while trying to save PDF Inbox." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Saving PDF Inbox")
        End Try

        ' Clearing the field makes the status read "Unavailable" and lets a later
        ' RefreshPrintManager build a new manager.
        moPDFPrintManager = Nothing
        RefreshPDFStatus(Nothing)
      End Try

    End If
  End Sub

  Private Sub moPDFPrintManager_StatusChanged(ByVal oJob As PrintJobData.PrintJobRow) Handles moPDFPrintManager.StatusChanged
    RefreshPDFStatus(oJob)
  End Sub

  ''' <summary>
  ''' Passing the job lets the Receiving status show its current page count.
  ''' </summary>
  Private Sub moPDFPrintManager_JobReceivedPage(ByVal oJob As PrintJobData.PrintJobRow) Handles moPDFPrintManager.JobReceivedPage
    RefreshPDFStatus(oJob)
  End Sub

  ''' <summary>
  ''' Nothing pops up while the manager is batching or when the prompt-on-receive check is off.
  ''' </summary>
  Private Sub moPDFPrintManager_JobFinished(ByVal oJob As PrintJobData.PrintJobRow) Handles moPDFPrintManager.JobFinished
    If Not Me.PDFPrintManager.IsBatching() AndAlso Me.IsPDFPopupEnabled Then PopupPDFNotification(oJob)
  End Sub

  ''' <summary>
  ''' A right-button release opens the button's drop-down menu.
  ''' </summary>
  Private Sub cmdPDFPrintManager_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPDFPrintManager.MouseUp
    If e.Button = Windows.Forms.MouseButtons.Right Then
      Me.cmdPDFPrintManager.DropDown()
    End If
  End Sub

  Private Sub cmdPDFPrintManager_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdPDFPrintManager.MouseDown
    ' Clicks above one on a left press means a double-click, which opens the inbox list.
    If e.Button = Windows.Forms.MouseButtons.Left AndAlso e.Clicks > 1 Then
      OpenPDFInbox()
    End If
  End Sub

  ''' <summary>
  ''' Maps the manager's status to a short label and a tooltip. A status not listed here leaves both
  ''' empty.
  ''' </summary>
  Private Sub RefreshPDFStatus(ByVal oJob As PrintJobData.PrintJobRow)
    Dim sText As String = String.Empty
    Dim sTooltip As String = String.Empty

    If Me.PDFPrintManager Is Nothing Then
      sText = "Unavailable"
      sTooltip = "The PDF Print Manager has not been initialized."
    Else
      Select Case PDFPrintManager.Status
        Case PrintManagerStaus.NotInstalled
          sText = "Not Installed"
          sTooltip = "The PDF Printer has not been installed." & vbNewLine & "Please use the Install Printer option." & vbNewLine & "You must be an Administrator to install the printer."
        Case PrintManagerStaus.Disabled
          sText = "Disabled"
          sTooltip = "The PDF Print monitor has not been started."
        Case PrintManagerStaus.Batching
          sText = "Batching"
          sTooltip = "Batch Processing"
        Case PrintManagerStaus.Receiving
          ' Callers that pass Nothing, such as start and close, get "Receiving". A job with
          ' PageCount 3 gives "Page 3".
          If oJob Is Nothing Then
            sText = "Receiving"
          Else
            sText = "Page " & oJob.PageCount
          End If
          sTooltip = "Receiving PDF Print Job"
        Case PrintManagerStaus.Waiting
          sText = "Waiting"
          sTooltip = "Waiting to receive print job from external application."
      End Select
    End If

    cmdPDFPrintManager.Text = sText
    tipMain.SetToolTip(cmdPDFPrintManager, sTooltip)

  End Sub

  ''' <summary>
  ''' Install and Remove are mutually exclusive by whether the printer is installed. The enable and
  ''' prompt checks appear only once it is installed.
  ''' </summary>
  Private Sub RefreshPDFPrintMenu()

    Dim bInstanced As Boolean = (Me.PDFPrintManager IsNot Nothing)
    ' AndAlso short-circuits, so a missing manager counts as not installed and not monitoring.
    Dim bInstalled As Boolean = bInstanced AndAlso PDFPrintManager.IsPrinterInstalled
    Dim bMonitoring As Boolean = bInstanced AndAlso PDFPrintManager.IsMonitoring


    Me.tbMain.Tools("PDFPrintInstall").SharedProps.Visible = Not bInstalled
    Me.tbMain.Tools("PDFPrintRemove").SharedProps.Visible = bInstalled
    tbMain.GetCheckTool("PDFPrintEnabled", False).SharedProps.Visible = bInstalled
    tbMain.GetCheckTool("PDFPrintEnabled", False).InitializeChecked(bMonitoring)

    tbMain.GetCheckTool("PDFPrintPromptOnReceive", False).SharedProps.Visible = bInstalled


  End Sub

  ''' <summary>
  ''' Runs only for the DeleteAttachment action. Any print job whose key matches a deleted
  ''' attachment's file name and is not yet processed gets processed.
  ''' </summary>
  Private Sub ProcessAttachments(ByVal Action As MTDataAction, ByVal dsReturn As M2Common.DB, ByVal DeletedAttachmentID As Long)

    If dsReturn IsNot Nothing AndAlso Action = MTDataAction.DeleteAttachment Then
      For Each r As M2Common.DB_1_0.AttachmentRow In dsReturn.Attachment

        If Not r.IsPathNull Then

          ' Jobs are looked up by the bare file name, so an attachment path ending in abc.pdf
          ' finds the job keyed abc.
          Dim sFile As String = Path.GetFileNameWithoutExtension(r.Path)

          Dim oJob As PrintJobData.PrintJobRow = Me.PDFPrintManager.GetJob(sFile)

          If oJob IsNot Nothing AndAlso Not oJob.IsProcessed Then
            Me.PDFPrintManager.ProcessJob(oJob, Nothing)
          End If
        End If

      Next
    End If


  End Sub

  ''' <summary>
  ''' Does nothing if the printer is already installed. Any answer other than Cancel proceeds with
  ''' the install.
  ''' </summary>
  Private Sub InstallPDFPrinter()

    Dim bInstalled As Boolean

    If Not Me.PDFPrintManager.IsPrinterInstalled Then
      If MsgBox("This will install a MinuteTraq PDF Printer on your system." & vbNewLine & "You must have Administrator permissions to perform this function.", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Install Printer?") <> MsgBoxResult.Cancel Then
        Try

          Me.PDFPrintManager.InstallPrinter(60000)

          ' The flag is set only after InstallPrinter returns, so the Catch can tell an install
          ' failure from a failure while starting the monitor.
          bInstalled = True
          Me.PDFPrintManager.StartMonitor()
          MsgBox("PDF Printer was successfully installed & enabled." & vbNewLine & "You may now print to the MinuteTraq printer from other applications.", MsgBoxStyle.Information, "PDF Printer Installed")

        Catch ex As Exception
          If bInstalled Then
            MsgBox("The PDF Printer was installed successfully, BUT an error occurred while Enabling the Printer." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Enabling PDF Printer")
          Else
            MsgBox("An error occurred while installing the PDF Printer." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Installing PDF Printer")
          End If
        End Try
      End If
    End If

  End Sub

  Private Sub RemovePDFPrinter()

    ' DefaultButton2 makes Cancel the default answer for this destructive prompt.
    If MsgBox("This will delete the MinuteTraq PDF Printer from your system." & vbNewLine & "Are you sure you want to continue?", MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Delete Printer?") <> MsgBoxResult.Cancel Then
      Try

        Me.PDFPrintManager.UninstallPrinter(60000)
        MsgBox("PDF Printer was successfully removed." & vbNewLine & "You may have to change your default printer.", MsgBoxStyle.Information, "PDF Printer Removed")

      Catch ex As Exception
        MsgBox("An error occurred while removing the PDF Printer." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error Removing PDF Printer")
      End Try
    End If

  End Sub

  ''' <summary>
  ''' Starts or stops the monitor to match the check tool's new state.
  ''' </summary>
  Private Sub EnableDisablePDFPrint()

    ' Declared outside the Try so the error text can say whether starting or stopping failed.
    Dim bEnable As Boolean

    Try

      bEnable = tbMain.GetCheckTool("PDFPrintEnabled", False).Checked
      If bEnable Then
        Me.PDFPrintManager.StartMonitor()
      Else
        Me.PDFPrintManager.StopMonitor()
      End If

    Catch ex As Exception
      MsgBox("An error occurred while " & IIf(bEnable, "Starting", "Stopping") & " the PDF Print Manager." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Error " & IIf(bEnable, "Starting", "Stopping") & " PDF Print Manager")
    End Try

  End Sub

  ''' <summary>
  ''' Opens the finished job's file, brings this window back, and plays the finished-job sound. Any
  ''' failure is reported through ExBox.
  ''' </summary>
  Private Sub PopupPDFNotification(ByVal oJob As PrintJobData.PrintJobRow)

    Try
      Main.App.OpenProcessFile(oJob.Path, oJob.Title)
      RestoreWindow(Me.Handle.ToInt32)
      PlaySound(ApplicationSound.FinishedPDFJob)
    Catch ex As Exception
      ExBox(ex, "Error Opening PDF Notification")
    End Try

  End Sub

  Private Sub OpenPDFInbox()

    Main.App.OpenPDFPrintJobList()

  End Sub

#End Region

#Region "Media/etc"

  ''' <summary>
  ''' The base handler runs first, then the key goes to the media viewer if one exists.
  ''' InitMediaViewer turns on KeyPreview so the form sees keys before the focused control does.
  ''' </summary>
  Protected Overrides Sub OnKeyDown(e As KeyEventArgs)

    MyBase.OnKeyDown(e)

    If moMediaViewer IsNot Nothing Then
      moMediaViewer.HandleKeyDown(Nothing, e)
    End If

  End Sub

  Protected Overrides Sub OnKeyUp(e As KeyEventArgs)

    MyBase.OnKeyUp(e)

    If moMediaViewer IsNot Nothing Then
      moMediaViewer.HandleKeyUp(Nothing, e)
    End If

  End Sub

#Region " Media Control Panel Methods "

  ''' <summary>
  ''' Never returns Nothing. It builds the UI type that matches the integration setting and rebuilds
  ''' it whenever the cached one is of the other type.
  ''' </summary>
  Private ReadOnly Property RemoteControlUI As IEncoderRemoteControlUI
    Get

      If Not Main.App.TallerioPlatformIntegrationEnabled Then
        If mEncoderUI Is Nothing OrElse Not TypeOf mEncoderUI Is EncoderRemoteControlUI Then
          mEncoderUI = New EncoderRemoteControlUI(Me)
        End If
      Else
        If Main.App.TallerioPlatformIntegrationEnabled Then
          If mEncoderUI Is Nothing OrElse Not TypeOf mEncoderUI Is GPEncoderRemoteControlUI Then
            mEncoderUI = New GPEncoderRemoteControlUI(Me)
          End If
        End If
      End If


      Return mEncoderUI
    End Get
  End Property

  ''' <summary>
  ''' Hiding passes prompt True, so an active encoder brings up the stop prompt instead of hiding
  ''' the panel straight away.
  ''' </summary>
  Public Sub ToggleMediaTraqControls(ByVal visible As Boolean)
    If visible Then
      InvokeIfNeeded(Me, Sub() ShowMediaControlPanel())
    Else
      InvokeIfNeeded(Me, Sub() HideMediaControlPanel(True))
    End If
  End Sub

  ''' <summary>
  ''' Encoder status and media-record events are wired only for the standard UI. The three data
  ''' refresh events are always routed to the controller.
  ''' </summary>
  Public Sub SetupRemoteControlHelper(controller As EncoderRemoteControlHelper)


    Dim oMe As EncoderRemoteControlUI = TryCast(RemoteControlUI, EncoderRemoteControlUI)
    If oMe IsNot Nothing Then
      AddHandler controller.EncoderStatusChanged, AddressOf oMe.RemoteControl_EncoderStatusChanged
      AddHandler controller.MediaRecordLoaded, AddressOf oMe.RemoteControl_MediaRecordLoaded
    End If
    AddHandler Main.Data.RefreshMediaEncoders, AddressOf controller.Main_Data_RefreshMediaEncoders
    AddHandler Main.Data.RefreshMeetings, AddressOf controller.Main_Data_RefreshMeetings
    AddHandler Main.Data.RefreshMedias, AddressOf controller.Main_Data_RefreshMedias

  End Sub

  ''' <summary>
  ''' Must be given the same controller that was set up, so the same handlers are detached. Reading
  ''' RemoteControlUI here builds a UI if none is cached.
  ''' </summary>
  Public Sub DisposeRemoteControlHelper(controller As EncoderRemoteControlHelper)
    RemoteControlUI.Visible = False

    Dim oMe As EncoderRemoteControlUI = TryCast(RemoteControlUI, EncoderRemoteControlUI)
    If oMe IsNot Nothing Then
      RemoveHandler controller.EncoderStatusChanged, AddressOf oMe.RemoteControl_EncoderStatusChanged
      RemoveHandler controller.MediaRecordLoaded, AddressOf oMe.RemoteControl_MediaRecordLoaded
      ' Only the standard UI is dropped. The next read of RemoteControlUI creates a fresh one.
      mEncoderUI = Nothing
    End If




    RemoveHandler Main.Data.RefreshMediaEncoders, AddressOf controller.Main_Data_RefreshMediaEncoders
    RemoveHandler Main.Data.RefreshMeetings, AddressOf controller.Main_Data_RefreshMeetings
    RemoveHandler Main.Data.RefreshMedias, AddressOf controller.Main_Data_RefreshMedias

  End Sub

  ''' <summary>
  ''' Updates the menu check only when it disagrees with the panel's visibility.
  ''' </summary>
  Public Sub RefreshMediaControlCheckbox()
    If RemoteControlUI IsNot Nothing Then
      If tbMain.GetCheckTool("ViewMediatraqControl", True).Checked <> RemoteControlUI.Visible Then
        tbMain.SetCheckTool("ViewMediatraqControl", RemoteControlUI.Visible)
      End If
    End If
  End Sub

  Public Sub ShowMediaControlPanelMeMa(EventGUID As String)
    GPEventGUID = EventGUID
    If RemoteControlUI IsNot Nothing Then
      RemoteControlUI.Visible = True
    End If
  End Sub

  Public Sub ShowMediaControlPanel()
    If RemoteControlUI IsNot Nothing Then
      RemoteControlUI.Visible = True
    End If
  End Sub

  Public Sub HideMediaControlPanel(prompt As Boolean)
    If RemoteControlUI IsNot Nothing Then
      ' The stop prompt replaces hiding only for the standard UI, when prompting is asked for, and
      ' while the encoder status is active.
      If TypeOf RemoteControlUI Is EncoderRemoteControlUI AndAlso prompt AndAlso Main.App.EncoderRemoteControl.CurrentEncoderStatus.IsActiveStatus() Then
        frmMediaEncoderPopup.ShowStopPrompt()
      Else
        RemoteControlUI.Visible = False
      End If
    End If
  End Sub

  Public Sub AddErrorToMediaControlPanel(ex As Exception)
    If RemoteControlUI IsNot Nothing Then
      RemoteControlUI.AddError(ex)
    End If
  End Sub

#End Region

  Private Sub moMediaViewer_WindowModeClicked(ByVal NewMode As MediaViewerMode) Handles moMediaViewer.ViewModeClicked

    If moMediaViewer IsNot Nothing Then
      SetMediaViewerViewMode(NewMode, Nothing)
    End If
  End Sub

  Private Sub moMediaViewer_Form_Closing(sender As Object, e As CancelEventArgs)
    CloseMediaViewer()
  End Sub

  Private Sub moMediaViewer_WindowCloseClicked() Handles moMediaViewer.WindowCloseClicked

    CloseMediaViewer()

  End Sub

  ''' <summary>
  ''' The splitter follows the media panel, so it never shows without the panel.
  ''' </summary>
  Private Sub pnlMediaArea_VisibleChanged(sender As Object, e As EventArgs) Handles pnlMediaArea.VisibleChanged
    splitMediaViewerVertical.Visible = pnlMediaArea.Visible
  End Sub

  ''' <summary>
  ''' Reuses an existing viewer and only creates a new one, docked to fill, when none exists.
  ''' </summary>
  Private Sub InitMediaViewer()
    If moMediaViewer Is Nothing Then
      moMediaViewer = New MediaViewer() With {.Dock = DockStyle.Fill}

    End If
    moMediaViewer.Visible = True
    KeyPreview = True
  End Sub

  ''' <summary>
  ''' For the standard UI, a media item whose meeting is the encoder's current meeting is first
  ''' opened in place. Position, ViewMode and DownloadLocal are used only by the fallback through
  ''' the main form.
  ''' </summary>
  Public Sub OpenMediaViewerForLiveOrDVRMeeting(Media As IMediaWithUrls, Optional Position As Double = 0, Optional ViewMode As MediaViewerMode = MediaViewerMode.SideBar, Optional DownloadLocal As Boolean = False)

    If RemoteControlUI IsNot Nothing AndAlso TypeOf RemoteControlUI Is EncoderRemoteControlUI Then
      'Try to load the media viewer directly in the live meeting or DVR meeting based on the MeetingID.
      'If it fails, fall back on the OpenMediaViewer function.
      Dim oUI As EncoderRemoteControlUI = DirectCast(RemoteControlUI, EncoderRemoteControlUI)
      If Main.App.EncoderRemoteControl.CurrentMeetingID = Media.MeetingOrEvent.IDIfType(M2Table.Meeting) Then
        If oUI.OpenMediaViewerForLiveOrDVRMeeting(True) Then
          Return
        End If
      End If
    End If

    Main.App.MainForm.OpenMediaViewer(Media, Position, ViewMode, DownloadLocal)

  End Sub

#End Region


End Class
