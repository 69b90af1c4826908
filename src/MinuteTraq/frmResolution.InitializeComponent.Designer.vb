Partial Class frmResolution
  Inherits MinuteTraq.GarnoDor.Controls.Form
  Implements IDiagnosticScriptHandler

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmResolution))
    Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This document is confidential and shall only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be viewable to members of the Board and reviewers.", Infragistics.Win.ToolTipImage.Info, "Confidential Document", Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This document is confidential and shall only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be viewable to members of the Board and reviewers.", Infragistics.Win.ToolTipImage.Info, "Confidential Document", Infragistics.Win.DefaultableBoolean.[Default])
    Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("This document has been manually locked by a User.", Infragistics.Win.ToolTipImage.Warning, "Document Locked", Infragistics.Win.DefaultableBoolean.[Default])
    Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
    Dim OptionSet1 As Infragistics.Win.UltraWinToolbars.OptionSet = New Infragistics.Win.UltraWinToolbars.OptionSet("ResolutionStatus")
    Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ResolutionMenu")
    Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
    Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
    Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("View")
    Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ResolutionTools")
    Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSaveClose")
    Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("ResolutionAction")
    Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionHistory")
    Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionSendEmail")
    Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionAddComment")
    Dim PopupMenuTool7 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Attach")
    Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionLock")
    Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ResolutionClerkLock")
    Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionTrackChanges", "")
    Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("ResolutionConfidential", "")
    Dim UltraToolbar4 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
    Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
    Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrint")
    Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("FilePrintPreviewResolution")
    Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FilePrintPreview")
    Me.pnlHeaderFields = New System.Windows.Forms.Panel
    Me.picClerkLock = New Infragistics.Win.UltraWinEditors.UltraPictureBox
    Me.picConfidential = New Infragistics.Win.UltraWinEditors.UltraPictureBox
    Me.txtFunctions = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.txtProjects = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.picLockInfo = New Infragistics.Win.UltraWinEditors.UltraPictureBox
    Me.lblFunctions = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblProjects = New MinuteTraq.GarnoDor.Controls.Label
    Me.cmdSetStatus = New Infragistics.Win.Misc.UltraDropDownButton
    Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
    Me.gridAttachment = New MinuteTraq.GarnoDor.Controls.Grid
    Me.dsMain = New M2Common.DB
    Me.gridResolutionApproval = New MinuteTraq.GarnoDor.Controls.Grid
    Me.imlStatus = New System.Windows.Forms.ImageList(Me.components)
    Me.lblStatus = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblSponsors = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtSponsors = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.lblInitiatorUserID = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboInitiatorUserID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblResolutionCategoryID = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtShortTitle = New MinuteTraq.GarnoDor.Controls.TextBox
    Me.lblShortTitle = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboResolutionCategoryID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.cboMeetingID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblTargetMeetingID = New MinuteTraq.GarnoDor.Controls.Label
    Me.cmdClose = New Infragistics.Win.Misc.UltraButton
    Me.txtTitle = New MinuteTraq.GarnoDor.Controls.SpellCheckTextBox
    Me.lblTitle = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblRevisionInfo = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblHeading = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblFinImpDescription = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtFinImpDescription = New MinuteTraq.GarnoDor.Controls.TextBox
    Me.chkFinImpAffectsBudget = New MinuteTraq.GarnoDor.Controls.CheckBox
    Me.pnlFinImpInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblFinImpInsert = New Infragistics.Win.Misc.UltraLabel
    Me.lblResolutionID = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlBodyHeading = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblResolutionBody = New MinuteTraq.GarnoDor.Controls.Label
    Me.frmResolution_Fill_Panel = New System.Windows.Forms.Panel
    Me.pnlBody = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblBody = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlBodyBorder = New System.Windows.Forms.Panel
    Me.fragBody = New MinuteTraq.GarnoDor.Controls.FragmentEditor
    Me.pnlComments = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblComments = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlCommentsBorder = New System.Windows.Forms.Panel
    Me.fragComments = New MinuteTraq.GarnoDor.Controls.FragmentEditor
    Me.pnlCommentsInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblCommentsInsert = New Infragistics.Win.Misc.UltraLabel
    Me.pnlDiscussion = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblDiscussion = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlDiscussionBorder = New System.Windows.Forms.Panel
    Me.fragDiscussion = New MinuteTraq.GarnoDor.Controls.FragmentEditor
    Me.pnlDiscussionInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblDiscussionInsert = New Infragistics.Win.Misc.UltraLabel
    Me.pnlFinImpDetails = New MinuteTraq.GarnoDor.Controls.Panel
    Me.gridResolutionBudgetLine = New MinuteTraq.GarnoDor.Controls.Grid
    Me.pnlFinImp = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lnkResolutionBudgetCopyDescription = New System.Windows.Forms.LinkLabel
    Me.lnkResolutionBudgetLineAdd = New System.Windows.Forms.LinkLabel
    Me.lblResolutionBudgetLineTotal = New Infragistics.Win.Misc.UltraLabel
    Me.pnlRecipientTracking = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lnkSelectRecipients = New System.Windows.Forms.LinkLabel
    Me.gridResolutionRecipient = New Infragistics.Win.UltraWinGrid.UltraGrid
    Me.lblRecipientTracking = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlRecipientTrackingInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblRecipientTrackingInsert = New Infragistics.Win.Misc.UltraLabel
    Me.pnlAttachment = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lnkSyncAttachments = New System.Windows.Forms.LinkLabel
    Me.lnkAttachmentAddNote = New System.Windows.Forms.LinkLabel
    Me.lnkAttachmentAddFile = New System.Windows.Forms.LinkLabel
    Me.lblAttachment = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlAttachmentInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblAttachmentInsert = New Infragistics.Win.Misc.UltraLabel
    Me.pnlResLink = New MinuteTraq.GarnoDor.Controls.Panel
    Me.ctlResolutionLinkAutocomplete = New MinuteTraq.ResolutionAutocompleteHelper
    Me.lnkResLinkAdd = New System.Windows.Forms.LinkLabel
    Me.gridLink = New MinuteTraq.GarnoDor.Controls.Grid
    Me.lblResLink = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlResLinkInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblResLinkInsert = New Infragistics.Win.Misc.UltraLabel
    Me.pnlResolutionApproval = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lnkWorkflowNormalView = New System.Windows.Forms.LinkLabel
    Me.lnkWorkflowEditView = New System.Windows.Forms.LinkLabel
    Me.lnkSynchRouting = New System.Windows.Forms.LinkLabel
    Me.lnkResolutionApprovalAdd = New System.Windows.Forms.LinkLabel
    Me.lblResolutionApproval = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlResolutionApprovalInsert = New MinuteTraq.GarnoDor.Controls.Panel
    Me.lblResolutionApprovalInsert = New Infragistics.Win.Misc.UltraLabel
    Me.pnlUserFields = New MinuteTraq.GarnoDor.Controls.Panel
    Me.txtUserMultiSelect4 = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.lblUserMultiSelect4 = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtUserMultiSelect2 = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.lblUserMultiSelect2 = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtUserMultiSelect3 = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.lblUserMultiSelect3 = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtUserMultiSelect1 = New MinuteTraq.GarnoDor.Controls.CSVBox
    Me.lblUserMultiSelect1 = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblUserDept2 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserDept2 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblUserDept1 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserDept1 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblUserUser2 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserUser2 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblUserUser1 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserUser1 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblPnlUserFieldsHeading = New MinuteTraq.GarnoDor.Controls.Label
    Me.lblUserDate2 = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtUserDate2 = New MinuteTraq.GarnoDor.Controls.DateBox
    Me.lblUserDate1 = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtUserDate1 = New MinuteTraq.GarnoDor.Controls.DateBox
    Me.lblUserLookup4 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserLookup4 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblUserLookup3 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserLookup3 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblUserLookup2 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserLookup2 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.lblUserLookup1 = New MinuteTraq.GarnoDor.Controls.Label
    Me.cboUserLookup1 = New MinuteTraq.GarnoDor.Controls.ComboTextBox
    Me.txtUserText2 = New MinuteTraq.GarnoDor.Controls.TextBox
    Me.lblUserText2 = New MinuteTraq.GarnoDor.Controls.Label
    Me.txtUserText1 = New MinuteTraq.GarnoDor.Controls.TextBox
    Me.lblUserText1 = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlWarnings = New System.Windows.Forms.Panel
    Me.pnlWarningsShading = New System.Windows.Forms.Panel
    Me.lblWarnings = New MinuteTraq.GarnoDor.Controls.Label
    Me.pnlHeaderDock = New System.Windows.Forms.Panel
    Me.pnlRevision = New MinuteTraq.GarnoDor.Controls.Panel
    Me.btnHistoryNext = New Infragistics.Win.Misc.UltraButton
    Me.btnHistoryBack = New Infragistics.Win.Misc.UltraButton
    Me.lblMeetingGroup = New MinuteTraq.GarnoDor.Controls.Label
    Me._frmResolution_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me._frmResolution_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me._frmResolution_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me._frmResolution_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Me.tipMain = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
    Me.timLockInfo = New System.Windows.Forms.Timer(Me.components)
    Me.tmrTitleResize = New System.Windows.Forms.Timer(Me.components)
    Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog
    Me.pnlHeaderFields.SuspendLayout()
    CType(Me.txtFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtProjects, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gridAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.gridResolutionApproval, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtSponsors, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboInitiatorUserID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtShortTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboResolutionCategoryID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtFinImpDescription, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.chkFinImpAffectsBudget, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlFinImpInsert.SuspendLayout()
    Me.pnlBodyHeading.SuspendLayout()
    Me.frmResolution_Fill_Panel.SuspendLayout()
    Me.pnlBody.SuspendLayout()
    Me.pnlBodyBorder.SuspendLayout()
    Me.pnlComments.SuspendLayout()
    Me.pnlCommentsBorder.SuspendLayout()
    Me.pnlCommentsInsert.SuspendLayout()
    Me.pnlDiscussion.SuspendLayout()
    Me.pnlDiscussionBorder.SuspendLayout()
    Me.pnlDiscussionInsert.SuspendLayout()
    Me.pnlFinImpDetails.SuspendLayout()
    CType(Me.gridResolutionBudgetLine, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlFinImp.SuspendLayout()
    Me.pnlRecipientTracking.SuspendLayout()
    CType(Me.gridResolutionRecipient, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlRecipientTrackingInsert.SuspendLayout()
    Me.pnlAttachment.SuspendLayout()
    Me.pnlAttachmentInsert.SuspendLayout()
    Me.pnlResLink.SuspendLayout()
    CType(Me.gridLink, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlResLinkInsert.SuspendLayout()
    Me.pnlResolutionApproval.SuspendLayout()
    Me.pnlResolutionApprovalInsert.SuspendLayout()
    Me.pnlUserFields.SuspendLayout()
    CType(Me.txtUserMultiSelect4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserMultiSelect2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserMultiSelect3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserMultiSelect1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserDept2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserDept1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserUser2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserUser1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserDate2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserDate1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserLookup4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserLookup3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserLookup2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboUserLookup1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserText2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtUserText1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.pnlWarnings.SuspendLayout()
    Me.pnlWarningsShading.SuspendLayout()
    Me.pnlHeaderDock.SuspendLayout()
    Me.pnlRevision.SuspendLayout()
    Me.SuspendLayout()
    '
    'pnlHeaderFields
    '
    Me.pnlHeaderFields.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
    Me.pnlHeaderFields.Controls.Add(Me.picClerkLock)
    Me.pnlHeaderFields.Controls.Add(Me.picConfidential)
    Me.pnlHeaderFields.Controls.Add(Me.txtFunctions)
    Me.pnlHeaderFields.Controls.Add(Me.txtProjects)
    Me.pnlHeaderFields.Controls.Add(Me.picLockInfo)
    Me.pnlHeaderFields.Controls.Add(Me.lblFunctions)
    Me.pnlHeaderFields.Controls.Add(Me.lblProjects)
    Me.pnlHeaderFields.Controls.Add(Me.cmdSetStatus)
    Me.pnlHeaderFields.Controls.Add(Me.lblStatus)
    Me.pnlHeaderFields.Controls.Add(Me.lblSponsors)
    Me.pnlHeaderFields.Controls.Add(Me.txtSponsors)
    Me.pnlHeaderFields.Controls.Add(Me.lblInitiatorUserID)
    Me.pnlHeaderFields.Controls.Add(Me.cboInitiatorUserID)
    Me.pnlHeaderFields.Controls.Add(Me.lblDepartmentID)
    Me.pnlHeaderFields.Controls.Add(Me.cboDepartmentID)
    Me.pnlHeaderFields.Controls.Add(Me.lblResolutionCategoryID)
    Me.pnlHeaderFields.Controls.Add(Me.txtShortTitle)
    Me.pnlHeaderFields.Controls.Add(Me.lblShortTitle)
    Me.pnlHeaderFields.Controls.Add(Me.cboResolutionCategoryID)
    Me.pnlHeaderFields.Controls.Add(Me.cboMeetingID)
    Me.pnlHeaderFields.Controls.Add(Me.lblTargetMeetingID)
    Me.pnlHeaderFields.Controls.Add(Me.cmdClose)
    Me.pnlHeaderFields.Location = New System.Drawing.Point(0, 36)
    Me.pnlHeaderFields.Name = "pnlHeaderFields"
    Me.pnlHeaderFields.Size = New System.Drawing.Size(544, 168)
    Me.pnlHeaderFields.TabIndex = 4
    '
    'picClerkLock
    '
    Me.picClerkLock.BackColor = System.Drawing.Color.Transparent
    Me.picClerkLock.BorderShadowColor = System.Drawing.Color.Empty
    Me.picClerkLock.Image = CType(resources.GetObject("picClerkLock.Image"), Object)
    Me.picClerkLock.Location = New System.Drawing.Point(478, 20)
    Me.picClerkLock.Name = "picClerkLock"
    Me.picClerkLock.Size = New System.Drawing.Size(20, 20)
    Me.picClerkLock.TabIndex = 21
    UltraToolTipInfo1.ToolTipImage = Infragistics.Win.ToolTipImage.Info
    UltraToolTipInfo1.ToolTipText = "This document is confidential and shall only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be viewable to members of the Board and reviewers."
    UltraToolTipInfo1.ToolTipTitle = "Confidential Document"
    Me.tipMain.SetUltraToolTip(Me.picClerkLock, UltraToolTipInfo1)
    Me.picClerkLock.Visible = False
    '
    'picConfidential
    '
    Me.picConfidential.BackColor = System.Drawing.Color.Transparent
    Me.picConfidential.BorderShadowColor = System.Drawing.Color.Empty
    Me.picConfidential.Image = CType(resources.GetObject("picConfidential.Image"), Object)
    Me.picConfidential.Location = New System.Drawing.Point(504, 21)
    Me.picConfidential.Name = "picConfidential"
    Me.picConfidential.Size = New System.Drawing.Size(20, 20)
    Me.picConfidential.TabIndex = 20
    UltraToolTipInfo2.ToolTipImage = Infragistics.Win.ToolTipImage.Info
    UltraToolTipInfo2.ToolTipText = "This document is confidential and shall only" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "be viewable to members of the Board and reviewers."
    UltraToolTipInfo2.ToolTipTitle = "Confidential Document"
    Me.tipMain.SetUltraToolTip(Me.picConfidential, UltraToolTipInfo2)
    Me.picConfidential.Visible = False
    '
    'txtFunctions
    '
    Me.txtFunctions.Location = New System.Drawing.Point(344, 140)
    Me.txtFunctions.Name = "txtFunctions"
    Me.txtFunctions.Size = New System.Drawing.Size(188, 21)
    Me.txtFunctions.TabIndex = 19
    '
    'txtProjects
    '
    Me.txtProjects.Location = New System.Drawing.Point(8, 140)
    Me.txtProjects.Name = "txtProjects"
    Me.txtProjects.Size = New System.Drawing.Size(156, 21)
    Me.txtProjects.TabIndex = 17
    '
    'picLockInfo
    '
    Me.picLockInfo.BackColor = System.Drawing.Color.Transparent
    Me.picLockInfo.BorderShadowColor = System.Drawing.Color.Empty
    Me.picLockInfo.DefaultImage = CType(resources.GetObject("picLockInfo.DefaultImage"), System.Drawing.Image)
    Me.picLockInfo.Location = New System.Drawing.Point(452, 20)
    Me.picLockInfo.Name = "picLockInfo"
    Me.picLockInfo.Size = New System.Drawing.Size(20, 20)
    Me.picLockInfo.TabIndex = 5
    UltraToolTipInfo3.ToolTipImage = Infragistics.Win.ToolTipImage.Warning
    UltraToolTipInfo3.ToolTipText = "This document has been manually locked by a User."
    UltraToolTipInfo3.ToolTipTitle = "Document Locked"
    Me.tipMain.SetUltraToolTip(Me.picLockInfo, UltraToolTipInfo3)
    Me.picLockInfo.Visible = False
    '
    'lblFunctions
    '
    Me.lblFunctions.BackColorInternal = System.Drawing.Color.Transparent
    Me.lblFunctions.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
    Me.lblFunctions.Location = New System.Drawing.Point(344, 128)
    Me.lblFunctions.Name = "lblFunctions"
    Me.lblFunctions.Size = New System.Drawing.Size(184, 12)
    Me.lblFunctions.TabIndex = 18
    Me.lblFunctions.Text = "Functions:"
    '
    'lblProjects
    '
    Me.lblProjects.BackColorInternal = System.Drawing.Color.Transparent
    Me.lblProjects.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
    Me.lblProjects.Location = New System.Drawing.Point(8, 128)
    Me.lblProjects.Name = "lblProjects"
    Me.lblProjects.Size = New System.Drawing.Size(140, 12)
    Me.lblProjects.TabIndex = 16
    Me.lblProjects.Text = "Projects (Optional):"
    '
    'cmdSetStatus
    '
    Me.cmdSetStatus.AcceptsFocus = False
    Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
    Appearance1.TextHAlignAsString = "Left"
    Me.cmdSetStatus.Appearance = Appearance1
    Me.cmdSetStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSetStatus.Location = New System.Drawing.Point(344, 20)
    Me.cmdSetStatus.Name = "cmdSetStatus"
    Me.cmdSetStatus.PopupItemKey = "ResolutionStatus"
    Me.cmdSetStatus.PopupItemProvider = Me.tbForm
    Me.cmdSetStatus.ShowFocusRect = False
    Me.cmdSetStatus.ShowOutline = False
    Me.cmdSetStatus.Size = New System.Drawing.Size(100, 20)
    Me.cmdSetStatus.Style = Infragistics.Win.Misc.SplitButtonDisplayStyle.DropDownButtonOnly
    Me.cmdSetStatus.TabIndex = 4
    Me.cmdSetStatus.Text = "Draft"
    Me.cmdSetStatus.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
    '
    'tbForm
    '
    Me.tbForm.DesignerFlags = 0
    Me.tbForm.DockWithinContainer = Me
    Me.tbForm.DockWithinContainerBaseType = GetType(MinuteTraq.GarnoDor.Controls.Form)
    OptionSet1.AllowAllUp = False
    Me.tbForm.OptionSets.Add(OptionSet1)
    Me.tbForm.ShowFullMenusDelay = 500
    Me.tbForm.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.Office2003
    UltraToolbar2.DockedColumn = 0
    UltraToolbar2.DockedRow = 0
    UltraToolbar2.IsMainMenuBar = True
    UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3})
    UltraToolbar2.Text = "Resolution Menu"
    UltraToolbar1.DockedColumn = 1
    UltraToolbar1.DockedRow = 1
    UltraToolbar1.FloatingSize = New System.Drawing.Size(334, 48)
    ButtonTool4.InstanceProps.IsFirstInGroup = True
    ButtonTool6.InstanceProps.IsFirstInGroup = True
    UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3, PopupMenuTool4, ButtonTool10, ButtonTool4, ButtonTool5, PopupMenuTool7, ButtonTool6, ButtonTool12, StateButtonTool1, StateButtonTool2})
    UltraToolbar1.Text = "Resolution Tools"
    UltraToolbar4.DockedColumn = 0
    UltraToolbar4.DockedRow = 1
    UltraToolbar4.FloatingSize = New System.Drawing.Size(185, 24)
    ButtonTool8.InstanceProps.IsFirstInGroup = True
    PopupMenuTool5.InstanceProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
    UltraToolbar4.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool8, PopupMenuTool5, ButtonTool9})
    UltraToolbar4.Text = "Standard"
    Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar2, UltraToolbar1, UltraToolbar4})

    Call Me.InitializeComponentPart2()
    Call Me.InitializeComponentPart3()
    Call Me.InitializeComponentPart4()
    Call Me.InitializeComponentPart5()
    Call Me.InitializeComponentPart6()
  End Sub
End Class
