<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The main window follows the data layer: the connection, the network statistics, the
        ' recent documents, deleted attachments and the big files it moves.
        AddHandler Main.Data.ConnectionChanged, AddressOf ConnectionChanged
        AddHandler Main.Data.RefreshNetStatistics, AddressOf RefreshNetStatistics
        AddHandler Main.Data.RefreshUserMRUs, AddressOf RefreshMRU
        AddHandler Main.Data.RefreshAttachments, AddressOf ProcessAttachments
        AddHandler Main.Data.BigFileNeeded, AddressOf BigFileNeeded
        AddHandler Main.Data.BigFileNeededMulti, AddressOf BigFileNeededMulti
        AddHandler Main.Data.BigFileUpload, AddressOf BigFileUpload
        AddHandler Main.Data.BigFileUploadMulti, AddressOf BigFileUploadMulti
        ' The status bar's meeting group button follows the groups and the session's group; the tools follow
        ' the document types and the user's rights.
        AddHandler Main.Data.RefreshDepartments, AddressOf RefreshDepartments
        AddHandler Main.ClientMasterData.MeetingGroupChanged, AddressOf MeetingGroupChanged
        AddHandler Main.Data.RefreshDocumentTypes, AddressOf RefreshControls
        AddHandler Main.Data.RefreshUserAccounts, AddressOf RefreshControls
        ' Its handlers move the files the records point to (~~BIGFILE~~ and the work path) to and from the server.
        Main.Data.BigFilesEnabled = True
        ' Mono raises MdiChildActivate when a child comes but not when one closes: the MDI area's child leaving
        ' raises it, so the toolbars, task pane and tabs follow the child that is active then (or none).
        AddHandler Controls.OfType(Of MdiClient)().First().ControlRemoved, Sub() OnMdiChildActivate(EventArgs.Empty)
        Text = ProgramName
        ConnectionChanged(False, String.Empty, String.Empty, String.Empty, String.Empty)
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("MainMenu")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim UltraToolbar3 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Formatting")
        Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ResolutionTools")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Lists")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Tools")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Reports")
        Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Search")
        Dim PopupMenuTool8 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Help")
        Dim PopupMenuTool9 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNew")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim PopupMenuTool11 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Search")
        Dim ComboBoxTool12 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("QuickFind")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsAgendaWizard")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMinutesMaker")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsLetterFactory")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsWorkPlanner")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDashboard")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsTaskList")
        Dim PopupMenuTool19 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileConnect")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileDisconnect")
        Dim PopupMenuTool22 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNew")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreviewResolution")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileExit")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileConnect")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileDisconnect")
        Dim PopupMenuTool30 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNew")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewAgenda")
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMinutes")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewResolution")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewBlankResolution")
        Dim ListTool35 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("FileNewLegiFile")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMeeting")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewTask")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewUserAccount")
        Dim PopupMenuTool39 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNewDocumentList")
        Dim PopupMenuTool40 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNewOther")
        Dim PopupMenuTool41 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNewTemplate")
        Dim ButtonTool42 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool43 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
        Dim ButtonTool44 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
        Dim ButtonTool45 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreviewResolution")
        Dim ButtonTool46 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileExit")
        Dim ButtonTool47 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewAgenda")
        Dim ButtonTool48 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMinutes")
        Dim ButtonTool49 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewResolution")
        Dim ButtonTool50 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewBlankResolution")
        Dim ListTool51 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("FileNewLegiFile")
        Dim ButtonTool52 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMeeting")
        Dim ButtonTool53 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewTask")
        Dim ButtonTool54 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewUserAccount")
        Dim PopupMenuTool55 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNewDocumentList")
        Dim ListTool56 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("FileNewDocument")
        Dim ButtonTool57 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewCommunication")
        Dim ButtonTool58 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewPublicHearing")
        Dim ButtonTool59 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLegalNotice")
        Dim PopupMenuTool60 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNewOther")
        Dim ButtonTool61 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewBudgetSource")
        Dim ButtonTool62 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewCommunicationType")
        Dim ButtonTool63 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewDepartment")
        Dim ButtonTool64 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewDistributionList")
        Dim ButtonTool65 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewDocumentType")
        Dim ButtonTool66 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewFunctionalCategory")
        Dim ButtonTool67 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewTag")
        Dim ButtonTool68 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLegalNoticeType")
        Dim ButtonTool69 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLegiFileType")
        Dim ButtonTool70 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMedia")
        Dim ButtonTool71 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewProject")
        Dim ButtonTool72 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewRecipient")
        Dim ButtonTool73 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewResolutionCategory")
        Dim ButtonTool74 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewResolutionSaveReason")
        Dim ButtonTool75 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMeetingLocation")
        Dim ButtonTool76 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMeetingType")
        Dim PopupMenuTool77 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileNewTemplate")
        Dim ButtonTool78 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewGeneratingTemplate")
        Dim ButtonTool79 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewItemTemplate")
        Dim ButtonTool80 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLanguageGuideTemplate")
        Dim ListTool81 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("FileNewDocument")
        Dim ButtonTool82 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewCommunication")
        Dim ButtonTool83 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewPublicHearing")
        Dim ButtonTool84 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLegalNotice")
        Dim ButtonTool85 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewBudgetSource")
        Dim ButtonTool86 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewCommunicationType")
        Dim ButtonTool87 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewDepartment")
        Dim ButtonTool88 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewDistributionList")
        Dim ButtonTool89 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewDocumentType")
        Dim ButtonTool90 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewFunctionalCategory")
        Dim ButtonTool91 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewTag")
        Dim ButtonTool92 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLegalNoticeType")
        Dim ButtonTool93 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLegiFileType")
        Dim ButtonTool94 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMedia")
        Dim ButtonTool95 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewProject")
        Dim ButtonTool96 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewRecipient")
        Dim ButtonTool97 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewResolutionCategory")
        Dim ButtonTool98 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewResolutionSaveReason")
        Dim ButtonTool99 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMeetingLocation")
        Dim ButtonTool100 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewMeetingType")
        Dim ButtonTool101 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewGeneratingTemplate")
        Dim ButtonTool102 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewItemTemplate")
        Dim ButtonTool103 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileNewLanguageGuideTemplate")
        Dim PopupMenuTool104 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim ButtonTool105 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditCut")
        Dim ButtonTool106 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditCopy")
        Dim ButtonTool107 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditPaste")
        Dim StateButtonTool108 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("EditDisableProperCasing")
        Dim StateButtonTool109 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("EditDisableAllCapsFix")
        Dim ButtonTool110 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditCut")
        Dim ButtonTool111 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditCopy")
        Dim ButtonTool112 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("EditPaste")
        Dim StateButtonTool113 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("EditDisableProperCasing")
        Dim StateButtonTool114 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("EditDisableAllCapsFix")
        Dim PopupMenuTool115 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
        Dim StateButtonTool116 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewUseWindowDocking")
        Dim StateButtonTool117 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewTaskPane")
        Dim StateButtonTool118 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMyShortcuts")
        Dim StateButtonTool119 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewResolutionExplorer")
        Dim PopupMenuTool120 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ViewMedia")
        Dim ButtonTool121 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenMediaViewer")
        Dim StateButtonTool122 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewUseWindowDocking")
        Dim StateButtonTool123 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewTaskPane")
        Dim StateButtonTool124 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMyShortcuts")
        Dim StateButtonTool125 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewResolutionExplorer")
        Dim PopupMenuTool126 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ViewMedia")
        Dim StateButtonTool127 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedFaster")
        Dim StateButtonTool128 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedFast")
        Dim StateButtonTool129 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedNormal")
        Dim StateButtonTool130 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedSlow")
        Dim StateButtonTool131 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedSlower")
        Dim StateButtonTool132 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediatraqControl")
        Dim ButtonTool133 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewMediaClose")
        Dim ButtonTool134 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("OpenMediaViewer")
        Dim StateButtonTool135 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedFaster")
        Dim StateButtonTool136 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedFast")
        Dim StateButtonTool137 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedNormal")
        Dim StateButtonTool138 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedSlow")
        Dim StateButtonTool139 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediaSpeedSlower")
        Dim StateButtonTool140 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ViewMediatraqControl")
        Dim ButtonTool141 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ViewMediaClose")
        Dim PopupMenuTool142 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Lists")
        Dim ButtonTool143 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMeetings")
        Dim ButtonTool144 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMeetingTypes")
        Dim ButtonTool145 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMeetingLocations")
        Dim ButtonTool146 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDepartments")
        Dim ButtonTool147 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsOrgGroupTypes")
        Dim ButtonTool148 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsLegiFileTypes")
        Dim ButtonTool149 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDocumentTypes")
        Dim ButtonTool150 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsCommunicationTypes")
        Dim ButtonTool151 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsLegalNoticeTypes")
        Dim ButtonTool152 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsResolutionCategories")
        Dim ButtonTool153 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsResolutionSaveReasons")
        Dim ButtonTool154 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsFunctionalCategories")
        Dim ButtonTool155 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTags")
        Dim ButtonTool156 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsProjects")
        Dim ButtonTool157 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsBudgetSources")
        Dim ButtonTool158 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsRecipients")
        Dim ButtonTool159 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDistributionLists")
        Dim ButtonTool160 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTerms")
        Dim ButtonTool161 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDefineVoteResults")
        Dim ButtonTool162 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDefineVoteTerms")
        Dim ButtonTool163 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsVotePassBasis")
        Dim ButtonTool164 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsWorkflowDesigner")
        Dim ButtonTool165 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTemplates")
        Dim ButtonTool166 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTemplateSets")
        Dim ButtonTool167 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsContentFiles")
        Dim ButtonTool168 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMedia")
        Dim ButtonTool169 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaRouting")
        Dim ButtonTool170 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaEncoders")
        Dim ButtonTool171 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaEvents")
        Dim ButtonTool172 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaEventTypes")
        Dim ButtonTool173 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTaidenConfigs")
        Dim ButtonTool174 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsRefreshStartup")
        Dim ButtonTool175 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMeetings")
        Dim ButtonTool176 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMeetingTypes")
        Dim ButtonTool177 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMeetingLocations")
        Dim ButtonTool178 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDepartments")
        Dim ButtonTool179 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsOrgGroupTypes")
        Dim ButtonTool180 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsLegiFileTypes")
        Dim ButtonTool181 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDocumentTypes")
        Dim ButtonTool182 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsCommunicationTypes")
        Dim ButtonTool183 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsLegalNoticeTypes")
        Dim ButtonTool184 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsResolutionCategories")
        Dim ButtonTool185 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsResolutionSaveReasons")
        Dim ButtonTool186 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsFunctionalCategories")
        Dim ButtonTool187 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTags")
        Dim ButtonTool188 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsProjects")
        Dim ButtonTool189 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsBudgetSources")
        Dim ButtonTool190 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsRecipients")
        Dim ButtonTool191 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDistributionLists")
        Dim ButtonTool192 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTerms")
        Dim ButtonTool193 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDefineVoteResults")
        Dim ButtonTool194 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsDefineVoteTerms")
        Dim ButtonTool195 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsVotePassBasis")
        Dim ButtonTool196 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsWorkflowDesigner")
        Dim ButtonTool197 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTemplates")
        Dim ButtonTool198 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTemplateSets")
        Dim ButtonTool199 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsContentFiles")
        Dim ButtonTool200 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMedia")
        Dim ButtonTool201 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaRouting")
        Dim ButtonTool202 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaEncoders")
        Dim ButtonTool203 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaEvents")
        Dim ButtonTool204 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsMediaEventTypes")
        Dim ButtonTool205 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsTaidenConfigs")
        Dim ButtonTool206 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ListsRefreshStartup")
        Dim PopupMenuTool207 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Tools")
        Dim ButtonTool208 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsAgendaWizard")
        Dim ButtonTool209 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMinutesMaker")
        Dim ButtonTool210 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsLetterFactory")
        Dim ButtonTool211 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsWorkPlanner")
        Dim ButtonTool212 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDashboard")
        Dim ButtonTool213 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsTaskList")
        Dim ButtonTool214 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMinutesIndex")
        Dim ButtonTool215 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDocumentSearch")
        Dim ButtonTool216 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsArchiveCD")
        Dim ButtonTool217 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMediaUpload")
        Dim ButtonTool218 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDocumentImport")
        Dim ButtonTool219 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsBidTraqImport")
        Dim ButtonTool220 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsBulkImport")
        Dim ButtonTool221 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsAutomationImport")
        Dim PopupMenuTool222 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PDFPrintManager")
        Dim PopupMenuTool223 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MeetingGroups")
        Dim ButtonTool224 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsUserManager")
        Dim ButtonTool225 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsEditUserInfo")
        Dim ButtonTool226 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsChangePassword")
        Dim ButtonTool227 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsUserSettings")
        Dim ButtonTool228 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsSettings")
        Dim StateButtonTool229 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("TemplateInspector")
        Dim ButtonTool230 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsAgendaWizard")
        Dim ButtonTool231 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMinutesMaker")
        Dim ButtonTool232 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsLetterFactory")
        Dim ButtonTool233 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsWorkPlanner")
        Dim ButtonTool234 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDashboard")
        Dim ButtonTool235 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsTaskList")
        Dim ButtonTool236 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMinutesIndex")
        Dim ButtonTool237 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDocumentSearch")
        Dim ButtonTool238 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsArchiveCD")
        Dim ButtonTool239 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsMediaUpload")
        Dim ButtonTool240 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsDocumentImport")
        Dim ButtonTool241 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsBidTraqImport")
        Dim ButtonTool242 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsBulkImport")
        Dim ButtonTool243 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsAutomationImport")
        Dim PopupMenuTool244 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("PDFPrintManager")
        Dim ButtonTool245 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsPDFPrintInbox")
        Dim ButtonTool246 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PDFPrintInstall")
        Dim ButtonTool247 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PDFPrintRemove")
        Dim StateButtonTool248 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("PDFPrintEnabled")
        Dim StateButtonTool249 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("PDFPrintPromptOnReceive")
        Dim PopupMenuTool250 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MeetingGroups")
        Dim ListTool251 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("MeetingGroupList")
        Dim ButtonTool252 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MeetingGroupSetAsDefault")
        Dim ButtonTool253 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsUserManager")
        Dim ButtonTool254 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsEditUserInfo")
        Dim ButtonTool255 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsChangePassword")
        Dim ButtonTool256 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsUserSettings")
        Dim ButtonTool257 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsSettings")
        Dim StateButtonTool258 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("TemplateInspector")
        Dim ButtonTool259 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ToolsPDFPrintInbox")
        Dim ButtonTool317 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PDFPrintInbox")
        Dim ButtonTool260 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PDFPrintInstall")
        Dim ButtonTool261 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("PDFPrintRemove")
        Dim StateButtonTool262 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("PDFPrintEnabled")
        Dim StateButtonTool263 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("PDFPrintPromptOnReceive")
        Dim ListTool264 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("MeetingGroupList")
        Dim ButtonTool265 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("MeetingGroupSetAsDefault")
        Dim PopupMenuTool266 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Reports")
        Dim ButtonTool267 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReportsSave")
        Dim ButtonTool268 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReportsSaveAs")
        Dim ButtonTool269 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReportsSavedViews")
        Dim ListTool270 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("ReportsList")
        Dim ListTool271 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("AgencyReports")
        Dim ButtonTool272 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReportsSave")
        Dim ButtonTool273 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReportsSaveAs")
        Dim ButtonTool274 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ReportsSavedViews")
        Dim ListTool275 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("ReportsList")
        Dim ListTool276 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("AgencyReports")
        Dim PopupMenuTool277 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Search")
        Dim ButtonTool278 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchResolutions")
        Dim ButtonTool279 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchMinutes")
        Dim ButtonTool280 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchCommunications")
        Dim ButtonTool281 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchPublicHearings")
        Dim ButtonTool282 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchLegalNotices")
        Dim ListTool283 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("SearchDocuments")
        Dim ButtonTool284 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchResolutions")
        Dim ButtonTool285 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchMinutes")
        Dim ButtonTool286 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchCommunications")
        Dim ButtonTool287 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchPublicHearings")
        Dim ButtonTool288 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("SearchLegalNotices")
        Dim ListTool289 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("SearchDocuments")
        Dim PopupMenuTool290 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Help")
        Dim ButtonTool291 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpContents")
        Dim ButtonTool292 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpIndex")
        Dim ButtonTool293 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpSearchOnline")
        Dim ButtonTool294 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpCustomLink")
        Dim ButtonTool295 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpSubmitCase")
        Dim ButtonTool296 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpRemoteAssistance")
        Dim ButtonTool297 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpUpdatesOnWeb")
        Dim ButtonTool298 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClockDiagnostic")
        Dim StateButtonTool299 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("HelpDebugMode")
        Dim ButtonTool300 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpTestForm")
        Dim ButtonTool301 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpAboutMinuteTraq")
        Dim ButtonTool302 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpContents")
        Dim ButtonTool303 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpIndex")
        Dim ButtonTool304 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpSearchOnline")
        Dim ButtonTool305 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpCustomLink")
        Dim ButtonTool306 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpSubmitCase")
        Dim ButtonTool307 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpRemoteAssistance")
        Dim ButtonTool308 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpUpdatesOnWeb")
        Dim ButtonTool309 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ClockDiagnostic")
        Dim StateButtonTool310 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("HelpDebugMode")
        Dim ButtonTool311 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpTestForm")
        Dim ButtonTool312 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("HelpAboutMinuteTraq")
        Dim PopupMenuTool313 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("EncoderPause")
        Dim ListTool314 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("EncoderPauseList")
        Dim ListTool315 As Infragistics.Win.UltraWinToolbars.ListTool = New Infragistics.Win.UltraWinToolbars.ListTool("EncoderPauseList")
        Dim ComboBoxTool316 As Infragistics.Win.UltraWinToolbars.ComboBoxTool = New Infragistics.Win.UltraWinToolbars.ComboBoxTool("QuickFind")
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("Details")
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("Tasks")
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("QuickLinks")
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("RecentDocuments")
        Dim UltraExplorerBarGroup5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("MediatraqControl")
        Dim UltraExplorerBarGroup6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("EBoardroomView")
        Dim UltraExplorerBarGroup7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup("EBoardroomSpeakerQueue")
        Dim UltraExplorerBarItem1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("MyActiveResolutions")
        Dim UltraExplorerBarItem2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("WaitingMyApproval")
        Dim UltraExplorerBarItem3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("ImSponsoring")
        Dim UltraExplorerBarItem4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("FindMore")
        Dim UltraExplorerBarItem5 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("ItemDelete")
        Dim UltraExplorerBarItem6 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("ItemMove")
        Dim UltraExplorerBarItem7 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("MinutesItemVoteUnanimous")
        Dim UltraExplorerBarItem8 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("MinutesItemVoteClear")
        Dim UltraExplorerBarItem9 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("MinutesItemConvertToStatement")
        Dim UltraExplorerBarItem10 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("WorkItemAdd")
        Dim UltraExplorerBarItem11 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("AttendanceFillArrivals")
        Dim UltraExplorerBarItem12 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("AttendanceFillDepartures")
        Dim UltraExplorerBarItem13 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("AttendanceSort")
        Dim UltraExplorerBarItem14 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("TimeDimensionsSynchMediaPoint")
        Dim UltraExplorerBarItem15 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("LetterShowResolution")
        Dim UltraExplorerBarItem16 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("LetterResolutionHistory")
        Dim UltraExplorerBarItem17 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("LetterShowLegalNotice")
        Dim UltraExplorerBarItem18 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("LetterShowLetter")
        Dim UltraExplorerBarItem19 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("LetterViewDocument")
        Dim UltraExplorerBarItem20 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("LetterEditRecipient")
        Dim UltraExplorerBarItem21 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSpeakerTimer")
        Dim UltraExplorerBarItem22 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBVoteStart")
        Dim UltraExplorerBarItem23 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSetMover")
        Dim UltraExplorerBarItem24 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBVoteStop")
        Dim UltraExplorerBarItem25 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBVoteCancel")
        Dim UltraExplorerBarItem26 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSpeakerTimerStart")
        Dim UltraExplorerBarItem27 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSpeakerTimerPause")
        Dim UltraExplorerBarItem28 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSpeakerTimerResume")
        Dim UltraExplorerBarItem29 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSpeakerTimerStop")
        Dim UltraExplorerBarItem30 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBSetCurrentItem")
        Dim UltraExplorerBarItem31 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem("EBAddNewSpeakers")
        Dim UltraStatusPanel1 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel("Status")
        Dim UltraStatusPanel2 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel("Progress")
        Dim UltraStatusPanel3 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel("MeetingGroup")
        Dim UltraStatusPanel4 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel("EBStatus")
        Dim UltraStatusPanel5 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel("AutoSave")
        Dim UltraStatusPanel6 As Infragistics.Win.UltraWinStatusBar.UltraStatusPanel = New Infragistics.Win.UltraWinStatusBar.UltraStatusPanel("DetectedUpdate")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Me.sbMain = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar()
        Me.tabMain = New Infragistics.Win.UltraWinTabbedMdi.UltraTabbedMdiManager(Me.components)
        Me.dockMain = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me.pnlTaskPane = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar()
        Me.imlSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.lblConnection = New Infragistics.Win.Misc.UltraLabel()
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.tbMain = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.timUpdateCheck = New System.Windows.Forms.Timer(Me.components)
        Me.tmrEncoderUI = New System.Windows.Forms.Timer(Me.components)
        Me._frmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.pnlLeft = New System.Windows.Forms.Panel()
        Me.pnlMediaArea = New System.Windows.Forms.Panel()
        Me.splitMediaViewerVertical = New System.Windows.Forms.Splitter()
        Me.splitTaskPane = New System.Windows.Forms.Splitter()
        Me.pnlViewerBar = New Infragistics.Win.Misc.UltraPanel()
        Me.pnlViewerBarRight = New System.Windows.Forms.Panel()
        Me.lblMediaViewerTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.btnViewerBarPopup = New Infragistics.Win.Misc.UltraButton()
        Me.UltraExplorerBarContainerControl2 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.UltraExplorerBarContainerControl3 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.UltraExplorerBarContainerControl4 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.UltraExplorerBarContainerControl5 = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarContainerControl()
        Me.lblDetailTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDetailInfo = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel()
        Me.optResolutionFilterMeeting = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.optResolutionFilterStatus = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.optMinutesView = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.chkMinutesTranscribing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel()
        Me.optLettersView = New Infragistics.Win.UltraWinEditors.UltraOptionSet()
        Me.ctlSpeakerQueue = New EBSpeakerQueueControl()
        Me.pnlEncoderOuter = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.tabEncoderPanel = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.pgeReady = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeRecording = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeTransitioning = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pge24x7 = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeEncoderError = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.lblEncoderStatus = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblMediaDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblMediaDescription2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lbl24x7 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblEncoderError = New Infragistics.Win.Misc.UltraLabel()
        Me.btnEncoderStart = New Infragistics.Win.Misc.UltraButton()
        Me.btnEncoderStart2 = New Infragistics.Win.Misc.UltraButton()
        Me.btnStopEncoder = New Infragistics.Win.Misc.UltraButton()
        Me.btnResume = New Infragistics.Win.Misc.UltraButton()
        Me.btnPause = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.btnPauseG1 = New Infragistics.Win.Misc.UltraButton()
        Me.pnlPause = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.btnHideEncoderPanel = New Infragistics.Win.Misc.UltraButton()
        Me.btnCloseEncoderPanel2 = New Infragistics.Win.Misc.UltraButton()
        Me.btnShowEncoderErrors = New Infragistics.Win.Misc.UltraButton()
        Me.cmdPDFPrintManager = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.cmdMeetingGroup = New Infragistics.Win.Misc.UltraDropDownButton()
        Me.lblWorkspaceComment = New Infragistics.Win.Misc.UltraLabel()
        Me.lnkDetectedUpdate = New Infragistics.Win.FormattedLinkLabel.UltraFormattedLinkLabel()
        Me.Panel1 = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTaskPane, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabEncoderPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'imlSmall
        '
        Me.imlSmall.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imlSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlSmall.Images.Add(My.Resources.Resources.forbidden)
        Me.imlSmall.Images.Add(My.Resources.Resources.check)
        Me.imlSmall.Images.Add(My.Resources.lock_small)
        ' The recent documents' icons (RefreshMRU takes them by index, up to 67) have no images here: blank ones keep their places.
        For iBlank As Integer = Me.imlSmall.Images.Count To 67 : Me.imlSmall.Images.Add(New System.Drawing.Bitmap(16, 16)) : Next
        '
        'tbMain
        '
        Me.tbMain.DesignerFlags = 1
        Me.tbMain.DockWithinContainer = Me
        Me.tbMain.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.tbMain.ImageListSmall = Me.imlSmall
        Me.tbMain.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3, PopupMenuTool4, PopupMenuTool5, PopupMenuTool6, PopupMenuTool7, PopupMenuTool8})
        UltraToolbar1.Text = "Main Menu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool9, ButtonTool10, PopupMenuTool11, ComboBoxTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17, ButtonTool18})
        UltraToolbar2.Text = "Standard"
        UltraToolbar3.Text = "Formatting"
        UltraToolbar3.Visible = False
        UltraToolbar4.Text = "Legislative File"
        UltraToolbar4.Visible = False
        Me.tbMain.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2, UltraToolbar3, UltraToolbar4})
        PopupMenuTool19.SharedPropsInternal.Caption = "&File"
        PopupMenuTool19.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool20, ButtonTool21, PopupMenuTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26, ButtonTool27})
        ButtonTool28.SharedPropsInternal.Caption = "&Connect..."
        ButtonTool29.SharedPropsInternal.Caption = "&Disconnect"
        PopupMenuTool30.SharedPropsInternal.Caption = "&New"
        PopupMenuTool30.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34, ListTool35, ButtonTool36, ButtonTool37, ButtonTool38, PopupMenuTool39, PopupMenuTool40, PopupMenuTool41})
        ButtonTool42.SharedPropsInternal.Caption = "&Save"
        ButtonTool43.SharedPropsInternal.Caption = "&Print..."
        ButtonTool44.SharedPropsInternal.Caption = "Print Pre&view"
        ButtonTool45.SharedPropsInternal.Caption = "Print Preview Legislative File"
        ButtonTool46.SharedPropsInternal.Caption = "E&xit"
        ButtonTool47.SharedPropsInternal.Caption = "Agenda"
        ButtonTool48.SharedPropsInternal.Caption = "Minutes"
        ButtonTool49.SharedPropsInternal.Caption = "Legislative File"
        ButtonTool50.SharedPropsInternal.Caption = "Blank Legislative File"
        ListTool51.SharedPropsInternal.Caption = "Legislative File of Type"
        ButtonTool52.SharedPropsInternal.Caption = "Meeting"
        ButtonTool53.SharedPropsInternal.Caption = "Task"
        ButtonTool54.SharedPropsInternal.Caption = "User Account"
        PopupMenuTool55.SharedPropsInternal.Caption = "&Documents"
        PopupMenuTool55.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ListTool56, ButtonTool57, ButtonTool58, ButtonTool59})
        PopupMenuTool60.SharedPropsInternal.Caption = "&Other"
        PopupMenuTool60.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool61, ButtonTool62, ButtonTool63, ButtonTool64, ButtonTool65, ButtonTool66, ButtonTool67, ButtonTool68, ButtonTool69, ButtonTool70, ButtonTool71, ButtonTool72, ButtonTool73, ButtonTool74, ButtonTool75, ButtonTool76})
        PopupMenuTool77.SharedPropsInternal.Caption = "&Template"
        PopupMenuTool77.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool78, ButtonTool79, ButtonTool80})
        ListTool81.SharedPropsInternal.Caption = "Document"
        ButtonTool82.SharedPropsInternal.Caption = "Communication"
        ButtonTool83.SharedPropsInternal.Caption = "Public Hearing"
        ButtonTool84.SharedPropsInternal.Caption = "Legal Notice"
        ButtonTool85.SharedPropsInternal.Caption = "Budget Source"
        ButtonTool86.SharedPropsInternal.Caption = "Communication Type"
        ButtonTool87.SharedPropsInternal.Caption = "Department"
        ButtonTool88.SharedPropsInternal.Caption = "Distribution List"
        ButtonTool89.SharedPropsInternal.Caption = "Document Type"
        ButtonTool90.SharedPropsInternal.Caption = "Functional Category"
        ButtonTool91.SharedPropsInternal.Caption = "Tag"
        ButtonTool92.SharedPropsInternal.Caption = "Legal Notice Type"
        ButtonTool93.SharedPropsInternal.Caption = "Legislative File Type"
        ButtonTool94.SharedPropsInternal.Caption = "Media"
        ButtonTool95.SharedPropsInternal.Caption = "Project"
        ButtonTool96.SharedPropsInternal.Caption = "Recipient"
        ButtonTool97.SharedPropsInternal.Caption = "Resolution Category"
        ButtonTool98.SharedPropsInternal.Caption = "Resolution Save Reason"
        ButtonTool99.SharedPropsInternal.Caption = "Meeting Location"
        ButtonTool100.SharedPropsInternal.Caption = "Meeting Type"
        ButtonTool101.SharedPropsInternal.Caption = "Generating Template"
        ButtonTool102.SharedPropsInternal.Caption = "Item Template"
        ButtonTool103.SharedPropsInternal.Caption = "Language Guide Template"
        PopupMenuTool104.SharedPropsInternal.Caption = "&Edit"
        PopupMenuTool104.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool105, ButtonTool106, ButtonTool107, StateButtonTool108, StateButtonTool109})
        ButtonTool110.SharedPropsInternal.Caption = "Cu&t"
        ButtonTool111.SharedPropsInternal.Caption = "&Copy"
        ButtonTool112.SharedPropsInternal.Caption = "&Paste"
        StateButtonTool113.SharedPropsInternal.Caption = "Disable Proper Casing"
        StateButtonTool113.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool114.SharedPropsInternal.Caption = "Disable All Caps Fix"
        StateButtonTool114.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool115.SharedPropsInternal.Caption = "&View"
        PopupMenuTool115.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool116, StateButtonTool117, StateButtonTool118, StateButtonTool119, StateButtonTool132, PopupMenuTool120, ButtonTool121})
        StateButtonTool122.SharedPropsInternal.Caption = "Use Window Tabs"
        StateButtonTool122.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool123.SharedPropsInternal.Caption = "Task Pane"
        StateButtonTool123.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool124.SharedPropsInternal.Caption = "My Shortcuts"
        StateButtonTool124.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool124.Checked = True
        StateButtonTool125.SharedPropsInternal.Caption = "Resolution Explorer"
        StateButtonTool125.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool125.Checked = True
        PopupMenuTool126.SharedPropsInternal.Caption = "&Media"
        PopupMenuTool126.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {StateButtonTool127, StateButtonTool128, StateButtonTool129, StateButtonTool130, StateButtonTool131, ButtonTool133})
        ButtonTool134.SharedPropsInternal.Caption = "Open Media Viewer"
        StateButtonTool135.SharedPropsInternal.Caption = "Media Speed Faster"
        StateButtonTool135.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool136.SharedPropsInternal.Caption = "Media Speed Fast"
        StateButtonTool136.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool137.SharedPropsInternal.Caption = "Media Speed Normal"
        StateButtonTool137.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool138.SharedPropsInternal.Caption = "Media Speed Slow"
        StateButtonTool138.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool139.SharedPropsInternal.Caption = "Media Speed Slower"
        StateButtonTool139.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool140.SharedPropsInternal.Caption = "Media Encoder Panel"
        StateButtonTool140.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        ButtonTool141.SharedPropsInternal.Caption = "Close Media Viewer"
        PopupMenuTool142.SharedPropsInternal.Caption = "&Lists"
        PopupMenuTool142.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool143, ButtonTool144, ButtonTool145, ButtonTool146, ButtonTool147, ButtonTool148, ButtonTool149, ButtonTool150, ButtonTool151, ButtonTool152, ButtonTool153, ButtonTool154, ButtonTool155, ButtonTool156, ButtonTool157, ButtonTool158, ButtonTool159, ButtonTool160, ButtonTool161, ButtonTool162, ButtonTool163, ButtonTool164, ButtonTool165, ButtonTool166, ButtonTool167, ButtonTool168, ButtonTool169, ButtonTool170, ButtonTool171, ButtonTool172, ButtonTool173, ButtonTool174})
        ButtonTool175.SharedPropsInternal.Caption = "Meetings"
        ButtonTool176.SharedPropsInternal.Caption = "Meeting Types"
        ButtonTool177.SharedPropsInternal.Caption = "Meeting Locations"
        ButtonTool178.SharedPropsInternal.Caption = "Departments"
        ButtonTool179.SharedPropsInternal.Caption = "Org Group Types"
        ButtonTool180.SharedPropsInternal.Caption = "Legi File Types"
        ButtonTool181.SharedPropsInternal.Caption = "Document Types"
        ButtonTool182.SharedPropsInternal.Caption = "Communication Types"
        ButtonTool183.SharedPropsInternal.Caption = "Legal Notice Types"
        ButtonTool184.SharedPropsInternal.Caption = "Resolution Categories"
        ButtonTool185.SharedPropsInternal.Caption = "Resolution Save Reasons"
        ButtonTool186.SharedPropsInternal.Caption = "Functional Categories"
        ButtonTool187.SharedPropsInternal.Caption = "Tags"
        ButtonTool188.SharedPropsInternal.Caption = "Projects"
        ButtonTool189.SharedPropsInternal.Caption = "Budget Sources"
        ButtonTool190.SharedPropsInternal.Caption = "Recipients"
        ButtonTool191.SharedPropsInternal.Caption = "Distribution Lists"
        ButtonTool192.SharedPropsInternal.Caption = "Terms"
        ButtonTool193.SharedPropsInternal.Caption = "Define Vote Results"
        ButtonTool194.SharedPropsInternal.Caption = "Define Vote Terms"
        ButtonTool195.SharedPropsInternal.Caption = "Vote Pass Basis"
        ButtonTool196.SharedPropsInternal.Caption = "Workflow Designer"
        ButtonTool197.SharedPropsInternal.Caption = "Templates"
        ButtonTool198.SharedPropsInternal.Caption = "Template Sets"
        ButtonTool199.SharedPropsInternal.Caption = "Content Files"
        ButtonTool200.SharedPropsInternal.Caption = "Media"
        ButtonTool201.SharedPropsInternal.Caption = "Media Routing"
        ButtonTool202.SharedPropsInternal.Caption = "Media Encoders"
        ButtonTool203.SharedPropsInternal.Caption = "Media Events"
        ButtonTool204.SharedPropsInternal.Caption = "Media Event Types"
        ButtonTool205.SharedPropsInternal.Caption = "Taiden Configs"
        ButtonTool206.SharedPropsInternal.Caption = "Refresh Startup"
        PopupMenuTool207.SharedPropsInternal.Caption = "&Tools"
        PopupMenuTool207.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool208, ButtonTool209, ButtonTool210, ButtonTool211, ButtonTool212, ButtonTool213, ButtonTool214, ButtonTool215, ButtonTool216, ButtonTool217, ButtonTool218, ButtonTool219, ButtonTool220, ButtonTool221, PopupMenuTool222, PopupMenuTool223, ButtonTool224, ButtonTool225, ButtonTool226, ButtonTool227, ButtonTool228, StateButtonTool229})
        ButtonTool230.SharedPropsInternal.Caption = "Agenda Wizard"
        ButtonTool231.SharedPropsInternal.Caption = "Minutes Maker"
        ButtonTool232.SharedPropsInternal.Caption = "Letter Factory"
        ButtonTool233.SharedPropsInternal.Caption = "Work Planner"
        ButtonTool234.SharedPropsInternal.Caption = "Dashboard"
        ButtonTool235.SharedPropsInternal.Caption = "Task List"
        ButtonTool236.SharedPropsInternal.Caption = "Minutes Index"
        ButtonTool237.SharedPropsInternal.Caption = "Document Search"
        ButtonTool238.SharedPropsInternal.Caption = "Archive CD"
        ButtonTool239.SharedPropsInternal.Caption = "Media Upload"
        ButtonTool240.SharedPropsInternal.Caption = "Document Import"
        ButtonTool241.SharedPropsInternal.Caption = "Bid Traq Import"
        ButtonTool242.SharedPropsInternal.Caption = "Bulk Import"
        ButtonTool243.SharedPropsInternal.Caption = "Automation Import"
        PopupMenuTool244.SharedPropsInternal.Caption = "&PDF Printer"
        PopupMenuTool244.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool245, ButtonTool246, ButtonTool247, StateButtonTool248, StateButtonTool249})
        PopupMenuTool250.SharedPropsInternal.Caption = "&Meeting Group"
        PopupMenuTool250.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ListTool251, ButtonTool252})
        ButtonTool253.SharedPropsInternal.Caption = "User Manager"
        ButtonTool254.SharedPropsInternal.Caption = "Edit User Info"
        ButtonTool255.SharedPropsInternal.Caption = "Change Password"
        ButtonTool256.SharedPropsInternal.Caption = "User Settings"
        ButtonTool257.SharedPropsInternal.Caption = "Settings"
        StateButtonTool258.SharedPropsInternal.Caption = "Template Inspector"
        StateButtonTool258.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        ButtonTool259.SharedPropsInternal.Caption = "PDF Inbox"
        ButtonTool317.SharedPropsInternal.Caption = "PDF Inbox"
        ButtonTool260.SharedPropsInternal.Caption = "Install Printer"
        ButtonTool261.SharedPropsInternal.Caption = "Remove Printer"
        StateButtonTool262.SharedPropsInternal.Caption = "Enabled"
        StateButtonTool262.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool263.SharedPropsInternal.Caption = "Prompt on Receive"
        StateButtonTool263.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        ListTool264.SharedPropsInternal.Caption = "Meeting Groups"
        ButtonTool265.SharedPropsInternal.Caption = "Set as My Default"
        PopupMenuTool266.SharedPropsInternal.Caption = "&Reports"
        PopupMenuTool266.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool267, ButtonTool268, ButtonTool269, ListTool270, ListTool271})
        ButtonTool272.SharedPropsInternal.Caption = "Save"
        ButtonTool273.SharedPropsInternal.Caption = "Save As..."
        ButtonTool274.SharedPropsInternal.Caption = "Saved Views..."
        ListTool275.SharedPropsInternal.Caption = "Saved Views"
        ListTool276.SharedPropsInternal.Caption = "Agency Reports"
        PopupMenuTool277.SharedPropsInternal.Caption = "&Search"
        PopupMenuTool277.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool278, ButtonTool279, ButtonTool280, ButtonTool281, ButtonTool282, ListTool283})
        ButtonTool284.SharedPropsInternal.Caption = "Resolutions"
        ButtonTool285.SharedPropsInternal.Caption = "Minutes"
        ButtonTool286.SharedPropsInternal.Caption = "Communications"
        ButtonTool287.SharedPropsInternal.Caption = "Public Hearings"
        ButtonTool288.SharedPropsInternal.Caption = "Legal Notices"
        ListTool289.SharedPropsInternal.Caption = "Documents"
        PopupMenuTool290.SharedPropsInternal.Caption = "&Help"
        PopupMenuTool290.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool291, ButtonTool292, ButtonTool293, ButtonTool294, ButtonTool295, ButtonTool296, ButtonTool297, ButtonTool298, StateButtonTool299, ButtonTool300, ButtonTool301})
        ButtonTool302.SharedPropsInternal.Caption = "Contents"
        ButtonTool303.SharedPropsInternal.Caption = "Index"
        ButtonTool304.SharedPropsInternal.Caption = "Search Online"
        ButtonTool305.SharedPropsInternal.Caption = "Custom Link"
        ButtonTool306.SharedPropsInternal.Caption = "Submit Case"
        ButtonTool307.SharedPropsInternal.Caption = "Remote Assistance"
        ButtonTool308.SharedPropsInternal.Caption = "Check for Updates"
        ButtonTool309.SharedPropsInternal.Caption = "Clock Diagnostic"
        StateButtonTool310.SharedPropsInternal.Caption = "Debug Mode"
        StateButtonTool310.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        ButtonTool311.SharedPropsInternal.Caption = "Test Form"
        ButtonTool312.SharedPropsInternal.Caption = "&About MinuteTraq..."
        PopupMenuTool313.SharedPropsInternal.Caption = "Pause"
        PopupMenuTool313.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ListTool314})
        ListTool315.SharedPropsInternal.Caption = "Pause Graphics"
        ComboBoxTool316.SharedPropsInternal.Caption = "Quick Find"
        ' The Formatting toolbar: the text editors of the record windows (FragmentEditor) take their
        ' file format, font, alignment, merge field, template and spelling tools from it.
        Dim optionSetFileFormat As New Infragistics.Win.UltraWinToolbars.OptionSet("FileFormat", False)
        Me.tbMain.OptionSets.Add(optionSetFileFormat)
        Me.tbMain.OptionSets.Add(New Infragistics.Win.UltraWinToolbars.OptionSet("TextAlign", False))
        Dim fileFormatTool As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileFormat")
        Dim fileFormatTextTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FileFormatText")
        Dim fileFormatRichTextTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FileFormatRichText")
        Dim fileFormatWordTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FileFormatWord")
        Dim formatFontTool As New Infragistics.Win.UltraWinToolbars.FontListTool("FormatFont")
        Dim formatFontSizeTool As New Infragistics.Win.UltraWinToolbars.ComboBoxTool("FormatFontSize")
        Dim formatFontColorTool As New Infragistics.Win.UltraWinToolbars.PopupColorPickerTool("FormatFontColor")
        Dim formatFontBoldTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontBold")
        Dim formatFontItalicTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontItalic")
        Dim formatFontUnderlineTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontUnderline")
        Dim formatFontStrikeTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontStrike")
        Dim formatAlignLeftTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatAlignLeft")
        Dim formatAlignCenterTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatAlignCenter")
        Dim formatAlignRightTool As New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatAlignRight")
        Dim formatIndentDecreaseTool As New Infragistics.Win.UltraWinToolbars.ButtonTool("FormatIndentDecrease")
        Dim formatIndentIncreaseTool As New Infragistics.Win.UltraWinToolbars.ButtonTool("FormatIndentIncrease")
        Dim formatMergeFieldsTool As New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FormatMergeFields")
        Dim mergeFieldsTool As New Infragistics.Win.UltraWinToolbars.ListTool("MergeFields")
        Dim useTemplateTool As New Infragistics.Win.UltraWinToolbars.ButtonTool("UseTemplate")
        Dim spellCheckTool As New Infragistics.Win.UltraWinToolbars.ButtonTool("SpellCheck")
        Dim editorOpenWordTool As New Infragistics.Win.UltraWinToolbars.ButtonTool("EditorOpenWord")
        fileFormatTool.SharedPropsInternal.Caption = "Format"
        fileFormatTextTool.OptionSetKey = "FileFormat"
        fileFormatTextTool.SharedPropsInternal.Caption = "Plain Text"
        fileFormatRichTextTool.OptionSetKey = "FileFormat"
        fileFormatRichTextTool.SharedPropsInternal.Caption = "Rich Text"
        fileFormatWordTool.OptionSetKey = "FileFormat"
        fileFormatWordTool.SharedPropsInternal.Caption = "Word Document"
        formatFontTool.SharedPropsInternal.Caption = "Font"
        formatFontSizeTool.SharedPropsInternal.Caption = "Font Size"
        formatFontColorTool.SharedPropsInternal.Caption = "Font Color"
        formatFontBoldTool.SharedPropsInternal.Caption = "Bold"
        formatFontItalicTool.SharedPropsInternal.Caption = "Italic"
        formatFontUnderlineTool.SharedPropsInternal.Caption = "Underline"
        formatFontStrikeTool.SharedPropsInternal.Caption = "Strikeout"
        formatAlignLeftTool.OptionSetKey = "TextAlign"
        formatAlignCenterTool.OptionSetKey = "TextAlign"
        formatAlignRightTool.OptionSetKey = "TextAlign"
        formatAlignLeftTool.SharedPropsInternal.Caption = "Align Left"
        formatAlignCenterTool.SharedPropsInternal.Caption = "Center"
        formatAlignRightTool.SharedPropsInternal.Caption = "Align Right"
        formatIndentDecreaseTool.SharedPropsInternal.Caption = "Decrease Indent"
        formatIndentIncreaseTool.SharedPropsInternal.Caption = "Increase Indent"
        formatMergeFieldsTool.SharedPropsInternal.Caption = "Merge Fields"
        mergeFieldsTool.SharedPropsInternal.Caption = "Merge Fields"
        useTemplateTool.SharedPropsInternal.Caption = "Use Template"
        spellCheckTool.SharedPropsInternal.Caption = "Spelling"
        editorOpenWordTool.SharedPropsInternal.Caption = "Open in Word"
        Me.tbMain.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {fileFormatTool, fileFormatTextTool, fileFormatRichTextTool, fileFormatWordTool, formatFontTool, formatFontSizeTool, formatFontColorTool, formatFontBoldTool, formatFontItalicTool, formatFontUnderlineTool, formatFontStrikeTool, formatAlignLeftTool, formatAlignCenterTool, formatAlignRightTool, formatIndentDecreaseTool, formatIndentIncreaseTool, formatMergeFieldsTool, mergeFieldsTool, useTemplateTool, spellCheckTool, editorOpenWordTool})
        fileFormatTool.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {New Infragistics.Win.UltraWinToolbars.StateButtonTool("FileFormatText"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FileFormatRichText"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FileFormatWord")})
        formatMergeFieldsTool.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {New Infragistics.Win.UltraWinToolbars.ListTool("MergeFields")})
        UltraToolbar3.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FileFormat"), New Infragistics.Win.UltraWinToolbars.FontListTool("FormatFont"), New Infragistics.Win.UltraWinToolbars.ComboBoxTool("FormatFontSize"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontBold"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontItalic"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontUnderline"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatFontStrike"), New Infragistics.Win.UltraWinToolbars.PopupColorPickerTool("FormatFontColor"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatAlignLeft"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatAlignCenter"), New Infragistics.Win.UltraWinToolbars.StateButtonTool("FormatAlignRight"), New Infragistics.Win.UltraWinToolbars.ButtonTool("FormatIndentDecrease"), New Infragistics.Win.UltraWinToolbars.ButtonTool("FormatIndentIncrease"), New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FormatMergeFields"), New Infragistics.Win.UltraWinToolbars.ButtonTool("UseTemplate"), New Infragistics.Win.UltraWinToolbars.ButtonTool("SpellCheck"), New Infragistics.Win.UltraWinToolbars.ButtonTool("EditorOpenWord")})
        Me.tbMain.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool19, ButtonTool28, ButtonTool29, PopupMenuTool30, ButtonTool42, ButtonTool43, ButtonTool44, ButtonTool45, ButtonTool46, ButtonTool47, ButtonTool48, ButtonTool49, ButtonTool50, ListTool51, ButtonTool52, ButtonTool53, ButtonTool54, PopupMenuTool55, PopupMenuTool60, PopupMenuTool77, ListTool81, ButtonTool82, ButtonTool83, ButtonTool84, ButtonTool85, ButtonTool86, ButtonTool87, ButtonTool88, ButtonTool89, ButtonTool90, ButtonTool91, ButtonTool92, ButtonTool93, ButtonTool94, ButtonTool95, ButtonTool96, ButtonTool97, ButtonTool98, ButtonTool99, ButtonTool100, ButtonTool101, ButtonTool102, ButtonTool103, PopupMenuTool104, ButtonTool110, ButtonTool111, ButtonTool112, StateButtonTool113, StateButtonTool114, PopupMenuTool115, StateButtonTool122, StateButtonTool123, StateButtonTool124, StateButtonTool125, PopupMenuTool126, ButtonTool134, StateButtonTool135, StateButtonTool136, StateButtonTool137, StateButtonTool138, StateButtonTool139, StateButtonTool140, ButtonTool141, PopupMenuTool142, ButtonTool175, ButtonTool176, ButtonTool177, ButtonTool178, ButtonTool179, ButtonTool180, ButtonTool181, ButtonTool182, ButtonTool183, ButtonTool184, ButtonTool185, ButtonTool186, ButtonTool187, ButtonTool188, ButtonTool189, ButtonTool190, ButtonTool191, ButtonTool192, ButtonTool193, ButtonTool194, ButtonTool195, ButtonTool196, ButtonTool197, ButtonTool198, ButtonTool199, ButtonTool200, ButtonTool201, ButtonTool202, ButtonTool203, ButtonTool204, ButtonTool205, ButtonTool206, PopupMenuTool207, ButtonTool230, ButtonTool231, ButtonTool232, ButtonTool233, ButtonTool234, ButtonTool235, ButtonTool236, ButtonTool237, ButtonTool238, ButtonTool239, ButtonTool240, ButtonTool241, ButtonTool242, ButtonTool243, PopupMenuTool244, PopupMenuTool250, ButtonTool253, ButtonTool254, ButtonTool255, ButtonTool256, ButtonTool257, StateButtonTool258, ButtonTool259, ButtonTool260, ButtonTool261, StateButtonTool262, StateButtonTool263, ListTool264, ButtonTool265, PopupMenuTool266, ButtonTool272, ButtonTool273, ButtonTool274, ListTool275, ListTool276, PopupMenuTool277, ButtonTool284, ButtonTool285, ButtonTool286, ButtonTool287, ButtonTool288, ListTool289, PopupMenuTool290, ButtonTool302, ButtonTool303, ButtonTool304, ButtonTool305, ButtonTool306, ButtonTool307, ButtonTool308, ButtonTool309, StateButtonTool310, ButtonTool311, ButtonTool312, PopupMenuTool313, ListTool315, ComboBoxTool316, ButtonTool317})
        '
        '_frmMain_Toolbars_Dock_Area_Left
        '
        Me._frmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMain_Toolbars_Dock_Area_Left.Name = "_frmMain_Toolbars_Dock_Area_Left"
        Me._frmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbMain
        '
        '_frmMain_Toolbars_Dock_Area_Right
        '
        Me._frmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMain_Toolbars_Dock_Area_Right.Name = "_frmMain_Toolbars_Dock_Area_Right"
        Me._frmMain_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbMain
        '
        '_frmMain_Toolbars_Dock_Area_Top
        '
        Me._frmMain_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMain_Toolbars_Dock_Area_Top.Name = "_frmMain_Toolbars_Dock_Area_Top"
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbMain
        '
        '_frmMain_Toolbars_Dock_Area_Bottom
        '
        Me._frmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMain_Toolbars_Dock_Area_Bottom.Name = "_frmMain_Toolbars_Dock_Area_Bottom"
        Me._frmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbMain
        '
        'sbMain
        '
        UltraStatusPanel1.Text = ""
        UltraStatusPanel2.Text = ""
        UltraStatusPanel3.Text = ""
        UltraStatusPanel4.Text = ""
        UltraStatusPanel5.Text = ""
        UltraStatusPanel6.Text = ""
        UltraStatusPanel2.Visible = False
        UltraStatusPanel4.Visible = False
        UltraStatusPanel5.Visible = False
        UltraStatusPanel6.Visible = False
        Me.sbMain.Panels.Add(UltraStatusPanel1)
        Me.sbMain.Panels.Add(UltraStatusPanel2)
        Me.sbMain.Panels.Add(UltraStatusPanel3)
        Me.sbMain.Panels.Add(UltraStatusPanel4)
        Me.sbMain.Panels.Add(UltraStatusPanel5)
        Me.sbMain.Panels.Add(UltraStatusPanel6)
        Me.sbMain.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.sbMain.Name = "sbMain"
        Me.sbMain.TabIndex = 5
        '
        'lblConnection
        '
        Me.lblConnection.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblConnection.Name = "lblConnection"
        Me.lblConnection.Size = New System.Drawing.Size(230, 22)
        Me.lblConnection.TabIndex = 0
        '
        'lblDetailTitle / lblDetailInfo
        '
        Me.lblDetailTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDetailTitle.Name = "lblDetailTitle"
        Me.lblDetailTitle.Size = New System.Drawing.Size(210, 20)
        Me.lblDetailInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDetailInfo.Name = "lblDetailInfo"
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblDetailInfo)
        Me.UltraExplorerBarContainerControl2.Controls.Add(Me.lblDetailTitle)
        Me.UltraExplorerBarContainerControl2.Name = "UltraExplorerBarContainerControl2"
        Me.UltraExplorerBarContainerControl2.Size = New System.Drawing.Size(210, 80)
        '
        'ctlSpeakerQueue
        '
        Me.ctlSpeakerQueue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ctlSpeakerQueue.Name = "ctlSpeakerQueue"
        Me.UltraExplorerBarContainerControl4.Controls.Add(Me.ctlSpeakerQueue)
        Me.UltraExplorerBarContainerControl4.Name = "UltraExplorerBarContainerControl4"
        Me.UltraExplorerBarContainerControl4.Size = New System.Drawing.Size(210, 150)
        '
        'encoder panel
        '
        Me.pgeReady.Name = "pgeReady"
        UltraTab1.Key = "pgeReady"
        UltraTab1.TabPage = Me.pgeReady
        Me.tabEncoderPanel.Controls.Add(Me.pgeReady)
        Me.pgeRecording.Name = "pgeRecording"
        UltraTab2.Key = "pgeRecording"
        UltraTab2.TabPage = Me.pgeRecording
        Me.tabEncoderPanel.Controls.Add(Me.pgeRecording)
        Me.pgeTransitioning.Name = "pgeTransitioning"
        UltraTab3.Key = "pgeTransitioning"
        UltraTab3.TabPage = Me.pgeTransitioning
        Me.tabEncoderPanel.Controls.Add(Me.pgeTransitioning)
        Me.pge24x7.Name = "pge24x7"
        UltraTab4.Key = "pge24x7"
        UltraTab4.TabPage = Me.pge24x7
        Me.tabEncoderPanel.Controls.Add(Me.pge24x7)
        Me.pgeEncoderError.Name = "pgeEncoderError"
        UltraTab5.Key = "pgeEncoderError"
        UltraTab5.TabPage = Me.pgeEncoderError
        Me.tabEncoderPanel.Controls.Add(Me.pgeEncoderError)
        Me.pgeReady.Controls.Add(Me.btnEncoderStart)
        Me.UltraTabSharedControlsPage1.Controls.Add(Me.lblEncoderStatus)
        ' The status shows atop every page, 47 or 27 high as RefreshTabPage sets it; below it each page's
        ' text, and its buttons, which RefreshTabPage spreads across (DistributeEvenly sets their Left).
        Me.lblEncoderStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEncoderStatus.Size = New System.Drawing.Size(210, 47)
        Me.btnEncoderStart.Location = New System.Drawing.Point(67, 50)
        Me.lblMediaDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMediaDescription2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl24x7.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl24x7.Size = New System.Drawing.Size(210, 56)
        Me.btnEncoderStart2.Location = New System.Drawing.Point(67, 86)
        Me.lblEncoderError.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEncoderError.Size = New System.Drawing.Size(210, 45)
        Me.btnShowEncoderErrors.Location = New System.Drawing.Point(20, 95)
        Me.btnShowEncoderErrors.Visible = False
        Me.btnCloseEncoderPanel2.Location = New System.Drawing.Point(115, 95)
        Me.pgeRecording.Controls.Add(Me.lblMediaDescription)
        Me.pgeRecording.Controls.Add(Me.pnlPause)
        Me.pnlPause.Controls.Add(Me.btnPause)
        Me.pnlPause.Controls.Add(Me.btnPauseG1)
        Me.pnlPause.Controls.Add(Me.btnResume)
        Me.pnlPause.Controls.Add(Me.btnStopEncoder)
        Me.pnlPause.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPause.Size = New System.Drawing.Size(210, 28)
        Me.pgeTransitioning.Controls.Add(Me.lblMediaDescription2)
        Me.pge24x7.Controls.Add(Me.lbl24x7)
        Me.pge24x7.Controls.Add(Me.btnEncoderStart2)
        Me.pgeEncoderError.Controls.Add(Me.lblEncoderError)
        Me.pgeEncoderError.Controls.Add(Me.btnShowEncoderErrors)
        Me.pgeEncoderError.Controls.Add(Me.btnCloseEncoderPanel2)
        Me.btnEncoderStart.Text = "Start"
        Me.btnEncoderStart2.Text = "Start"
        Me.btnStopEncoder.Text = "Stop"
        Me.btnResume.Text = "Resume"
        Me.btnPause.Text = "Pause"
        Me.btnPause.PopupItemKey = "EncoderPause"
        Me.btnPause.PopupItemProvider = Me.tbMain
        Me.btnPauseG1.Text = "Pause"
        Me.btnShowEncoderErrors.Text = "Errors"
        Me.btnCloseEncoderPanel2.Text = "Close"
        Me.btnHideEncoderPanel.Text = "Hide"
        ' Pause (a G2 encoder's), Pause (G1) and Resume share one spot: RefreshTabPage shows the one the status calls for.
        Me.btnPause.Location = New System.Drawing.Point(20, 2)
        Me.btnPauseG1.Location = New System.Drawing.Point(20, 2)
        Me.btnPauseG1.Visible = False
        Me.btnResume.Location = New System.Drawing.Point(20, 2)
        Me.btnResume.Visible = False
        Me.btnStopEncoder.Location = New System.Drawing.Point(115, 2)
        Me.tabEncoderPanel.Tabs.Add(UltraTab1)
        Me.tabEncoderPanel.Tabs.Add(UltraTab2)
        Me.tabEncoderPanel.Tabs.Add(UltraTab3)
        Me.tabEncoderPanel.Tabs.Add(UltraTab4)
        Me.tabEncoderPanel.Tabs.Add(UltraTab5)
        Me.tabEncoderPanel.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabEncoderPanel.Dock = System.Windows.Forms.DockStyle.Fill
        ' The code picks the page (RefreshTabPage): the tabs show no headers.
        Me.tabEncoderPanel.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.tabEncoderPanel.Name = "tabEncoderPanel"
        Me.pnlEncoderOuter.Controls.Add(Me.tabEncoderPanel)
        Me.pnlEncoderOuter.Controls.Add(Me.btnHideEncoderPanel)
        Me.btnHideEncoderPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEncoderOuter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEncoderOuter.Name = "pnlEncoderOuter"
        Me.UltraExplorerBarContainerControl5.Controls.Add(Me.pnlEncoderOuter)
        Me.UltraExplorerBarContainerControl5.Name = "UltraExplorerBarContainerControl5"
        Me.UltraExplorerBarContainerControl5.Size = New System.Drawing.Size(210, 150)
        '
        'task pane views (resolutions, minutes, letters)
        '
        Me.UltraLabel1.Text = "Meeting:"
        Me.UltraLabel2.Text = "Status:"
        Me.UltraLabel3.Text = "View:"
        Me.UltraLabel4.Text = "View:"
        Me.chkMinutesTranscribing.Text = "Transcribing"
        Me.UltraLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.optResolutionFilterMeeting.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.optResolutionFilterStatus.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.optMinutesView.Dock = System.Windows.Forms.DockStyle.Top
        Me.chkMinutesTranscribing.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.optLettersView.Dock = System.Windows.Forms.DockStyle.Top
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.optLettersView)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.UltraLabel4)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.chkMinutesTranscribing)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.optMinutesView)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.UltraLabel3)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.optResolutionFilterStatus)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.UltraLabel2)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.optResolutionFilterMeeting)
        Me.UltraExplorerBarContainerControl3.Controls.Add(Me.UltraLabel1)
        Me.UltraExplorerBarContainerControl3.Name = "UltraExplorerBarContainerControl3"
        Me.UltraExplorerBarContainerControl3.Size = New System.Drawing.Size(210, 120)
        '
        'pnlTaskPane
        '
        UltraExplorerBarGroup1.Text = "Details"
        UltraExplorerBarGroup2.Text = "Tasks"
        UltraExplorerBarGroup3.Text = "Quick Links"
        UltraExplorerBarGroup4.Text = "Recent Documents"
        UltraExplorerBarGroup5.Text = "Media Encoder"
        UltraExplorerBarGroup6.Text = "Digital Boardroom"
        UltraExplorerBarGroup7.Text = "Speaker Queue"
        UltraExplorerBarGroup1.Container = Me.UltraExplorerBarContainerControl2
        UltraExplorerBarGroup2.Container = Me.UltraExplorerBarContainerControl3
        UltraExplorerBarGroup5.Container = Me.UltraExplorerBarContainerControl5
        UltraExplorerBarGroup7.Container = Me.UltraExplorerBarContainerControl4
        UltraExplorerBarGroup5.Visible = False
        UltraExplorerBarGroup6.Visible = False
        UltraExplorerBarGroup7.Visible = False
        UltraExplorerBarItem1.Text = "My Active Files"
        UltraExplorerBarItem2.Text = "Waiting for My Approval"
        UltraExplorerBarItem3.Text = "Files I'm Sponsoring"
        UltraExplorerBarItem4.Text = "Find More..."
        UltraExplorerBarItem5.Text = "Delete Selected Items"
        UltraExplorerBarItem6.Text = "Move Selected Items"
        UltraExplorerBarItem7.Text = "Unanimous Vote"
        UltraExplorerBarItem8.Text = "Clear Vote"
        UltraExplorerBarItem9.Text = "Convert to Statement"
        UltraExplorerBarItem10.Text = "Add Work Item"
        UltraExplorerBarItem11.Text = "Fill Arrival Times"
        UltraExplorerBarItem12.Text = "Fill Departure Times"
        UltraExplorerBarItem13.Text = "Sort Attendance"
        UltraExplorerBarItem14.Text = "Synch Media Points"
        UltraExplorerBarItem15.Text = "Show Legislative File"
        UltraExplorerBarItem16.Text = "File History"
        UltraExplorerBarItem17.Text = "Show Legal Notice"
        UltraExplorerBarItem18.Text = "Show Letter"
        UltraExplorerBarItem19.Text = "View Document"
        UltraExplorerBarItem20.Text = "Edit Recipient"
        UltraExplorerBarItem21.Text = "Timer: 0:00"
        UltraExplorerBarItem22.Text = "Start Vote"
        UltraExplorerBarItem23.Text = "Set Mover and Seconder"
        UltraExplorerBarItem24.Text = "End Vote"
        UltraExplorerBarItem25.Text = "Cancel Vote"
        UltraExplorerBarItem26.Text = "Start Speaker Timer"
        UltraExplorerBarItem27.Text = "Pause Speaker Timer"
        UltraExplorerBarItem28.Text = "Resume Speaker Timer"
        UltraExplorerBarItem29.Text = "Stop Speaker Timer"
        UltraExplorerBarItem30.Text = "Set Current Item"
        UltraExplorerBarItem31.Text = "Add New Speakers"
        UltraExplorerBarGroup2.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem5, UltraExplorerBarItem6, UltraExplorerBarItem7, UltraExplorerBarItem8, UltraExplorerBarItem9, UltraExplorerBarItem10, UltraExplorerBarItem11, UltraExplorerBarItem12, UltraExplorerBarItem13, UltraExplorerBarItem14, UltraExplorerBarItem15, UltraExplorerBarItem16, UltraExplorerBarItem17, UltraExplorerBarItem18, UltraExplorerBarItem19, UltraExplorerBarItem20})
        UltraExplorerBarGroup6.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem21, UltraExplorerBarItem22, UltraExplorerBarItem23, UltraExplorerBarItem24, UltraExplorerBarItem25, UltraExplorerBarItem26, UltraExplorerBarItem27, UltraExplorerBarItem28, UltraExplorerBarItem29, UltraExplorerBarItem30, UltraExplorerBarItem31})
        UltraExplorerBarGroup3.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem1, UltraExplorerBarItem2, UltraExplorerBarItem3})
        UltraExplorerBarGroup4.Items.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarItem() {UltraExplorerBarItem4})
        Me.pnlTaskPane.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4, UltraExplorerBarGroup5, UltraExplorerBarGroup6, UltraExplorerBarGroup7})
        Me.pnlTaskPane.Controls.Add(Me.UltraExplorerBarContainerControl2)
        Me.pnlTaskPane.Controls.Add(Me.UltraExplorerBarContainerControl3)
        Me.pnlTaskPane.Controls.Add(Me.UltraExplorerBarContainerControl4)
        Me.pnlTaskPane.Controls.Add(Me.UltraExplorerBarContainerControl5)
        Me.pnlTaskPane.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTaskPane.Name = "pnlTaskPane"
        Me.pnlTaskPane.TabIndex = 2
        '
        'media area
        '
        Me.pnlViewerBarRight.Controls.Add(Me.btnViewerBarPopup)
        Me.pnlViewerBarRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlViewerBarRight.Size = New System.Drawing.Size(30, 24)
        Me.pnlViewerBar.ClientArea.Controls.Add(Me.lblMediaViewerTitle)
        Me.pnlViewerBar.ClientArea.Controls.Add(Me.pnlViewerBarRight)
        Me.lblMediaViewerTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlViewerBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlViewerBar.Size = New System.Drawing.Size(230, 24)
        Me.pnlMediaArea.Controls.Add(Me.pnlViewerBar)
        Me.pnlMediaArea.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMediaArea.Name = "pnlMediaArea"
        Me.pnlMediaArea.Size = New System.Drawing.Size(230, 200)
        Me.pnlMediaArea.Visible = False
        Me.splitMediaViewerVertical.Dock = System.Windows.Forms.DockStyle.Top
        Me.splitMediaViewerVertical.Name = "splitMediaViewerVertical"
        Me.splitMediaViewerVertical.Visible = False
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.pnlTaskPane)
        Me.pnlLeft.Controls.Add(Me.splitMediaViewerVertical)
        Me.pnlLeft.Controls.Add(Me.pnlMediaArea)
        Me.pnlLeft.Controls.Add(Me.lblConnection)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(230, 600)
        Me.pnlLeft.TabIndex = 1
        Me.splitTaskPane.Dock = System.Windows.Forms.DockStyle.Left
        Me.splitTaskPane.Name = "splitTaskPane"
        Me.dockMain.AddPane("TaskPane", Me.pnlLeft)
        '
        'status bar buttons
        '
        Me.cmdPDFPrintManager.Text = "Unavailable"
        Me.cmdPDFPrintManager.PopupItemKey = "PDFPrintManager"
        Me.cmdPDFPrintManager.PopupItemProvider = Me.tbMain
        Me.cmdPDFPrintManager.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdPDFPrintManager.Size = New System.Drawing.Size(110, 22)
        Me.cmdMeetingGroup.PopupItemKey = "MeetingGroups"
        Me.cmdMeetingGroup.PopupItemProvider = Me.tbMain
        Me.cmdMeetingGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.cmdMeetingGroup.Size = New System.Drawing.Size(150, 22)
        Me.lnkDetectedUpdate.Dock = System.Windows.Forms.DockStyle.Left
        Me.lnkDetectedUpdate.Visible = False
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.lnkDetectedUpdate)
        Me.Panel1.Controls.Add(Me.cmdMeetingGroup)
        Me.Panel1.Controls.Add(Me.cmdPDFPrintManager)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Size = New System.Drawing.Size(1000, 22)
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'workspace
        '
        Me.lblWorkspaceComment.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblWorkspaceComment.Name = "lblWorkspaceComment"
        Me.lblWorkspaceComment.Size = New System.Drawing.Size(700, 20)
        Me.tabMain.MdiParent = Me
        Me.timUpdateCheck.Interval = 3600000
        Me.tmrEncoderUI.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.lblWorkspaceComment)
        Me.Controls.Add(Me.splitTaskPane)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MinuteTraq"
        CType(Me.tabEncoderPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTaskPane, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLeft.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
