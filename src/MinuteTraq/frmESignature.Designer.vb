Partial Class frmESignature
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container

        Dim Appearance53 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance58 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance61 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmESignature))
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance39 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance63 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance59 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance73 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim pnlHeaderAppearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance36 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance44 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim Popup1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim Popup2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Me.pageInitialSetup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.frmResolutionReference_Fill_Panel = New System.Windows.Forms.Panel
        Me.Panel5 = New MinuteTraq.GarnoDor.Controls.Panel
        Me.pnlMessage = New Infragistics.Win.Misc.UltraPanel
        Me.numWarnedDays = New MinuteTraq.GarnoDor.Controls.NumberBox
        Me.numExpireDays = New MinuteTraq.GarnoDor.Controls.NumberBox
        Me.txtMessageSubject = New Infragistics.Win.UltraWinEditors.UltraTextEditor
        Me.lblImportantInfoDetails = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblImportantInfoTitle = New MinuteTraq.GarnoDor.Controls.Label
        Me.pnlAddRecipient = New Infragistics.Win.Misc.UltraPanel
        Me.UltraLabel2 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel1 = New Infragistics.Win.Misc.UltraLabel
        Me.pbAddRecipient = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.Label7 = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboOnSubmitStep = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.txtMessageBody = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkSubmitforSigningAfterWorkflow = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.pnlRecipients = New MinuteTraq.GarnoDor.Controls.Panel
        Me.Label6 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label
        Me.chkSetSigningOrder = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.lnkSubmitNow = New System.Windows.Forms.LinkLabel
        Me.btnTagDocument = New Infragistics.Win.Misc.UltraButton
        Me.bntCancelESignature = New Infragistics.Win.Misc.UltraButton
        Me.btnOk_ToWorkFlow = New Infragistics.Win.Misc.UltraButton
        Me.Label21 = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.lblHeaderComment = New Infragistics.Win.Misc.UltraLabel
        Me.lblHeading = New MinuteTraq.GarnoDor.Controls.Label
        Me.pbTile = New Infragistics.Win.UltraWinEditors.UltraPictureBox
        Me.pageTagging = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.pnlTaggingTab = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.UltraLabel7 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel8 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel6 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel5 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel4 = New Infragistics.Win.Misc.UltraLabel
        Me.UltraLabel3 = New Infragistics.Win.Misc.UltraLabel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblName = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblEmail = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboTagRecipients = New Infragistics.Win.UltraWinGrid.UltraCombo
        Me.pbTitleHere = New System.Windows.Forms.PictureBox
        Me.pbFullNameHere = New System.Windows.Forms.PictureBox
        Me.pbCompanyHere = New System.Windows.Forms.PictureBox
        Me.pbInitialHere = New System.Windows.Forms.PictureBox
        Me.pbSignHere = New System.Windows.Forms.PictureBox
        Me.pbDateSigned = New System.Windows.Forms.PictureBox
        Me.pnlPDFViewer = New MinuteTraq.GarnoDor.Controls.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnTagOK = New Infragistics.Win.Misc.UltraButton
        Me.btnCancel = New Infragistics.Win.Misc.UltraButton
        Me.imlStatus = New System.Windows.Forms.ImageList(Me.components)
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me._frmAttachment_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachment_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachment_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmAttachment_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.tipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.timDragAnimation = New System.Windows.Forms.Timer(Me.components)
        Me.tip = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.epRecipientsRequired = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tabESignature = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.pageInitialSetup.SuspendLayout()
        Me.frmResolutionReference_Fill_Panel.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlMessage.ClientArea.SuspendLayout()
        Me.pnlMessage.SuspendLayout()
        CType(Me.numWarnedDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numExpireDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessageSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAddRecipient.ClientArea.SuspendLayout()
        Me.pnlAddRecipient.SuspendLayout()
        CType(Me.cboOnSubmitStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessageBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSubmitforSigningAfterWorkflow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSetSigningOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pageTagging.SuspendLayout()
        Me.pnlTaggingTab.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.cboTagRecipients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTitleHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFullNameHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCompanyHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbInitialHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbSignHere, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDateSigned, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.epRecipientsRequired, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabESignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabESignature.SuspendLayout()
        Me.SuspendLayout()
        '
        'pageInitialSetup
        '
        Me.pageInitialSetup.Controls.Add(Me.frmResolutionReference_Fill_Panel)
        Me.pageInitialSetup.Location = New System.Drawing.Point(-10000, -10000)
        Me.pageInitialSetup.Name = "pageInitialSetup"
        Me.pageInitialSetup.Size = New System.Drawing.Size(844, 477)
        '
        'frmResolutionReference_Fill_Panel
        '
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.Panel5)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.Panel4)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmResolutionReference_Fill_Panel.Controls.Add(Me.pnlHeader)
        Me.frmResolutionReference_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmResolutionReference_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmResolutionReference_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.frmResolutionReference_Fill_Panel.Name = "frmResolutionReference_Fill_Panel"
        Me.frmResolutionReference_Fill_Panel.Size = New System.Drawing.Size(844, 477)
        Me.frmResolutionReference_Fill_Panel.TabIndex = 0
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.pnlMessage)
        Me.Panel5.Controls.Add(Me.pnlRecipients)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.chkSetSigningOrder)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 64)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(738, 389)
        Me.Panel5.TabIndex = 0
        '
        'pnlMessage
        '
        Me.pnlMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        '
        'pnlMessage.ClientArea
        '
        Me.pnlMessage.ClientArea.Controls.Add(Me.numWarnedDays)
        Me.pnlMessage.ClientArea.Controls.Add(Me.numExpireDays)
        Me.pnlMessage.ClientArea.Controls.Add(Me.txtMessageSubject)
        Me.pnlMessage.ClientArea.Controls.Add(Me.lblImportantInfoDetails)
        Me.pnlMessage.ClientArea.Controls.Add(Me.lblImportantInfoTitle)
        Me.pnlMessage.ClientArea.Controls.Add(Me.pnlAddRecipient)
        Me.pnlMessage.ClientArea.Controls.Add(Me.Label7)
        Me.pnlMessage.ClientArea.Controls.Add(Me.cboOnSubmitStep)
        Me.pnlMessage.ClientArea.Controls.Add(Me.txtMessageBody)
        Me.pnlMessage.ClientArea.Controls.Add(Me.chkSubmitforSigningAfterWorkflow)
        Me.pnlMessage.Location = New System.Drawing.Point(16, 148)
        Me.pnlMessage.MinimumSize = New System.Drawing.Size(600, 0)
        Me.pnlMessage.Name = "pnlMessage"
        Me.pnlMessage.Size = New System.Drawing.Size(705, 203)
        Me.pnlMessage.TabIndex = 50
        '
        'numWarnedDays
        '
        Appearance53.TextHAlignAsString = "Right"
        Me.numWarnedDays.Appearance = Appearance53
        Me.numWarnedDays.Location = New System.Drawing.Point(467, 107)
        Me.numWarnedDays.MaxLength = 3
        Me.numWarnedDays.MaxValue = New Decimal(New Integer() {999, 0, 0, 0})
        Me.numWarnedDays.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numWarnedDays.Name = "numWarnedDays"
        Me.numWarnedDays.Nullable = False
        Me.numWarnedDays.NumberFormat = "D"
        Me.numWarnedDays.RequiredField = True
        Me.numWarnedDays.Size = New System.Drawing.Size(37, 21)
        Me.numWarnedDays.SpinIncrementValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numWarnedDays.TabIndex = 9
        '
        'numExpireDays
        '
        Appearance58.TextHAlignAsString = "Right"
        Me.numExpireDays.Appearance = Appearance58
        Me.numExpireDays.Location = New System.Drawing.Point(447, 83)
        Me.numExpireDays.MaxLength = 4
        Me.numExpireDays.MaxValue = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.numExpireDays.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numExpireDays.Name = "numExpireDays"
        Me.numExpireDays.Nullable = False
        Me.numExpireDays.NumberFormat = "D"
        Me.numExpireDays.RequiredField = True
        Me.numExpireDays.Size = New System.Drawing.Size(53, 21)
        Me.numExpireDays.SpinIncrementValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numExpireDays.TabIndex = 8
        '
        'txtMessageSubject
        '
        Me.txtMessageSubject.Location = New System.Drawing.Point(0, 86)
        Me.txtMessageSubject.Name = "txtMessageSubject"
        Me.txtMessageSubject.NullText = "You have a pending request to eSign a document"
        Appearance61.FontData.ItalicAsString = "True"
        Appearance61.ForeColor = System.Drawing.Color.Gray
        Me.txtMessageSubject.NullTextAppearance = Appearance61
        Me.txtMessageSubject.Size = New System.Drawing.Size(338, 21)
        Me.txtMessageSubject.TabIndex = 4
        '
        'lblImportantInfoDetails
        '
        Me.lblImportantInfoDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImportantInfoDetails.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblImportantInfoDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportantInfoDetails.Location = New System.Drawing.Point(344, 88)
        Me.lblImportantInfoDetails.MinimumSize = New System.Drawing.Size(311, 103)
        Me.lblImportantInfoDetails.Name = "lblImportantInfoDetails"
        Me.lblImportantInfoDetails.Size = New System.Drawing.Size(311, 103)
        Me.lblImportantInfoDetails.TabIndex = 7
        Me.lblImportantInfoDetails.Text = "• Documents expire                     day(s) after send date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "• Recipients are warned                " & _
"day(s) before request expires" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblImportantInfoTitle
        '
        Me.lblImportantInfoTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblImportantInfoTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblImportantInfoTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImportantInfoTitle.Location = New System.Drawing.Point(344, 66)
        Me.lblImportantInfoTitle.MinimumSize = New System.Drawing.Size(145, 20)
        Me.lblImportantInfoTitle.Name = "lblImportantInfoTitle"
        Me.lblImportantInfoTitle.Size = New System.Drawing.Size(358, 20)
        Me.lblImportantInfoTitle.TabIndex = 6
        Me.lblImportantInfoTitle.Text = "Important Information"
        '
        'pnlAddRecipient
        '
        Me.pnlAddRecipient.BorderStyle = Infragistics.Win.UIElementBorderStyle.Inset
        '
        'pnlAddRecipient.ClientArea
        '
        Me.pnlAddRecipient.ClientArea.Controls.Add(Me.UltraLabel2)
        Me.pnlAddRecipient.ClientArea.Controls.Add(Me.UltraLabel1)
        Me.pnlAddRecipient.ClientArea.Controls.Add(Me.pbAddRecipient)
        Me.pnlAddRecipient.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAddRecipient.Location = New System.Drawing.Point(0, 0)
        Me.pnlAddRecipient.Name = "pnlAddRecipient"
        Me.pnlAddRecipient.Size = New System.Drawing.Size(705, 29)
        Me.pnlAddRecipient.TabIndex = 0
        '
        'UltraLabel2
        '
        Appearance15.ForeColor = System.Drawing.Color.DimGray
        Appearance15.TextVAlignAsString = "Middle"
        Me.UltraLabel2.Appearance = Appearance15
        Me.UltraLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UltraLabel2.Location = New System.Drawing.Point(119, 2)
        Me.UltraLabel2.Name = "UltraLabel2"
        Me.UltraLabel2.Size = New System.Drawing.Size(437, 20)
        Me.UltraLabel2.TabIndex = 2
        Me.UltraLabel2.Text = "(when adding a recipient this will automatically create a recipient within Agenda " & _
            "and Minutes)"
        '
        'UltraLabel1
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.UltraLabel1.Appearance = Appearance1
        Me.UltraLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.UltraLabel1.Location = New System.Drawing.Point(30, 2)
        Me.UltraLabel1.Name = "UltraLabel1"
        Me.UltraLabel1.Size = New System.Drawing.Size(89, 22)
        Me.UltraLabel1.TabIndex = 1
        Me.UltraLabel1.Text = "ADD RECIPIENT"
        '
        'pbAddRecipient
        '
        Me.pbAddRecipient.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbAddRecipient.Image = CType(resources.GetObject("pbAddRecipient.Image"), Object)
        Me.pbAddRecipient.Location = New System.Drawing.Point(0, 0)
        Me.pbAddRecipient.Name = "pbAddRecipient"
        Me.pbAddRecipient.Size = New System.Drawing.Size(26, 26)
        Me.pbAddRecipient.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(0, 66)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(137, 14)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Message to all recipients"
        '
        'cboOnSubmitStep
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.cboOnSubmitStep.Appearance = Appearance18
        Me.cboOnSubmitStep.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboOnSubmitStep.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnFocus
        Me.cboOnSubmitStep.LimitToList = False
        Me.cboOnSubmitStep.Location = New System.Drawing.Point(233, 39)
        Me.cboOnSubmitStep.MaxLength = 50
        Me.cboOnSubmitStep.Name = "cboOnSubmitStep"
        Me.cboOnSubmitStep.SelectedValue = Nothing
        Me.cboOnSubmitStep.Size = New System.Drawing.Size(413, 21)
        Me.cboOnSubmitStep.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboOnSubmitStep.TabIndex = 2
        Me.cboOnSubmitStep.Visible = False
        '
        'txtMessageBody
        '
        Appearance29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtMessageBody.Appearance = Appearance29
        Me.txtMessageBody.Location = New System.Drawing.Point(0, 113)
        Me.txtMessageBody.MaxLength = 1000
        Me.txtMessageBody.Multiline = True
        Me.txtMessageBody.Name = "txtMessageBody"
        Me.txtMessageBody.NullText = "Message"
        Appearance39.FontData.ItalicAsString = "True"
        Appearance39.ForeColor = System.Drawing.Color.Gray
        Me.txtMessageBody.NullTextAppearance = Appearance39
        Me.txtMessageBody.Scrollbars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMessageBody.Size = New System.Drawing.Size(338, 78)
        Me.txtMessageBody.TabIndex = 5
        '
        'chkSubmitforSigningAfterWorkflow
        '
        Me.chkSubmitforSigningAfterWorkflow.BackColor = System.Drawing.Color.Transparent
        Me.chkSubmitforSigningAfterWorkflow.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSubmitforSigningAfterWorkflow.Enabled = False
        Me.chkSubmitforSigningAfterWorkflow.Location = New System.Drawing.Point(0, 40)
        Me.chkSubmitforSigningAfterWorkflow.Name = "chkSubmitforSigningAfterWorkflow"
        Me.chkSubmitforSigningAfterWorkflow.Size = New System.Drawing.Size(228, 20)
        Me.chkSubmitforSigningAfterWorkflow.TabIndex = 1
        Me.chkSubmitforSigningAfterWorkflow.Text = "Submit for signing AFTER workflow step:"
        Me.chkSubmitforSigningAfterWorkflow.Visible = False
        '
        'pnlRecipients
        '
        Me.pnlRecipients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRecipients.Location = New System.Drawing.Point(16, 82)
        Me.pnlRecipients.MinimumSize = New System.Drawing.Size(600, 0)
        Me.pnlRecipients.Name = "pnlRecipients"
        Me.pnlRecipients.Size = New System.Drawing.Size(705, 60)
        Me.pnlRecipients.TabIndex = 49
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance63.FontData.BoldAsString = "False"
        Appearance63.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Label6.Appearance = Appearance63
        Me.Label6.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(8, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(648, 16)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "As the sender, you will automatically receive a copy of the completed documents"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Appearance59.FontData.BoldAsString = "False"
        Appearance59.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.Label5.Appearance = Appearance59
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(648, 20)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Add Recipients"
        '
        'chkSetSigningOrder
        '
        Me.chkSetSigningOrder.BackColor = System.Drawing.Color.Transparent
        Me.chkSetSigningOrder.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSetSigningOrder.Checked = True
        Me.chkSetSigningOrder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSetSigningOrder.Location = New System.Drawing.Point(16, 56)
        Me.chkSetSigningOrder.Name = "chkSetSigningOrder"
        Me.chkSetSigningOrder.Size = New System.Drawing.Size(459, 20)
        Me.chkSetSigningOrder.TabIndex = 48
        Me.chkSetSigningOrder.Text = "Set signing order"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lnkSubmitNow)
        Me.Panel4.Controls.Add(Me.btnTagDocument)
        Me.Panel4.Controls.Add(Me.bntCancelESignature)
        Me.Panel4.Controls.Add(Me.btnOk_ToWorkFlow)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel4.Location = New System.Drawing.Point(738, 64)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(106, 389)
        Me.Panel4.TabIndex = 1
        '
        'lnkSubmitNow
        '
        Me.lnkSubmitNow.BackColor = System.Drawing.Color.Transparent
        Me.lnkSubmitNow.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkSubmitNow.LinkColor = System.Drawing.Color.RoyalBlue
        Me.lnkSubmitNow.Location = New System.Drawing.Point(19, 174)
        Me.lnkSubmitNow.Name = "lnkSubmitNow"
        Me.lnkSubmitNow.Size = New System.Drawing.Size(65, 16)
        Me.lnkSubmitNow.TabIndex = 3
        Me.lnkSubmitNow.TabStop = True
        Me.lnkSubmitNow.Text = "Submit Now"
        '
        'btnTagDocument
        '
        Me.btnTagDocument.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnTagDocument.Location = New System.Drawing.Point(12, 114)
        Me.btnTagDocument.Name = "btnTagDocument"
        Me.btnTagDocument.Size = New System.Drawing.Size(85, 41)
        Me.btnTagDocument.TabIndex = 3
        Me.btnTagDocument.Text = "Tag Document"
        '
        'bntCancelESignature
        '
        Me.bntCancelESignature.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.bntCancelESignature.Location = New System.Drawing.Point(12, 52)
        Me.bntCancelESignature.Name = "bntCancelESignature"
        Me.bntCancelESignature.Size = New System.Drawing.Size(85, 28)
        Me.bntCancelESignature.TabIndex = 1
        Me.bntCancelESignature.Text = "Cancel"
        '
        'btnOk_ToWorkFlow
        '
        Me.btnOk_ToWorkFlow.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnOk_ToWorkFlow.Location = New System.Drawing.Point(12, 10)
        Me.btnOk_ToWorkFlow.Name = "btnOk_ToWorkFlow"
        Me.btnOk_ToWorkFlow.Size = New System.Drawing.Size(85, 28)
        Me.btnOk_ToWorkFlow.TabIndex = 0
        Me.btnOk_ToWorkFlow.Text = "OK"
        '
        'Label21
        '
        Me.Label21.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(-57, 98)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(270, 1)
        Me.Label21.TabIndex = 100
        '
        'lblReadOnly
        '
        Appearance73.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance73.Image = CType(resources.GetObject("Appearance73.Image"), Object)
        Appearance73.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance73.TextVAlignAsString = "Middle"
        Me.lblReadOnly.Appearance = Appearance73
        Me.lblReadOnly.BackColorInternal = System.Drawing.SystemColors.Control
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 453)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Padding = New System.Drawing.Size(8, 0)
        Me.lblReadOnly.Size = New System.Drawing.Size(844, 24)
        Me.lblReadOnly.TabIndex = 2
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.pnlHeader.Controls.Add(Me.lblHeaderComment)
        Me.pnlHeader.Controls.Add(Me.lblHeading)
        Me.pnlHeader.Controls.Add(Me.pbTile)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(844, 64)
        Me.pnlHeader.TabIndex = 0
        '
        'lblHeaderComment
        '
        pnlHeaderAppearance1.BackColor = System.Drawing.Color.Transparent
        pnlHeaderAppearance1.BackColor2 = System.Drawing.Color.Transparent
        pnlHeaderAppearance1.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        pnlHeaderAppearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        Me.lblHeaderComment.Appearance = pnlHeaderAppearance1
        Me.lblHeaderComment.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHeaderComment.InnerBorderPadding = New System.Drawing.Size(0, 2)
        Me.lblHeaderComment.Location = New System.Drawing.Point(68, 32)
        Me.lblHeaderComment.Name = "lblHeaderComment"
        Me.lblHeaderComment.Size = New System.Drawing.Size(776, 32)
        Me.lblHeaderComment.TabIndex = 2
        Me.lblHeaderComment.Text = "Submit attached file for eSigning by specified recipients"
        Me.lblHeaderComment.UseMnemonic = False
        Me.lblHeaderComment.WrapText = False
        '
        'lblHeading
        '
        Appearance22.BackColor = System.Drawing.Color.Transparent
        Appearance22.BackColor2 = System.Drawing.Color.Transparent
        Appearance22.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Appearance22.FontData.BoldAsString = "True"
        Appearance22.FontData.Name = "Verdana"
        Appearance22.FontData.SizeInPoints = 13.0!
        Appearance22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(3, Byte), Integer), CType(CType(86, Byte), Integer), CType(CType(71, Byte), Integer))
        Appearance22.TextTrimming = Infragistics.Win.TextTrimming.EllipsisWord
        Appearance22.TextVAlignAsString = "Bottom"
        Me.lblHeading.Appearance = Appearance22
        Me.lblHeading.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHeading.Location = New System.Drawing.Point(68, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(776, 32)
        Me.lblHeading.TabIndex = 1
        Me.lblHeading.Text = "eSignature Attachment"
        Me.lblHeading.UseMnemonic = False
        Me.lblHeading.WrapText = False
        '
        'pbTile
        '
        Me.pbTile.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbTile.Dock = System.Windows.Forms.DockStyle.Left
        Me.pbTile.Image = CType(resources.GetObject("pbTile.Image"), Object)
        Me.pbTile.Location = New System.Drawing.Point(0, 0)
        Me.pbTile.Name = "pbTile"
        Me.pbTile.Size = New System.Drawing.Size(68, 64)
        Me.pbTile.TabIndex = 0
        '
        'pageTagging
        '
        Me.pageTagging.Controls.Add(Me.pnlTaggingTab)
        Me.pageTagging.Location = New System.Drawing.Point(0, 0)
        Me.pageTagging.Name = "pageTagging"
        Me.pageTagging.Size = New System.Drawing.Size(844, 477)
        '
        'pnlTaggingTab
        '
        Me.pnlTaggingTab.Controls.Add(Me.Panel3)
        Me.pnlTaggingTab.Controls.Add(Me.pnlPDFViewer)
        Me.pnlTaggingTab.Controls.Add(Me.Panel2)
        Me.pnlTaggingTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTaggingTab.Location = New System.Drawing.Point(0, 0)
        Me.pnlTaggingTab.Name = "pnlTaggingTab"
        Me.pnlTaggingTab.Size = New System.Drawing.Size(844, 477)
        Me.pnlTaggingTab.TabIndex = 57
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.UltraLabel7)
        Me.Panel3.Controls.Add(Me.UltraLabel8)
        Me.Panel3.Controls.Add(Me.UltraLabel6)
        Me.Panel3.Controls.Add(Me.UltraLabel5)
        Me.Panel3.Controls.Add(Me.UltraLabel4)
        Me.Panel3.Controls.Add(Me.UltraLabel3)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.pbTitleHere)
        Me.Panel3.Controls.Add(Me.pbFullNameHere)
        Me.Panel3.Controls.Add(Me.pbCompanyHere)
        Me.Panel3.Controls.Add(Me.pbInitialHere)
        Me.Panel3.Controls.Add(Me.pbSignHere)
        Me.Panel3.Controls.Add(Me.pbDateSigned)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(185, 522)
        Me.Panel3.TabIndex = 1
        '
        'UltraLabel7
        '
        Me.UltraLabel7.AutoSize = True
        Me.UltraLabel7.Location = New System.Drawing.Point(12, 229)
        Me.UltraLabel7.Name = "UltraLabel7"
        Me.UltraLabel7.Size = New System.Drawing.Size(26, 14)
        Me.UltraLabel7.TabIndex = 5
        Me.UltraLabel7.Text = "Title"
        '
        'UltraLabel8
        '
        Me.UltraLabel8.AutoSize = True
        Me.UltraLabel8.Location = New System.Drawing.Point(12, 258)
        Me.UltraLabel8.Name = "UltraLabel8"
        Me.UltraLabel8.Size = New System.Drawing.Size(26, 14)
        Me.UltraLabel8.TabIndex = 6
        Me.UltraLabel8.Text = "Date Signed"
        '
        'UltraLabel6
        '
        Me.UltraLabel6.AutoSize = True
        Me.UltraLabel6.Location = New System.Drawing.Point(12, 200)
        Me.UltraLabel6.Name = "UltraLabel6"
        Me.UltraLabel6.Size = New System.Drawing.Size(56, 14)
        Me.UltraLabel6.TabIndex = 4
        Me.UltraLabel6.Text = "Full Name"
        '
        'UltraLabel5
        '
        Me.UltraLabel5.AutoSize = True
        Me.UltraLabel5.Location = New System.Drawing.Point(12, 170)
        Me.UltraLabel5.Name = "UltraLabel5"
        Me.UltraLabel5.Size = New System.Drawing.Size(53, 14)
        Me.UltraLabel5.TabIndex = 3
        Me.UltraLabel5.Text = "Company"
        '
        'UltraLabel4
        '
        Me.UltraLabel4.AutoSize = True
        Me.UltraLabel4.Location = New System.Drawing.Point(12, 134)
        Me.UltraLabel4.Name = "UltraLabel4"
        Me.UltraLabel4.Size = New System.Drawing.Size(31, 14)
        Me.UltraLabel4.TabIndex = 2
        Me.UltraLabel4.Text = "Initial"
        '
        'UltraLabel3
        '
        Me.UltraLabel3.AutoSize = True
        Me.UltraLabel3.Location = New System.Drawing.Point(12, 92)
        Me.UltraLabel3.Name = "UltraLabel3"
        Me.UltraLabel3.Size = New System.Drawing.Size(53, 14)
        Me.UltraLabel3.TabIndex = 1
        Me.UltraLabel3.Text = "Signature"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.lblEmail)
        Me.Panel1.Controls.Add(Me.cboTagRecipients)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(185, 81)
        Me.Panel1.TabIndex = 0
        '
        'lblName
        '
        Appearance36.FontData.BoldAsString = "True"
        Appearance36.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance36.TextVAlignAsString = "Middle"
        Me.lblName.Appearance = Appearance36
        Me.lblName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(6, 33)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(172, 18)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        '
        'lblEmail
        '
        Appearance44.FontData.BoldAsString = "True"
        Appearance44.TextTrimming = Infragistics.Win.TextTrimming.Word
        Appearance44.TextVAlignAsString = "Middle"
        Me.lblEmail.Appearance = Appearance44
        Me.lblEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblEmail.Location = New System.Drawing.Point(6, 56)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(172, 18)
        Me.lblEmail.TabIndex = 2
        Me.lblEmail.Text = "Email"
        '
        'cboTagRecipients
        '
        Me.cboTagRecipients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTagRecipients.CheckedListSettings.CheckStateMember = ""
        Me.cboTagRecipients.DropDownStyle = Infragistics.Win.UltraWinGrid.UltraComboStyle.DropDownList
        Me.cboTagRecipients.Location = New System.Drawing.Point(6, 5)
        Me.cboTagRecipients.Name = "cboTagRecipients"
        Me.cboTagRecipients.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        Me.cboTagRecipients.Size = New System.Drawing.Size(172, 22)
        Me.cboTagRecipients.TabIndex = 0
        '
        'pbTitleHere
        '
        Me.pbTitleHere.Image = My.Resources.Resources.TitleHere
        Me.pbTitleHere.Location = New System.Drawing.Point(136, 227)
        Me.pbTitleHere.Name = "pbTitleHere"
        Me.pbTitleHere.Size = New System.Drawing.Size(41, 26)
        Me.pbTitleHere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTitleHere.TabIndex = 8
        Me.pbTitleHere.TabStop = False
        '
        'pbFullNameHere
        '
        Me.pbFullNameHere.Image = My.Resources.Resources.FullNameHere
        Me.pbFullNameHere.Location = New System.Drawing.Point(136, 198)
        Me.pbFullNameHere.Name = "pbFullNameHere"
        Me.pbFullNameHere.Size = New System.Drawing.Size(41, 26)
        Me.pbFullNameHere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFullNameHere.TabIndex = 7
        Me.pbFullNameHere.TabStop = False
        '
        'pbCompanyHere
        '
        Me.pbCompanyHere.Image = My.Resources.Resources.CompanyHere
        Me.pbCompanyHere.Location = New System.Drawing.Point(136, 169)
        Me.pbCompanyHere.Name = "pbCompanyHere"
        Me.pbCompanyHere.Size = New System.Drawing.Size(41, 25)
        Me.pbCompanyHere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbCompanyHere.TabIndex = 6
        Me.pbCompanyHere.TabStop = False
        '
        'pbInitialHere
        '
        Me.pbInitialHere.Image = My.Resources.Resources.InitialHere
        Me.pbInitialHere.Location = New System.Drawing.Point(139, 122)
        Me.pbInitialHere.Name = "pbInitialHere"
        Me.pbInitialHere.Size = New System.Drawing.Size(36, 41)
        Me.pbInitialHere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbInitialHere.TabIndex = 5
        Me.pbInitialHere.TabStop = False
        '
        'pbSignHere
        '
        Me.pbSignHere.Image = My.Resources.Resources.SignHere
        Me.pbSignHere.Location = New System.Drawing.Point(135, 87)
        Me.pbSignHere.Name = "pbSignHere"
        Me.pbSignHere.Size = New System.Drawing.Size(44, 28)
        Me.pbSignHere.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSignHere.TabIndex = 4
        Me.pbSignHere.TabStop = False
        '
        'pbDateSigned
        '
        Me.pbDateSigned.Image = My.Resources.Resources.DateHere
        Me.pbDateSigned.Location = New System.Drawing.Point(135, 256)
        Me.pbDateSigned.Name = "pbDateSigned"
        Me.pbDateSigned.Size = New System.Drawing.Size(44, 28)
        Me.pbDateSigned.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbDateSigned.TabIndex = 9
        Me.pbDateSigned.TabStop = False
        '
        'pnlPDFViewer
        '
        Me.pnlPDFViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPDFViewer.Location = New System.Drawing.Point(187, 0)
        Me.pnlPDFViewer.Name = "pnlPDFViewer"
        Me.pnlPDFViewer.Size = New System.Drawing.Size(657, 422)
        Me.pnlPDFViewer.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnTagOK)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 422)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(844, 55)
        Me.Panel2.TabIndex = 0
        '
        'btnTagOK
        '
        Me.btnTagOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTagOK.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnTagOK.Location = New System.Drawing.Point(729, 15)
        Me.btnTagOK.Name = "btnTagOK"
        Me.btnTagOK.Size = New System.Drawing.Size(103, 28)
        Me.btnTagOK.TabIndex = 0
        Me.btnTagOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ButtonStyle = Infragistics.Win.UIElementButtonStyle.WindowsVistaButton
        Me.btnCancel.Location = New System.Drawing.Point(620, 15)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(103, 28)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        '
        'imlStatus
        '
        Me.imlStatus.ImageStream = CType(resources.GetObject("imlStatus.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlStatus.TransparentColor = System.Drawing.Color.Transparent
        Me.imlStatus.Images.SetKeyName(0, "")
        Me.imlStatus.Images.SetKeyName(1, "")
        Me.imlStatus.Images.SetKeyName(2, "")
        Me.imlStatus.Images.SetKeyName(3, "")
        Me.imlStatus.Images.SetKeyName(4, "")
        Me.imlStatus.Images.SetKeyName(5, "")
        Me.imlStatus.Images.SetKeyName(6, "")
        Me.imlStatus.Images.SetKeyName(7, "")
        '
        'ofdBrowse
        '
        Me.ofdBrowse.RestoreDirectory = True
        Me.ofdBrowse.Title = "Select Document"
        '
        'tbForm
        '
        Appearance14.BackColor = System.Drawing.Color.White
        Me.tbForm.Appearance = Appearance14
        Me.tbForm.DesignerFlags = 0
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(MinuteTraq.GarnoDor.Controls.Form)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Popup1})
        UltraToolbar1.Text = "Main Menu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Popup2.SharedProps.Caption = "File"
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {Popup2})
        '
        '_frmAttachment_Toolbars_Dock_Area_Top
        '
        Me._frmAttachment_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.White
        Me._frmAttachment_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmAttachment_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmAttachment_Toolbars_Dock_Area_Top.Name = "_frmAttachment_Toolbars_Dock_Area_Top"
        Me._frmAttachment_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(844, 44)
        Me._frmAttachment_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmAttachment_Toolbars_Dock_Area_Bottom
        '
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.White
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 521)
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.Name = "_frmAttachment_Toolbars_Dock_Area_Bottom"
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(844, 0)
        Me._frmAttachment_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        '_frmAttachment_Toolbars_Dock_Area_Left
        '
        Me._frmAttachment_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.White
        Me._frmAttachment_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmAttachment_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 44)
        Me._frmAttachment_Toolbars_Dock_Area_Left.Name = "_frmAttachment_Toolbars_Dock_Area_Left"
        Me._frmAttachment_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 477)
        Me._frmAttachment_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmAttachment_Toolbars_Dock_Area_Right
        '
        Me._frmAttachment_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmAttachment_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.White
        Me._frmAttachment_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmAttachment_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmAttachment_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(844, 44)
        Me._frmAttachment_Toolbars_Dock_Area_Right.Name = "_frmAttachment_Toolbars_Dock_Area_Right"
        Me._frmAttachment_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 477)
        Me._frmAttachment_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        'timDragAnimation
        '
        Me.timDragAnimation.Enabled = True
        Me.timDragAnimation.Interval = 10
        '
        'tip
        '
        Me.tip.ContainingControl = Me
        Me.tip.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'epRecipientsRequired
        '
        Me.epRecipientsRequired.ContainerControl = Me
        '
        'tabESignature
        '
        Me.tabESignature.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabESignature.Controls.Add(Me.pageInitialSetup)
        Me.tabESignature.Controls.Add(Me.pageTagging)
        Me.tabESignature.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabESignature.Location = New System.Drawing.Point(0, 44)
        Me.tabESignature.Name = "tabESignature"
        Me.tabESignature.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabESignature.Size = New System.Drawing.Size(844, 477)
        Me.tabESignature.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Wizard
        Me.tabESignature.TabCloseButtonVisibility = Infragistics.Win.UltraWinTabs.TabCloseButtonVisibility.Never
        Me.tabESignature.TabIndex = 5
        UltraTab1.Key = "Initial"
        UltraTab1.TabPage = Me.pageInitialSetup
        UltraTab1.Text = ""
        UltraTab2.Key = "Tagging"
        UltraTab2.TabPage = Me.pageTagging
        UltraTab2.Text = ""
        Me.tabESignature.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(844, 477)
        '
        'frmESignature
        '
        Me.AcceptButton = Me.btnTagOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ClientSize = New System.Drawing.Size(844, 521)
        Me.Controls.Add(Me.tabESignature)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmAttachment_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(750, 560)
        Me.Name = "frmESignature"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "eSignature"
        Me.pageInitialSetup.ResumeLayout(False)
        Me.frmResolutionReference_Fill_Panel.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlMessage.ClientArea.ResumeLayout(False)
        Me.pnlMessage.ClientArea.PerformLayout()
        Me.pnlMessage.ResumeLayout(False)
        CType(Me.numWarnedDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numExpireDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessageSubject, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAddRecipient.ClientArea.ResumeLayout(False)
        Me.pnlAddRecipient.ResumeLayout(False)
        CType(Me.cboOnSubmitStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessageBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSubmitforSigningAfterWorkflow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSetSigningOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pageTagging.ResumeLayout(False)
        Me.pnlTaggingTab.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cboTagRecipients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTitleHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFullNameHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCompanyHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbInitialHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbSignHere, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDateSigned, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.epRecipientsRequired, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabESignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabESignature.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
