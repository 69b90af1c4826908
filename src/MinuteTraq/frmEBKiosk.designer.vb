Partial Class frmEBKiosk
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEBKiosk))
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance23 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance24 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance25 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance26 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance34 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance35 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance37 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance38 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance40 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance41 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance42 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance43 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab3 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab4 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab5 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim UltraTab6 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab()
        Dim ValidationGroup1 As Infragistics.Win.Misc.ValidationGroup = New Infragistics.Win.Misc.ValidationGroup("Login")
        Me.pgeSetup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pgeMainUI_Fill_Panel = New Infragistics.Win.Misc.UltraPanel()
        Me.pnlSetupBack = New Infragistics.Win.Misc.UltraPanel()
        Me.pnlSetup = New System.Windows.Forms.Panel()
        Me.lblSetupMessage = New System.Windows.Forms.Label()
        Me.lblServerDescription = New Infragistics.Win.Misc.UltraLabel()
        Me.lblServer = New Infragistics.Win.Misc.UltraLabel()
        Me.cboServer = New Infragistics.Win.UltraWinEditors.UltraComboEditor()
        Me.pbAccela_ItemSelection = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmdExit = New Infragistics.Win.Misc.UltraButton()
        Me.pgeMeetingSelection = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlMeetings = New Infragistics.Win.Misc.UltraPanel()
        Me.lblMeetingsPlaceHolder_Top = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMeetingsPlaceHolder_Bottom = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLiveMeetings = New Infragistics.Win.Misc.UltraLabel()
        Me.lblUpdComingMeetings = New Infragistics.Win.Misc.UltraLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblAgencyInfo = New System.Windows.Forms.Label()
        Me.lvlVersion_Meetings = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbAgencyLogo_Meeting = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.gridUpcomingLiveMeetings = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.gridUpcomingMeetings = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.UltraPictureBox2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pgeSignup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlKiosk = New Infragistics.Win.Misc.UltraPanel()
        Me.cmdMeetings = New Infragistics.Win.Misc.UltraButton()
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label9 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdNext_Signup = New Infragistics.Win.Misc.UltraButton()
        Me.pnlKioskTop = New System.Windows.Forms.Panel()
        Me.pbNotConnected = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pbConnected = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblSignupMeetingTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblConnected = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbLogo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.pnlKioskCenter = New System.Windows.Forms.Panel()
        Me.lblCommentRequired = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblCommentHint = New System.Windows.Forms.Label()
        Me.lblComments = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblEmail = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblAddress = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEmail = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtComments = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtAddress = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtPhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.txtName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblLoginError = New System.Windows.Forms.Label()
        Me.cmdSignup_NoItems = New Infragistics.Win.Misc.UltraButton()
        Me.pgeItemSelection = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlItemSelection = New Infragistics.Win.Misc.UltraPanel()
        Me.txtSearchItems = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel()
        Me.lblNumItemsSelected = New Infragistics.Win.Misc.UltraLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbItemSelection = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.gridItemSelection = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdClearSelection = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClearFilter = New Infragistics.Win.Misc.UltraButton()
        Me.cmdBack_ItemSelection = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNext_ItemSelection = New Infragistics.Win.Misc.UltraButton()
        Me.pgePositionAndComments = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlPositionAndComments = New Infragistics.Win.Misc.UltraPanel()
        Me.pnlSingleTopicComment = New System.Windows.Forms.Panel()
        Me.lblSingleTopicCommentRequired = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblSingleTopicComment = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSingleTopicComment = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.gridSpeakerPositionAndComments = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.lblPositionAndCommentDescription2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.Label10 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdBack_PositionAndComments = New Infragistics.Win.Misc.UltraButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.pbPositionAndComments = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.cmdSignUp = New Infragistics.Win.Misc.UltraButton()
        Me.pgeSignupMessage = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl()
        Me.pnlSignupMessage = New Infragistics.Win.Misc.UltraPanel()
        Me.pnlSignupMessageCenter = New System.Windows.Forms.Panel()
        Me.lblSignupMessage = New System.Windows.Forms.Label()
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel()
        Me.pbLogo2 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.UltraPictureBox5 = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.tabSpeakerSignupWizard = New Infragistics.Win.UltraWinTabControl.UltraTabControl()
        Me.UltraTabSharedControlsPage3 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage()
        Me.EBRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.Validator = New Infragistics.Win.Misc.UltraValidator(Me.components)
        Me.DMSLocalCopy = New MinuteTraq.DMSLocalCopy()
        Me.DMSLocalCopyBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.pgeSetup.SuspendLayout()
        Me.pgeMainUI_Fill_Panel.ClientArea.SuspendLayout()
        Me.pgeMainUI_Fill_Panel.SuspendLayout()
        Me.pnlSetupBack.ClientArea.SuspendLayout()
        Me.pnlSetupBack.SuspendLayout()
        Me.pnlSetup.SuspendLayout()
        CType(Me.cboServer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeMeetingSelection.SuspendLayout()
        Me.pnlMeetings.ClientArea.SuspendLayout()
        Me.pnlMeetings.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.gridUpcomingLiveMeetings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridUpcomingMeetings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeSignup.SuspendLayout()
        Me.pnlKiosk.ClientArea.SuspendLayout()
        Me.pnlKiosk.SuspendLayout()
        Me.pnlKioskTop.SuspendLayout()
        Me.pnlKioskCenter.SuspendLayout()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtComments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeItemSelection.SuspendLayout()
        Me.pnlItemSelection.ClientArea.SuspendLayout()
        Me.pnlItemSelection.SuspendLayout()
        CType(Me.txtSearchItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.gridItemSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgePositionAndComments.SuspendLayout()
        Me.pnlPositionAndComments.ClientArea.SuspendLayout()
        Me.pnlPositionAndComments.SuspendLayout()
        Me.pnlSingleTopicComment.SuspendLayout()
        CType(Me.txtSingleTopicComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridSpeakerPositionAndComments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pgeSignupMessage.SuspendLayout()
        Me.pnlSignupMessage.ClientArea.SuspendLayout()
        Me.pnlSignupMessage.SuspendLayout()
        Me.pnlSignupMessageCenter.SuspendLayout()
        CType(Me.tabSpeakerSignupWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSpeakerSignupWizard.SuspendLayout()
        CType(Me.Validator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DMSLocalCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DMSLocalCopyBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeSetup
        '
        Me.pgeSetup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pgeSetup.Controls.Add(Me.pgeMainUI_Fill_Panel)
        Me.pgeSetup.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeSetup.Name = "pgeSetup"
        Me.pgeSetup.Size = New System.Drawing.Size(1200, 768)
        '
        'pgeMainUI_Fill_Panel
        '
        Me.pgeMainUI_Fill_Panel.ClientArea.Controls.Add(Me.pnlSetupBack)
        Me.pgeMainUI_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.pgeMainUI_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgeMainUI_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.pgeMainUI_Fill_Panel.Name = "pgeMainUI_Fill_Panel"
        Me.pgeMainUI_Fill_Panel.Size = New System.Drawing.Size(1198, 766)
        Me.pgeMainUI_Fill_Panel.TabIndex = 0
        '
        'pnlSetupBack
        '
        Appearance8.BackColor = System.Drawing.Color.White
        Appearance8.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance8.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.pnlSetupBack.Appearance = Appearance8
        '
        'pnlSetupBack.ClientArea
        '
        Me.pnlSetupBack.ClientArea.Controls.Add(Me.pnlSetup)
        Me.pnlSetupBack.ClientArea.Controls.Add(Me.pbAccela_ItemSelection)
        Me.pnlSetupBack.ClientArea.Controls.Add(Me.cmdExit)
        Me.pnlSetupBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSetupBack.Location = New System.Drawing.Point(0, 0)
        Me.pnlSetupBack.Name = "pnlSetupBack"
        Me.pnlSetupBack.Size = New System.Drawing.Size(1198, 766)
        Me.pnlSetupBack.TabIndex = 0
        '
        'pnlSetup
        '
        Me.pnlSetup.BackColor = System.Drawing.Color.Transparent
        Me.pnlSetup.Controls.Add(Me.lblSetupMessage)
        Me.pnlSetup.Controls.Add(Me.lblServerDescription)
        Me.pnlSetup.Controls.Add(Me.lblServer)
        Me.pnlSetup.Controls.Add(Me.cboServer)
        Me.pnlSetup.Location = New System.Drawing.Point(208, 51)
        Me.pnlSetup.Name = "pnlSetup"
        Me.pnlSetup.Size = New System.Drawing.Size(631, 598)
        Me.pnlSetup.TabIndex = 14
        '
        'lblSetupMessage
        '
        Me.lblSetupMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetupMessage.ForeColor = System.Drawing.Color.Firebrick
        Me.lblSetupMessage.Location = New System.Drawing.Point(3, 240)
        Me.lblSetupMessage.Name = "lblSetupMessage"
        Me.lblSetupMessage.Size = New System.Drawing.Size(625, 66)
        Me.lblSetupMessage.TabIndex = 15
        Me.lblSetupMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblServerDescription
        '
        Appearance9.FontData.Name = "Verdana"
        Appearance9.FontData.SizeInPoints = 10.0!
        Appearance9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance9.TextHAlignAsString = "Center"
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblServerDescription.Appearance = Appearance9
        Me.lblServerDescription.Location = New System.Drawing.Point(3, 265)
        Me.lblServerDescription.Name = "lblServerDescription"
        Me.lblServerDescription.Size = New System.Drawing.Size(621, 41)
        Me.lblServerDescription.TabIndex = 14
        '
        'lblServer
        '
        Appearance10.FontData.Name = "Trebuchet MS"
        Appearance10.FontData.SizeInPoints = 10.0!
        Appearance10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblServer.Appearance = Appearance10
        Me.lblServer.Location = New System.Drawing.Point(27, 176)
        Me.lblServer.Name = "lblServer"
        Me.lblServer.Size = New System.Drawing.Size(246, 16)
        Me.lblServer.TabIndex = 13
        Me.lblServer.Text = "Server:"
        '
        'cboServer
        '
        Appearance11.BackColor = System.Drawing.Color.Transparent
        Appearance11.FontData.SizeInPoints = 10.0!
        Appearance11.ForeColor = System.Drawing.Color.Gray
        Me.cboServer.Appearance = Appearance11
        Me.cboServer.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.SuggestAppend
        Me.cboServer.BackColor = System.Drawing.Color.Transparent
        Me.cboServer.DisplayStyle = Infragistics.Win.EmbeddableElementDisplayStyle.Office2010
        Me.cboServer.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnMouseEnter
        Me.cboServer.Location = New System.Drawing.Point(27, 198)
        Me.cboServer.Name = "cboServer"
        Me.cboServer.NullText = "Select or Enter Server"
        Me.cboServer.Size = New System.Drawing.Size(574, 24)
        Me.cboServer.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboServer.TabIndex = 12
        Me.Validator.GetValidationSettings(Me.cboServer).IsRequired = True
        Me.Validator.GetValidationSettings(Me.cboServer).ValidationGroupKey = "Login"
        Me.Validator.GetValidationSettings(Me.cboServer).ValidationTrigger = Infragistics.Win.Misc.ValidationTrigger.OnPropertyValueChanged
        '
        'pbAccela_ItemSelection
        '
        Me.pbAccela_ItemSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbAccela_ItemSelection.BackColor = System.Drawing.Color.Transparent
        Me.pbAccela_ItemSelection.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbAccela_ItemSelection.Image = CType(resources.GetObject("pbAccela_ItemSelection.Image"), Object)
        Me.pbAccela_ItemSelection.Location = New System.Drawing.Point(4, 665)
        Me.pbAccela_ItemSelection.Name = "pbAccela_ItemSelection"
        Me.pbAccela_ItemSelection.Size = New System.Drawing.Size(226, 86)
        Me.pbAccela_ItemSelection.TabIndex = 6
        '
        'cmdExit
        '
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.Location = New System.Drawing.Point(1069, 721)
        Me.cmdExit.Margin = New System.Windows.Forms.Padding(mCloudRefreshThreshold)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(100, mCloudRefreshThreshold)
        Me.cmdExit.TabIndex = 5
        Me.cmdExit.Text = "Exit"
        '
        'pgeMeetingSelection
        '
        Me.pgeMeetingSelection.Controls.Add(Me.pnlMeetings)
        Me.pgeMeetingSelection.Location = New System.Drawing.Point(0, 0)
        Me.pgeMeetingSelection.Name = "pgeMeetingSelection"
        Me.pgeMeetingSelection.Size = New System.Drawing.Size(1200, 768)
        '
        'pnlMeetings
        '
        Appearance1.BackColor = System.Drawing.Color.White
        Appearance1.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.pnlMeetings.Appearance = Appearance1
        '
        'pnlMeetings.ClientArea
        '
        Me.pnlMeetings.ClientArea.Controls.Add(Me.lblMeetingsPlaceHolder_Top)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.lblMeetingsPlaceHolder_Bottom)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.lblLiveMeetings)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.lblUpdComingMeetings)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.Label11)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.lblAgencyInfo)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.lvlVersion_Meetings)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.Panel3)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.gridUpcomingLiveMeetings)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.gridUpcomingMeetings)
        Me.pnlMeetings.ClientArea.Controls.Add(Me.UltraPictureBox2)
        Me.pnlMeetings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMeetings.Location = New System.Drawing.Point(0, 0)
        Me.pnlMeetings.Name = "pnlMeetings"
        Me.pnlMeetings.Size = New System.Drawing.Size(1200, 768)
        Me.pnlMeetings.TabIndex = 0
        '
        'lblMeetingsPlaceHolder_Top
        '
        Me.lblMeetingsPlaceHolder_Top.Location = New System.Drawing.Point(62, 143)
        Me.lblMeetingsPlaceHolder_Top.Name = "lblMeetingsPlaceHolder_Top"
        Me.lblMeetingsPlaceHolder_Top.Size = New System.Drawing.Size(74, 23)
        Me.lblMeetingsPlaceHolder_Top.TabIndex = 12
        Me.lblMeetingsPlaceHolder_Top.Visible = False
        '
        'lblMeetingsPlaceHolder_Bottom
        '
        Me.lblMeetingsPlaceHolder_Bottom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMeetingsPlaceHolder_Bottom.Location = New System.Drawing.Point(62, 613)
        Me.lblMeetingsPlaceHolder_Bottom.Name = "lblMeetingsPlaceHolder_Bottom"
        Me.lblMeetingsPlaceHolder_Bottom.Size = New System.Drawing.Size(74, 23)
        Me.lblMeetingsPlaceHolder_Bottom.TabIndex = 12
        Me.lblMeetingsPlaceHolder_Bottom.Visible = False
        '
        'lblLiveMeetings
        '
        Appearance2.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance2.FontData.SizeInPoints = 20.0!
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance2.TextHAlignAsString = "Left"
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblLiveMeetings.Appearance = Appearance2
        Me.lblLiveMeetings.Location = New System.Drawing.Point(56, 143)
        Me.lblLiveMeetings.Name = "lblLiveMeetings"
        Me.lblLiveMeetings.Size = New System.Drawing.Size(273, 36)
        Me.lblLiveMeetings.TabIndex = 11
        Me.lblLiveMeetings.Text = "Live Meetings:"
        '
        'lblUpdComingMeetings
        '
        Appearance3.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance3.FontData.SizeInPoints = 20.0!
        Appearance3.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance3.TextHAlignAsString = "Left"
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblUpdComingMeetings.Appearance = Appearance3
        Me.lblUpdComingMeetings.Location = New System.Drawing.Point(56, 386)
        Me.lblUpdComingMeetings.Name = "lblUpdComingMeetings"
        Me.lblUpdComingMeetings.Size = New System.Drawing.Size(273, 36)
        Me.lblUpdComingMeetings.TabIndex = 11
        Me.lblUpdComingMeetings.Text = "Upcoming Meetings:"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label11.Location = New System.Drawing.Point(24, 666)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 15)
        Me.Label11.TabIndex = mLiveRefreshThreshold
        Me.Label11.Text = "Powered by"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAgencyInfo
        '
        Me.lblAgencyInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAgencyInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblAgencyInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgencyInfo.Location = New System.Drawing.Point(264, 647)
        Me.lblAgencyInfo.Name = "lblAgencyInfo"
        Me.lblAgencyInfo.Size = New System.Drawing.Size(740, 105)
        Me.lblAgencyInfo.TabIndex = 9
        Me.lblAgencyInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lvlVersion_Meetings
        '
        Me.lvlVersion_Meetings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lvlVersion_Meetings.AutoSize = True
        Me.lvlVersion_Meetings.BackColor = System.Drawing.Color.Transparent
        Me.lvlVersion_Meetings.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lvlVersion_Meetings.Location = New System.Drawing.Point(26, 737)
        Me.lvlVersion_Meetings.Name = "lvlVersion_Meetings"
        Me.lvlVersion_Meetings.Size = New System.Drawing.Size(49, 15)
        Me.lvlVersion_Meetings.TabIndex = 9
        Me.lvlVersion_Meetings.Text = "v7.0.0.0"
        Me.lvlVersion_Meetings.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.pbAgencyLogo_Meeting)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1200, 137)
        Me.Panel3.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance4.FontData.Name = "Microsoft Sans Serif"
        Appearance4.FontData.SizeInPoints = 50.0!
        Appearance4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance4.TextHAlignAsString = "Center"
        Me.Label4.Appearance = Appearance4
        Me.Label4.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(206, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(798, 92)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Speaker Sign Up"
        '
        'pbAgencyLogo_Meeting
        '
        Me.pbAgencyLogo_Meeting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance5.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.pbAgencyLogo_Meeting.Appearance = Appearance5
        Me.pbAgencyLogo_Meeting.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbAgencyLogo_Meeting.Image = CType(resources.GetObject("pbAgencyLogo_Meeting.Image"), Object)
        Me.pbAgencyLogo_Meeting.Location = New System.Drawing.Point(12, 12)
        Me.pbAgencyLogo_Meeting.Name = "pbAgencyLogo_Meeting"
        Me.pbAgencyLogo_Meeting.Size = New System.Drawing.Size(186, 122)
        Me.pbAgencyLogo_Meeting.TabIndex = 0
        '
        'gridUpcomingLiveMeetings
        '
        Me.gridUpcomingLiveMeetings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridUpcomingLiveMeetings.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.gridUpcomingLiveMeetings.DisplayLayout.MaxColScrollRegions = 1
        Me.gridUpcomingLiveMeetings.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.FixedRowIndicator = Infragistics.Win.UltraWinGrid.FixedRowIndicator.None
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.TipStyleCell = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.TipStyleHeader = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.TipStyleRowConnector = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingLiveMeetings.DisplayLayout.Override.TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingLiveMeetings.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUpcomingLiveMeetings.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUpcomingLiveMeetings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridUpcomingLiveMeetings.Location = New System.Drawing.Point(62, 185)
        Me.gridUpcomingLiveMeetings.Name = "gridUpcomingLiveMeetings"
        Me.gridUpcomingLiveMeetings.Size = New System.Drawing.Size(1082, 195)
        Me.gridUpcomingLiveMeetings.TabIndex = 7
        Me.gridUpcomingLiveMeetings.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'gridUpcomingMeetings
        '
        Me.gridUpcomingMeetings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridUpcomingMeetings.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.gridUpcomingMeetings.DisplayLayout.MaxColScrollRegions = 1
        Me.gridUpcomingMeetings.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpcomingMeetings.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridUpcomingMeetings.DisplayLayout.Override.FixedRowIndicator = Infragistics.Win.UltraWinGrid.FixedRowIndicator.None
        Me.gridUpcomingMeetings.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridUpcomingMeetings.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpcomingMeetings.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridUpcomingMeetings.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridUpcomingMeetings.DisplayLayout.Override.TipStyleCell = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingMeetings.DisplayLayout.Override.TipStyleHeader = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingMeetings.DisplayLayout.Override.TipStyleRowConnector = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingMeetings.DisplayLayout.Override.TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridUpcomingMeetings.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridUpcomingMeetings.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridUpcomingMeetings.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridUpcomingMeetings.Location = New System.Drawing.Point(62, 428)
        Me.gridUpcomingMeetings.Name = "gridUpcomingMeetings"
        Me.gridUpcomingMeetings.Size = New System.Drawing.Size(1082, 208)
        Me.gridUpcomingMeetings.TabIndex = 7
        Me.gridUpcomingMeetings.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'UltraPictureBox2
        '
        Me.UltraPictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraPictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.UltraPictureBox2.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox2.Image = CType(resources.GetObject("UltraPictureBox2.Image"), Object)
        Me.UltraPictureBox2.Location = New System.Drawing.Point(5, 666)
        Me.UltraPictureBox2.Name = "UltraPictureBox2"
        Me.UltraPictureBox2.Size = New System.Drawing.Size(226, 86)
        Me.UltraPictureBox2.TabIndex = 6
        '
        'pgeSignup
        '
        Me.pgeSignup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pgeSignup.Controls.Add(Me.pnlKiosk)
        Me.pgeSignup.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeSignup.Name = "pgeSignup"
        Me.pgeSignup.Size = New System.Drawing.Size(1200, 768)
        '
        'pnlKiosk
        '
        Appearance6.BackColor = System.Drawing.Color.White
        Appearance6.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance6.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Appearance6.ImageBackgroundStyle = Infragistics.Win.ImageBackgroundStyle.Stretched
        Me.pnlKiosk.Appearance = Appearance6
        '
        'pnlKiosk.ClientArea
        '
        Me.pnlKiosk.ClientArea.Controls.Add(Me.cmdMeetings)
        Me.pnlKiosk.ClientArea.Controls.Add(Me.Label3)
        Me.pnlKiosk.ClientArea.Controls.Add(Me.Label9)
        Me.pnlKiosk.ClientArea.Controls.Add(Me.cmdNext_Signup)
        Me.pnlKiosk.ClientArea.Controls.Add(Me.pnlKioskTop)
        Me.pnlKiosk.ClientArea.Controls.Add(Me.pnlKioskCenter)
        Me.pnlKiosk.ClientArea.Controls.Add(Me.cmdSignup_NoItems)
        Me.pnlKiosk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlKiosk.Location = New System.Drawing.Point(0, 0)
        Me.pnlKiosk.Name = "pnlKiosk"
        Me.pnlKiosk.Size = New System.Drawing.Size(1198, 766)
        Me.pnlKiosk.TabIndex = 0
        '
        'cmdMeetings
        '
        Me.cmdMeetings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance7.FontData.SizeInPoints = 25.0!
        Appearance7.Image = My.Resources.Resources.List
        Appearance7.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance7.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdMeetings.Appearance = Appearance7
        Me.cmdMeetings.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdMeetings.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMeetings.ImageSize = New System.Drawing.Size(64, 58)
        Me.cmdMeetings.Location = New System.Drawing.Point(49, 665)
        Me.cmdMeetings.Name = "cmdMeetings"
        Me.cmdMeetings.ShowFocusRect = False
        Me.cmdMeetings.Size = New System.Drawing.Size(220, 84)
        Me.cmdMeetings.TabIndex = 4
        Me.cmdMeetings.Text = "Meetings"
        Me.cmdMeetings.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance12.FontData.Name = "Microsoft Sans Serif"
        Appearance12.FontData.SizeInPoints = 18.0!
        Appearance12.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label3.Appearance = Appearance12
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(120, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1067, 34)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "You can press Enter or Tab to move to the next field."
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance13.FontData.Name = "Microsoft Sans Serif"
        Appearance13.FontData.SizeInPoints = 18.0!
        Appearance13.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label9.Appearance = Appearance13
        Me.Label9.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(120, 143)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(1067, 35)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "To speak at this meeting, please fill out your name, phone number, and address."
        '
        'cmdNext_Signup
        '
        Me.cmdNext_Signup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance14.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance14.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdNext_Signup.Appearance = Appearance14
        Me.cmdNext_Signup.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdNext_Signup.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext_Signup.ImageSize = New System.Drawing.Size(64, 58)
        Me.cmdNext_Signup.Location = New System.Drawing.Point(970, 664)
        Me.cmdNext_Signup.Name = "cmdNext_Signup"
        Me.cmdNext_Signup.ShowFocusRect = False
        Me.cmdNext_Signup.Size = New System.Drawing.Size(175, 84)
        Me.cmdNext_Signup.TabIndex = 6
        Me.cmdNext_Signup.Text = "Next"
        Me.cmdNext_Signup.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pnlKioskTop
        '
        Me.pnlKioskTop.Controls.Add(Me.pbNotConnected)
        Me.pnlKioskTop.Controls.Add(Me.pbConnected)
        Me.pnlKioskTop.Controls.Add(Me.lblSignupMeetingTitle)
        Me.pnlKioskTop.Controls.Add(Me.lblConnected)
        Me.pnlKioskTop.Controls.Add(Me.pbLogo)
        Me.pnlKioskTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlKioskTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlKioskTop.Name = "pnlKioskTop"
        Me.pnlKioskTop.Size = New System.Drawing.Size(1198, 137)
        Me.pnlKioskTop.TabIndex = 0
        '
        'pbNotConnected
        '
        Me.pbNotConnected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbNotConnected.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbNotConnected.Image = CType(resources.GetObject("pbNotConnected.Image"), Object)
        Me.pbNotConnected.Location = New System.Drawing.Point(1158, -1)
        Me.pbNotConnected.Name = "pbNotConnected"
        Me.pbNotConnected.Size = New System.Drawing.Size(41, 32)
        Me.pbNotConnected.TabIndex = 3
        '
        'pbConnected
        '
        Me.pbConnected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbConnected.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbConnected.Image = CType(resources.GetObject("pbConnected.Image"), Object)
        Me.pbConnected.Location = New System.Drawing.Point(1158, -1)
        Me.pbConnected.Name = "pbConnected"
        Me.pbConnected.Size = New System.Drawing.Size(41, 32)
        Me.pbConnected.TabIndex = 104
        '
        'lblSignupMeetingTitle
        '
        Me.lblSignupMeetingTitle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance15.FontData.Name = "Microsoft Sans Serif"
        Appearance15.FontData.SizeInPoints = 30.0!
        Appearance15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance15.TextHAlignAsString = "Center"
        Me.lblSignupMeetingTitle.Appearance = Appearance15
        Me.lblSignupMeetingTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSignupMeetingTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignupMeetingTitle.Location = New System.Drawing.Point(206, 35)
        Me.lblSignupMeetingTitle.Name = "lblSignupMeetingTitle"
        Me.lblSignupMeetingTitle.Size = New System.Drawing.Size(981, 99)
        Me.lblSignupMeetingTitle.TabIndex = 1
        '
        'lblConnected
        '
        Me.lblConnected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance16.FontData.Name = "Microsoft Sans Serif"
        Appearance16.FontData.SizeInPoints = 14.0!
        Appearance16.ForeColor = System.Drawing.Color.LightSlateGray
        Appearance16.TextHAlignAsString = "Right"
        Me.lblConnected.Appearance = Appearance16
        Me.lblConnected.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblConnected.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnected.Location = New System.Drawing.Point(884, 2)
        Me.lblConnected.Name = "lblConnected"
        Me.lblConnected.Size = New System.Drawing.Size(268, 27)
        Me.lblConnected.TabIndex = 2
        Me.lblConnected.Text = "Live"
        '
        'pbLogo
        '
        Me.pbLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance27.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.pbLogo.Appearance = Appearance27
        Me.pbLogo.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbLogo.Image = CType(resources.GetObject("pbLogo.Image"), Object)
        Me.pbLogo.Location = New System.Drawing.Point(12, 12)
        Me.pbLogo.Name = "pbLogo"
        Me.pbLogo.Size = New System.Drawing.Size(186, 122)
        Me.pbLogo.TabIndex = 0
        '
        'pnlKioskCenter
        '
        Me.pnlKioskCenter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlKioskCenter.BackColor = System.Drawing.Color.Transparent
        Me.pnlKioskCenter.Controls.Add(Me.lblCommentRequired)
        Me.pnlKioskCenter.Controls.Add(Me.Label6)
        Me.pnlKioskCenter.Controls.Add(Me.lblCommentHint)
        Me.pnlKioskCenter.Controls.Add(Me.lblComments)
        Me.pnlKioskCenter.Controls.Add(Me.lblEmail)
        Me.pnlKioskCenter.Controls.Add(Me.lblAddress)
        Me.pnlKioskCenter.Controls.Add(Me.lblPhone)
        Me.pnlKioskCenter.Controls.Add(Me.lblName)
        Me.pnlKioskCenter.Controls.Add(Me.txtEmail)
        Me.pnlKioskCenter.Controls.Add(Me.txtComments)
        Me.pnlKioskCenter.Controls.Add(Me.txtAddress)
        Me.pnlKioskCenter.Controls.Add(Me.txtPhone)
        Me.pnlKioskCenter.Controls.Add(Me.txtName)
        Me.pnlKioskCenter.Controls.Add(Me.lblLoginError)
        Me.pnlKioskCenter.Location = New System.Drawing.Point(0, 252)
        Me.pnlKioskCenter.Name = "pnlKioskCenter"
        Me.pnlKioskCenter.Size = New System.Drawing.Size(1198, 347)
        Me.pnlKioskCenter.TabIndex = 3
        '
        'lblCommentRequired
        '
        Me.lblCommentRequired.AutoSize = True
        Me.lblCommentRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentRequired.ForeColor = System.Drawing.Color.Red
        Me.lblCommentRequired.Location = New System.Drawing.Point(215, 252)
        Me.lblCommentRequired.Name = "lblCommentRequired"
        Me.lblCommentRequired.Size = New System.Drawing.Size(49, 13)
        Me.lblCommentRequired.TabIndex = mLiveRefreshThreshold
        Me.lblCommentRequired.Text = "*required"
        Me.lblCommentRequired.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(215, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "*required"
        '
        'lblCommentHint
        '
        Me.lblCommentHint.AutoSize = True
        Me.lblCommentHint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCommentHint.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblCommentHint.Location = New System.Drawing.Point(117, 315)
        Me.lblCommentHint.Name = "lblCommentHint"
        Me.lblCommentHint.Size = New System.Drawing.Size(394, 13)
        Me.lblCommentHint.TabIndex = 12
        Me.lblCommentHint.Text = "If there is a topic on the Agenda that you wish to speak on, please mention it he" & _
            "re."
        Me.lblCommentHint.Visible = False
        '
        'lblComments
        '
        Appearance17.FontData.Name = "Trebuchet MS"
        Appearance17.FontData.SizeInPoints = 14.0!
        Appearance17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblComments.Appearance = Appearance17
        Me.lblComments.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblComments.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblComments.Location = New System.Drawing.Point(116, 244)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(102, 26)
        Me.lblComments.TabIndex = 9
        Me.lblComments.Text = "Comments"
        Me.lblComments.Visible = False
        '
        'lblEmail
        '
        Me.lblEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance18.FontData.Name = "Trebuchet MS"
        Appearance18.FontData.SizeInPoints = 14.0!
        Appearance18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEmail.Appearance = Appearance18
        Me.lblEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmail.Location = New System.Drawing.Point(116, 90)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(478, 23)
        Me.lblEmail.TabIndex = 3
        Me.lblEmail.Text = "Email"
        '
        'lblAddress
        '
        Appearance19.FontData.Name = "Trebuchet MS"
        Appearance19.FontData.SizeInPoints = 14.0!
        Appearance19.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblAddress.Appearance = Appearance19
        Me.lblAddress.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddress.Location = New System.Drawing.Point(116, 167)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(253, 23)
        Me.lblAddress.TabIndex = 7
        Me.lblAddress.Text = "Address"
        '
        'lblPhone
        '
        Me.lblPhone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance20.FontData.Name = "Trebuchet MS"
        Appearance20.FontData.SizeInPoints = 14.0!
        Appearance20.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblPhone.Appearance = Appearance20
        Me.lblPhone.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPhone.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhone.Location = New System.Drawing.Point(600, 90)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(464, 23)
        Me.lblPhone.TabIndex = 5
        Me.lblPhone.Text = "Phone #"
        '
        'lblName
        '
        Appearance21.FontData.Name = "Trebuchet MS"
        Appearance21.FontData.SizeInPoints = 14.0!
        Appearance21.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblName.Appearance = Appearance21
        Me.lblName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(116, 12)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(102, 23)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Your Name"
        '
        'txtEmail
        '
        Me.txtEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmail.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(119, 119)
        Me.txtEmail.MaxLength = 150
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(475, 34)
        Me.txtEmail.TabIndex = 4
        '
        'txtComments
        '
        Me.txtComments.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComments.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComments.Location = New System.Drawing.Point(119, 276)
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(946, 34)
        Me.txtComments.TabIndex = 11
        Me.txtComments.Visible = False
        '
        'txtAddress
        '
        Me.txtAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAddress.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(119, 196)
        Me.txtAddress.MaxLength = 200
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(946, 34)
        Me.txtAddress.TabIndex = 8
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPhone.Location = New System.Drawing.Point(600, 119)
        Me.txtPhone.MaxLength = 25
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(464, 34)
        Me.txtPhone.TabIndex = 6
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(119, 41)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.RequiredField = True
        Me.txtName.Size = New System.Drawing.Size(946, 34)
        Me.txtName.TabIndex = 2
        '
        'lblLoginError
        '
        Me.lblLoginError.AutoSize = True
        Me.lblLoginError.BackColor = System.Drawing.Color.Gray
        Me.lblLoginError.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoginError.ForeColor = System.Drawing.Color.Firebrick
        Me.lblLoginError.Location = New System.Drawing.Point(645, 546)
        Me.lblLoginError.Name = "lblLoginError"
        Me.lblLoginError.Size = New System.Drawing.Size(0, 20)
        Me.lblLoginError.TabIndex = 99
        Me.lblLoginError.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdSignup_NoItems
        '
        Me.cmdSignup_NoItems.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance22.FontData.SizeInPoints = 25.0!
        Appearance22.Image = My.Resources.Resources.SignUp
        Appearance22.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdSignup_NoItems.Appearance = Appearance22
        Me.cmdSignup_NoItems.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdSignup_NoItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSignup_NoItems.ImageSize = New System.Drawing.Size(64, 64)
        Me.cmdSignup_NoItems.Location = New System.Drawing.Point(933, 664)
        Me.cmdSignup_NoItems.Name = "cmdSignup_NoItems"
        Me.cmdSignup_NoItems.Size = New System.Drawing.Size(212, 84)
        Me.cmdSignup_NoItems.TabIndex = 5
        Me.cmdSignup_NoItems.Text = "Sign Up"
        Me.cmdSignup_NoItems.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        Me.cmdSignup_NoItems.Visible = False
        '
        'pgeItemSelection
        '
        Me.pgeItemSelection.Controls.Add(Me.pnlItemSelection)
        Me.pgeItemSelection.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeItemSelection.Name = "pgeItemSelection"
        Me.pgeItemSelection.Size = New System.Drawing.Size(1200, 768)
        '
        'pnlItemSelection
        '
        Appearance23.BackColor = System.Drawing.Color.White
        Appearance23.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance23.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.pnlItemSelection.Appearance = Appearance23
        '
        'pnlItemSelection.ClientArea
        '
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.txtSearchItems)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.UltraLabel1)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.lblNumItemsSelected)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.Panel1)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.gridItemSelection)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.Label2)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.cmdClearSelection)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.cmdClearFilter)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.cmdBack_ItemSelection)
        Me.pnlItemSelection.ClientArea.Controls.Add(Me.cmdNext_ItemSelection)
        Me.pnlItemSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlItemSelection.Location = New System.Drawing.Point(0, 0)
        Me.pnlItemSelection.Name = "pnlItemSelection"
        Me.pnlItemSelection.Size = New System.Drawing.Size(1200, 768)
        Me.pnlItemSelection.TabIndex = 0
        '
        'txtSearchItems
        '
        Me.txtSearchItems.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearchItems.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtSearchItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearchItems.Location = New System.Drawing.Point(206, 193)
        Me.txtSearchItems.Name = "txtSearchItems"
        Me.txtSearchItems.Size = New System.Drawing.Size(745, 41)
        Me.txtSearchItems.TabIndex = 3
        '
        'UltraLabel1
        '
        Appearance24.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance24.FontData.SizeInPoints = 20.0!
        Appearance24.ImageHAlign = Infragistics.Win.HAlign.Right
        Appearance24.TextHAlignAsString = "Left"
        Appearance24.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance24
        Me.UltraLabel1.Location = New System.Drawing.Point(49, 196)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(160, 36)
        Me.UltraLabel1.TabIndex = 2
        Me.UltraLabel1.Text = "Topics filter:"
        '
        'lblNumItemsSelected
        '
        Me.lblNumItemsSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance25.BackColorAlpha = Infragistics.Win.Alpha.Transparent
        Appearance25.FontData.SizeInPoints = 20.0!
        Appearance25.TextHAlignAsString = "Left"
        Appearance25.TextVAlignAsString = "Middle"
        Me.lblNumItemsSelected.Appearance = Appearance25
        Me.lblNumItemsSelected.Location = New System.Drawing.Point(683, 665)
        Me.lblNumItemsSelected.Name = "lblNumItemsSelected"
        Me.lblNumItemsSelected.Size = New System.Drawing.Size(282, 36)
        Me.lblNumItemsSelected.TabIndex = 7
        Me.lblNumItemsSelected.Text = "Topics selected: 0"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.pbItemSelection)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1200, 137)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance26.FontData.Name = "Microsoft Sans Serif"
        Appearance26.FontData.SizeInPoints = 50.0!
        Appearance26.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance26.TextHAlignAsString = "Center"
        Me.Label1.Appearance = Appearance26
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(206, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(815, 90)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select topics to speak on"
        '
        'pbItemSelection
        '
        Me.pbItemSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance28.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.pbItemSelection.Appearance = Appearance28
        Me.pbItemSelection.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbItemSelection.Image = CType(resources.GetObject("pbItemSelection.Image"), Object)
        Me.pbItemSelection.Location = New System.Drawing.Point(12, 12)
        Me.pbItemSelection.Name = "pbItemSelection"
        Me.pbItemSelection.Size = New System.Drawing.Size(186, 122)
        Me.pbItemSelection.TabIndex = 0
        '
        'gridItemSelection
        '
        Me.gridItemSelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridItemSelection.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.gridItemSelection.DisplayLayout.MaxColScrollRegions = 1
        Me.gridItemSelection.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridItemSelection.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridItemSelection.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridItemSelection.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridItemSelection.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridItemSelection.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridItemSelection.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridItemSelection.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridItemSelection.DisplayLayout.Override.FixedRowIndicator = Infragistics.Win.UltraWinGrid.FixedRowIndicator.None
        Me.gridItemSelection.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridItemSelection.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridItemSelection.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridItemSelection.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridItemSelection.DisplayLayout.Override.TipStyleCell = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridItemSelection.DisplayLayout.Override.TipStyleHeader = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridItemSelection.DisplayLayout.Override.TipStyleRowConnector = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridItemSelection.DisplayLayout.Override.TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridItemSelection.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridItemSelection.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridItemSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridItemSelection.Location = New System.Drawing.Point(49, 249)
        Me.gridItemSelection.Name = "gridItemSelection"
        Me.gridItemSelection.Size = New System.Drawing.Size(1097, 397)
        Me.gridItemSelection.TabIndex = 5
        Me.gridItemSelection.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance29.FontData.Name = "Microsoft Sans Serif"
        Appearance29.FontData.SizeInPoints = 18.0!
        Appearance29.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label2.Appearance = Appearance29
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(49, 143)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1097, 40)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Next, you will be able to optionally state your position and make comments on the" & _
            " selected items"
        '
        'cmdClearSelection
        '
        Me.cmdClearSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance30.FontData.SizeInPoints = 25.0!
        Appearance30.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance30.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdClearSelection.Appearance = Appearance30
        Me.cmdClearSelection.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdClearSelection.Enabled = False
        Me.cmdClearSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearSelection.ImageSize = New System.Drawing.Size(64, 64)
        Me.cmdClearSelection.Location = New System.Drawing.Point(683, 708)
        Me.cmdClearSelection.Name = "cmdClearSelection"
        Me.cmdClearSelection.ShowFocusRect = False
        Me.cmdClearSelection.Size = New System.Drawing.Size(259, 41)
        Me.cmdClearSelection.TabIndex = 8
        Me.cmdClearSelection.Text = "Clear Selection"
        Me.cmdClearSelection.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdClearFilter
        '
        Me.cmdClearFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance31.FontData.SizeInPoints = 25.0!
        Appearance31.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance31.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdClearFilter.Appearance = Appearance31
        Me.cmdClearFilter.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdClearFilter.Enabled = False
        Me.cmdClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClearFilter.ImageSize = New System.Drawing.Size(64, 64)
        Me.cmdClearFilter.Location = New System.Drawing.Point(957, 193)
        Me.cmdClearFilter.Name = "cmdClearFilter"
        Me.cmdClearFilter.ShowFocusRect = False
        Me.cmdClearFilter.Size = New System.Drawing.Size(189, 41)
        Me.cmdClearFilter.TabIndex = 4
        Me.cmdClearFilter.Text = "Clear Filter"
        Me.cmdClearFilter.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdBack_ItemSelection
        '
        Me.cmdBack_ItemSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance32.FontData.SizeInPoints = 25.0!
        Appearance32.Image = CType(resources.GetObject("Appearance40.Image"), Object)
        Appearance32.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance32.ImageVAlign = Infragistics.Win.VAlign.Middle
        Me.cmdBack_ItemSelection.Appearance = Appearance32
        Me.cmdBack_ItemSelection.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdBack_ItemSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack_ItemSelection.ImageSize = New System.Drawing.Size(64, 58)
        Me.cmdBack_ItemSelection.Location = New System.Drawing.Point(49, 665)
        Me.cmdBack_ItemSelection.Name = "cmdBack_ItemSelection"
        Me.cmdBack_ItemSelection.ShowFocusRect = False
        Me.cmdBack_ItemSelection.Size = New System.Drawing.Size(167, 84)
        Me.cmdBack_ItemSelection.TabIndex = 6
        Me.cmdBack_ItemSelection.Text = "Back"
        Me.cmdBack_ItemSelection.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'cmdNext_ItemSelection
        '
        Me.cmdNext_ItemSelection.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance33.FontData.SizeInPoints = 25.0!
        Appearance33.Image = CType(resources.GetObject("Appearance37.Image"), Object)
        Appearance33.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdNext_ItemSelection.Appearance = Appearance33
        Me.cmdNext_ItemSelection.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdNext_ItemSelection.Enabled = False
        Me.cmdNext_ItemSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext_ItemSelection.ImageSize = New System.Drawing.Size(64, 58)
        Me.cmdNext_ItemSelection.Location = New System.Drawing.Point(971, 665)
        Me.cmdNext_ItemSelection.Name = "cmdNext_ItemSelection"
        Me.cmdNext_ItemSelection.ShowFocusRect = False
        Me.cmdNext_ItemSelection.Size = New System.Drawing.Size(175, 84)
        Me.cmdNext_ItemSelection.TabIndex = 9
        Me.cmdNext_ItemSelection.Text = "Next"
        Me.cmdNext_ItemSelection.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pgePositionAndComments
        '
        Me.pgePositionAndComments.Controls.Add(Me.pnlPositionAndComments)
        Me.pgePositionAndComments.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgePositionAndComments.Name = "pgePositionAndComments"
        Me.pgePositionAndComments.Size = New System.Drawing.Size(1200, 768)
        '
        'pnlPositionAndComments
        '
        Appearance34.BackColor = System.Drawing.Color.White
        Appearance34.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance34.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.pnlPositionAndComments.Appearance = Appearance34
        '
        'pnlPositionAndComments.ClientArea
        '
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.pnlSingleTopicComment)
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.gridSpeakerPositionAndComments)
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.lblPositionAndCommentDescription2)
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.Label10)
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.cmdBack_PositionAndComments)
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.Panel2)
        Me.pnlPositionAndComments.ClientArea.Controls.Add(Me.cmdSignUp)
        Me.pnlPositionAndComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPositionAndComments.Location = New System.Drawing.Point(0, 0)
        Me.pnlPositionAndComments.Name = "pnlPositionAndComments"
        Me.pnlPositionAndComments.Size = New System.Drawing.Size(1200, 768)
        Me.pnlPositionAndComments.TabIndex = 0
        '
        'pnlSingleTopicComment
        '
        Me.pnlSingleTopicComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSingleTopicComment.BackColor = System.Drawing.Color.Transparent
        Me.pnlSingleTopicComment.Controls.Add(Me.lblSingleTopicCommentRequired)
        Me.pnlSingleTopicComment.Controls.Add(Me.Label14)
        Me.pnlSingleTopicComment.Controls.Add(Me.lblSingleTopicComment)
        Me.pnlSingleTopicComment.Controls.Add(Me.txtSingleTopicComment)
        Me.pnlSingleTopicComment.Controls.Add(Me.Label19)
        Me.pnlSingleTopicComment.Location = New System.Drawing.Point(0, 216)
        Me.pnlSingleTopicComment.Name = "pnlSingleTopicComment"
        Me.pnlSingleTopicComment.Size = New System.Drawing.Size(1198, 364)
        Me.pnlSingleTopicComment.TabIndex = 3
        Me.pnlSingleTopicComment.Visible = False
        '
        'lblSingleTopicCommentRequired
        '
        Me.lblSingleTopicCommentRequired.AutoSize = True
        Me.lblSingleTopicCommentRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSingleTopicCommentRequired.ForeColor = System.Drawing.Color.Red
        Me.lblSingleTopicCommentRequired.Location = New System.Drawing.Point(147, 11)
        Me.lblSingleTopicCommentRequired.Name = "lblSingleTopicCommentRequired"
        Me.lblSingleTopicCommentRequired.Size = New System.Drawing.Size(49, 13)
        Me.lblSingleTopicCommentRequired.TabIndex = 1
        Me.lblSingleTopicCommentRequired.Text = "*required"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(49, 74)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(394, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "If there is a topic on the Agenda that you wish to speak on, please mention it he" & _
            "re."
        '
        'lblSingleTopicComment
        '
        Appearance35.FontData.Name = "Trebuchet MS"
        Appearance35.FontData.SizeInPoints = 14.0!
        Appearance35.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSingleTopicComment.Appearance = Appearance35
        Me.lblSingleTopicComment.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSingleTopicComment.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSingleTopicComment.Location = New System.Drawing.Point(48, 3)
        Me.lblSingleTopicComment.Name = "lblSingleTopicComment"
        Me.lblSingleTopicComment.Size = New System.Drawing.Size(102, 26)
        Me.lblSingleTopicComment.TabIndex = 0
        Me.lblSingleTopicComment.Text = "Comments"
        '
        'txtSingleTopicComment
        '
        Me.txtSingleTopicComment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSingleTopicComment.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtSingleTopicComment.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSingleTopicComment.Location = New System.Drawing.Point(51, 35)
        Me.txtSingleTopicComment.Name = "txtSingleTopicComment"
        Me.txtSingleTopicComment.Size = New System.Drawing.Size(1094, 34)
        Me.txtSingleTopicComment.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Gray
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Firebrick
        Me.Label19.Location = New System.Drawing.Point(645, 546)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 20)
        Me.Label19.TabIndex = 99
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'gridSpeakerPositionAndComments
        '
        Me.gridSpeakerPositionAndComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridSpeakerPositionAndComments.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ExtendLastColumn
        Me.gridSpeakerPositionAndComments.DisplayLayout.MaxColScrollRegions = 1
        Me.gridSpeakerPositionAndComments.DisplayLayout.MaxRowScrollRegions = 1
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowColMoving = Infragistics.Win.UltraWinGrid.AllowColMoving.NotAllowed
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowColSizing = Infragistics.Win.UltraWinGrid.AllowColSizing.None
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowColSwapping = Infragistics.Win.UltraWinGrid.AllowColSwapping.NotAllowed
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowRowFiltering = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.FixedRowIndicator = Infragistics.Win.UltraWinGrid.FixedRowIndicator.None
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.SelectTypeCell = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.TipStyleCell = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.TipStyleHeader = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.TipStyleRowConnector = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridSpeakerPositionAndComments.DisplayLayout.Override.TipStyleScroll = Infragistics.Win.UltraWinGrid.TipStyle.Hide
        Me.gridSpeakerPositionAndComments.DisplayLayout.ScrollStyle = Infragistics.Win.UltraWinGrid.ScrollStyle.Immediate
        Me.gridSpeakerPositionAndComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridSpeakerPositionAndComments.Location = New System.Drawing.Point(49, 216)
        Me.gridSpeakerPositionAndComments.Name = "gridSpeakerPositionAndComments"
        Me.gridSpeakerPositionAndComments.Size = New System.Drawing.Size(1097, 430)
        Me.gridSpeakerPositionAndComments.TabIndex = 4
        Me.gridSpeakerPositionAndComments.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lblPositionAndCommentDescription2
        '
        Me.lblPositionAndCommentDescription2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance36.FontData.ItalicAsString = "True"
        Appearance36.FontData.Name = "Microsoft Sans Serif"
        Appearance36.FontData.SizeInPoints = 14.0!
        Appearance36.ForeColor = System.Drawing.Color.LightSlateGray
        Me.lblPositionAndCommentDescription2.Appearance = Appearance36
        Me.lblPositionAndCommentDescription2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPositionAndCommentDescription2.Font = New System.Drawing.Font("Trebuchet MS", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPositionAndCommentDescription2.Location = New System.Drawing.Point(28, 181)
        Me.lblPositionAndCommentDescription2.Name = "lblPositionAndCommentDescription2"
        Me.lblPositionAndCommentDescription2.Size = New System.Drawing.Size(1157, 29)
        Me.lblPositionAndCommentDescription2.TabIndex = 2
        Me.lblPositionAndCommentDescription2.Text = "* Indicating a position and making comments is optional"
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance37.FontData.Name = "Microsoft Sans Serif"
        Appearance37.FontData.SizeInPoints = 18.0!
        Appearance37.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label10.Appearance = Appearance37
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Trebuchet MS", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(28, 140)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1160, 45)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Here you can select a position on an item indicating whether you are for or again" & _
            "st it and make comments"
        '
        'cmdBack_PositionAndComments
        '
        Me.cmdBack_PositionAndComments.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Appearance38.FontData.SizeInPoints = 25.0!
        Appearance38.Image = CType(resources.GetObject("Appearance33.Image"), Object)
        Appearance38.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.cmdBack_PositionAndComments.Appearance = Appearance38
        Me.cmdBack_PositionAndComments.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdBack_PositionAndComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBack_PositionAndComments.ImageSize = New System.Drawing.Size(64, 58)
        Me.cmdBack_PositionAndComments.Location = New System.Drawing.Point(49, 665)
        Me.cmdBack_PositionAndComments.Name = "cmdBack_PositionAndComments"
        Me.cmdBack_PositionAndComments.ShowFocusRect = False
        Me.cmdBack_PositionAndComments.Size = New System.Drawing.Size(167, 84)
        Me.cmdBack_PositionAndComments.TabIndex = 5
        Me.cmdBack_PositionAndComments.Text = "Back"
        Me.cmdBack_PositionAndComments.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.pbPositionAndComments)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1200, 137)
        Me.Panel2.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance39.FontData.Name = "Microsoft Sans Serif"
        Appearance39.FontData.SizeInPoints = 50.0!
        Appearance39.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance39.TextHAlignAsString = "Center"
        Me.Label5.Appearance = Appearance39
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(206, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(798, 90)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Position and Comments"
        '
        'pbPositionAndComments
        '
        Me.pbPositionAndComments.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance40.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.pbPositionAndComments.Appearance = Appearance40
        Me.pbPositionAndComments.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbPositionAndComments.Image = CType(resources.GetObject("pbPositionAndComments.Image"), Object)
        Me.pbPositionAndComments.Location = New System.Drawing.Point(12, 12)
        Me.pbPositionAndComments.Name = "pbPositionAndComments"
        Me.pbPositionAndComments.Size = New System.Drawing.Size(186, 122)
        Me.pbPositionAndComments.TabIndex = 0
        '
        'cmdSignUp
        '
        Me.cmdSignUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance41.FontData.SizeInPoints = 25.0!
        Appearance41.Image = My.Resources.Resources.SignUp
        Appearance41.ImageHAlign = Infragistics.Win.HAlign.Right
        Me.cmdSignUp.Appearance = Appearance41
        Me.cmdSignUp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Button3D
        Me.cmdSignUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSignUp.ImageSize = New System.Drawing.Size(64, 64)
        Me.cmdSignUp.Location = New System.Drawing.Point(934, 665)
        Me.cmdSignUp.Name = "cmdSignUp"
        Me.cmdSignUp.ShowFocusRect = False
        Me.cmdSignUp.Size = New System.Drawing.Size(212, 84)
        Me.cmdSignUp.TabIndex = 6
        Me.cmdSignUp.Text = "Sign Up"
        Me.cmdSignUp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'pgeSignupMessage
        '
        Me.pgeSignupMessage.Controls.Add(Me.pnlSignupMessage)
        Me.pgeSignupMessage.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeSignupMessage.Name = "pgeSignupMessage"
        Me.pgeSignupMessage.Size = New System.Drawing.Size(1200, 768)
        '
        'pnlSignupMessage
        '
        Appearance42.BackColor = System.Drawing.Color.White
        Appearance42.BackColor2 = System.Drawing.Color.LightSteelBlue
        Appearance42.BackGradientStyle = Infragistics.Win.GradientStyle.GlassTop37
        Me.pnlSignupMessage.Appearance = Appearance42
        '
        'pnlSignupMessage.ClientArea
        '
        Me.pnlSignupMessage.ClientArea.Controls.Add(Me.pnlSignupMessageCenter)
        Me.pnlSignupMessage.ClientArea.Controls.Add(Me.UltraPictureBox5)
        Me.pnlSignupMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSignupMessage.Location = New System.Drawing.Point(0, 0)
        Me.pnlSignupMessage.Name = "pnlSignupMessage"
        Me.pnlSignupMessage.Size = New System.Drawing.Size(1200, 768)
        Me.pnlSignupMessage.TabIndex = 20
        '
        'pnlSignupMessageCenter
        '
        Me.pnlSignupMessageCenter.BackColor = System.Drawing.Color.Transparent
        Me.pnlSignupMessageCenter.Controls.Add(Me.lblSignupMessage)
        Me.pnlSignupMessageCenter.Controls.Add(Me.UltraLabel3)
        Me.pnlSignupMessageCenter.Controls.Add(Me.pbLogo2)
        Me.pnlSignupMessageCenter.Location = New System.Drawing.Point(208, 51)
        Me.pnlSignupMessageCenter.Name = "pnlSignupMessageCenter"
        Me.pnlSignupMessageCenter.Size = New System.Drawing.Size(631, 598)
        Me.pnlSignupMessageCenter.TabIndex = 14
        '
        'lblSignupMessage
        '
        Me.lblSignupMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSignupMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignupMessage.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblSignupMessage.Location = New System.Drawing.Point(3, 181)
        Me.lblSignupMessage.Name = "lblSignupMessage"
        Me.lblSignupMessage.Size = New System.Drawing.Size(625, 66)
        Me.lblSignupMessage.TabIndex = 15
        Me.lblSignupMessage.Text = "Message goes here"
        Me.lblSignupMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UltraLabel3
        '
        Appearance43.FontData.Name = "Verdana"
        Appearance43.FontData.SizeInPoints = 10.0!
        Appearance43.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Appearance43.TextHAlignAsString = "Center"
        Appearance43.TextVAlignAsString = "Middle"
        Me.UltraLabel3.Appearance = Appearance43
        Me.UltraLabel3.Location = New System.Drawing.Point(3, 265)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(621, 41)
        Me.UltraLabel3.TabIndex = 14
        '
        'pbLogo2
        '
        Me.pbLogo2.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbLogo2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pbLogo2.Image = CType(resources.GetObject("pbLogo2.Image"), Object)
        Me.pbLogo2.Location = New System.Drawing.Point(0, 0)
        Me.pbLogo2.Name = "pbLogo2"
        Me.pbLogo2.Size = New System.Drawing.Size(631, 112)
        Me.pbLogo2.TabIndex = 5
        '
        'UltraPictureBox5
        '
        Me.UltraPictureBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.UltraPictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.UltraPictureBox5.BorderShadowColor = System.Drawing.Color.Empty
        Me.UltraPictureBox5.Image = CType(resources.GetObject("UltraPictureBox5.Image"), Object)
        Me.UltraPictureBox5.Location = New System.Drawing.Point(5, 666)
        Me.UltraPictureBox5.Name = "UltraPictureBox5"
        Me.UltraPictureBox5.Size = New System.Drawing.Size(226, 86)
        Me.UltraPictureBox5.TabIndex = 6
        '
        'tabSpeakerSignupWizard
        '
        Me.tabSpeakerSignupWizard.Controls.Add(Me.UltraTabSharedControlsPage3)
        Me.tabSpeakerSignupWizard.Controls.Add(Me.pgeSignup)
        Me.tabSpeakerSignupWizard.Controls.Add(Me.pgeSetup)
        Me.tabSpeakerSignupWizard.Controls.Add(Me.pgeSignupMessage)
        Me.tabSpeakerSignupWizard.Controls.Add(Me.pgeItemSelection)
        Me.tabSpeakerSignupWizard.Controls.Add(Me.pgePositionAndComments)
        Me.tabSpeakerSignupWizard.Controls.Add(Me.pgeMeetingSelection)
        Me.tabSpeakerSignupWizard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSpeakerSignupWizard.Location = New System.Drawing.Point(0, 0)
        Me.tabSpeakerSignupWizard.Name = "tabSpeakerSignupWizard"
        Me.tabSpeakerSignupWizard.SharedControlsPage = Me.UltraTabSharedControlsPage3
        Me.tabSpeakerSignupWizard.Size = New System.Drawing.Size(1200, 768)
        Me.tabSpeakerSignupWizard.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.tabSpeakerSignupWizard.TabIndex = 1
        UltraTab1.Key = "Setup"
        UltraTab1.TabPage = Me.pgeSetup
        UltraTab1.Text = "Setup"
        UltraTab2.Key = "MeetingSelection"
        UltraTab2.TabPage = Me.pgeMeetingSelection
        UltraTab2.Text = "Meetings"
        UltraTab3.Key = "Signup"
        UltraTab3.TabPage = Me.pgeSignup
        UltraTab3.Text = "Sign Up"
        UltraTab4.Key = "ItemSelection"
        UltraTab4.TabPage = Me.pgeItemSelection
        UltraTab4.Text = "Item Selection"
        UltraTab5.Key = "PositionAndComments"
        UltraTab5.TabPage = Me.pgePositionAndComments
        UltraTab5.Text = "Position And Comments"
        UltraTab6.Key = "Comments"
        UltraTab6.TabPage = Me.pgeSignupMessage
        UltraTab6.Text = "Position And Comments"
        Me.tabSpeakerSignupWizard.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2, UltraTab3, UltraTab4, UltraTab5, UltraTab6})
        '
        'UltraTabSharedControlsPage3
        '
        Me.UltraTabSharedControlsPage3.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage3.Margin = New System.Windows.Forms.Padding(0)
        Me.UltraTabSharedControlsPage3.Name = "UltraTabSharedControlsPage3"
        Me.UltraTabSharedControlsPage3.Size = New System.Drawing.Size(1200, 768)
        '
        'EBRefresh
        '
        Me.EBRefresh.Enabled = True
        Me.EBRefresh.Interval = 1000
        '
        'Validator
        '
        Me.Validator.ErrorImagePadding = 4
        Me.Validator.MessageBoxIcon = System.Windows.Forms.MessageBoxIcon.Exclamation
        ValidationGroup1.Key = "Login"
        Me.Validator.ValidationGroups.Add(ValidationGroup1)
        '
        'DMSLocalCopy
        '
        Me.DMSLocalCopy.DataSetName = "DMSLocalCopy"
        Me.DMSLocalCopy.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DMSLocalCopyBindingSource
        '
        Me.DMSLocalCopyBindingSource.DataSource = Me.DMSLocalCopy
        Me.DMSLocalCopyBindingSource.Position = 0
        '
        'frmEBKiosk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1200, 768)
        Me.Controls.Add(Me.tabSpeakerSignupWizard)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.MinimumSize = New System.Drawing.Size(1200, 768)
        Me.Name = "frmEBKiosk"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "e-Boardroom"
        Me.pgeSetup.ResumeLayout(False)
        Me.pgeMainUI_Fill_Panel.ClientArea.ResumeLayout(False)
        Me.pgeMainUI_Fill_Panel.ResumeLayout(False)
        Me.pnlSetupBack.ClientArea.ResumeLayout(False)
        Me.pnlSetupBack.ResumeLayout(False)
        Me.pnlSetup.ResumeLayout(False)
        Me.pnlSetup.PerformLayout()
        CType(Me.cboServer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeMeetingSelection.ResumeLayout(False)
        Me.pnlMeetings.ClientArea.ResumeLayout(False)
        Me.pnlMeetings.ClientArea.PerformLayout()
        Me.pnlMeetings.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.gridUpcomingLiveMeetings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridUpcomingMeetings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeSignup.ResumeLayout(False)
        Me.pnlKiosk.ClientArea.ResumeLayout(False)
        Me.pnlKiosk.ResumeLayout(False)
        Me.pnlKioskTop.ResumeLayout(False)
        Me.pnlKioskCenter.ResumeLayout(False)
        Me.pnlKioskCenter.PerformLayout()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtComments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeItemSelection.ResumeLayout(False)
        Me.pnlItemSelection.ClientArea.ResumeLayout(False)
        Me.pnlItemSelection.ClientArea.PerformLayout()
        Me.pnlItemSelection.ResumeLayout(False)
        CType(Me.txtSearchItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.gridItemSelection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgePositionAndComments.ResumeLayout(False)
        Me.pnlPositionAndComments.ClientArea.ResumeLayout(False)
        Me.pnlPositionAndComments.ResumeLayout(False)
        Me.pnlSingleTopicComment.ResumeLayout(False)
        Me.pnlSingleTopicComment.PerformLayout()
        CType(Me.txtSingleTopicComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridSpeakerPositionAndComments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.pgeSignupMessage.ResumeLayout(False)
        Me.pnlSignupMessage.ClientArea.ResumeLayout(False)
        Me.pnlSignupMessage.ResumeLayout(False)
        Me.pnlSignupMessageCenter.ResumeLayout(False)
        CType(Me.tabSpeakerSignupWizard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSpeakerSignupWizard.ResumeLayout(False)
        CType(Me.Validator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DMSLocalCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DMSLocalCopyBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
