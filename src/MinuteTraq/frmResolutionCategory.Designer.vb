<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResolutionCategory
    Inherits Global.MinuteTraq.GarnoDor.Controls.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdNext As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkInactive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblResolutionCategoryName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtResolutionCategoryName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFunctionalCategoryID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboFunctionalCategoryID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblVotePassBasisID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboVotePassBasisID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblLetterDistributionListID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLetterDistributionListID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblLegalNoticeTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLegalNoticeTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkVisibleAllFileTypes As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkVisibleAllDepartments As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkCreatePublicHearing As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRequireFinImp As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents frmResolutionCategory_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmResolutionCategory_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionCategory_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionCategory_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmResolutionCategory_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents lblReadOnly As Infragistics.Win.Misc.UltraLabel
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNext = New Infragistics.Win.Misc.UltraButton()
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dsMain = New M2Common.DB()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblResolutionCategoryName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtResolutionCategoryName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFunctionalCategoryID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboFunctionalCategoryID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblVotePassBasisID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboVotePassBasisID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblLetterDistributionListID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLetterDistributionListID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblLegalNoticeTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLegalNoticeTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkVisibleAllFileTypes = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkVisibleAllDepartments = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkCreatePublicHearing = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRequireFinImp = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.frmResolutionCategory_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResolutionCategoryName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFunctionalCategoryID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVotePassBasisID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLetterDistributionListID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLegalNoticeTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmResolutionCategory_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblResolutionCategoryName
        '
        Me.lblResolutionCategoryName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResolutionCategoryName.Location = New System.Drawing.Point(12, 36)
        Me.lblResolutionCategoryName.Name = "lblResolutionCategoryName"
        Me.lblResolutionCategoryName.Size = New System.Drawing.Size(120, 16)
        Me.lblResolutionCategoryName.TabIndex = 1
        Me.lblResolutionCategoryName.Text = "Name"
        '
        'txtResolutionCategoryName
        '
        Me.txtResolutionCategoryName.Location = New System.Drawing.Point(136, 32)
        Me.txtResolutionCategoryName.MaxLength = 100
        Me.txtResolutionCategoryName.Name = "txtResolutionCategoryName"
        Me.txtResolutionCategoryName.RequiredField = True
        Me.txtResolutionCategoryName.Size = New System.Drawing.Size(264, 21)
        Me.txtResolutionCategoryName.TabIndex = 2
        '
        'lblFunctionalCategoryID
        '
        Me.lblFunctionalCategoryID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFunctionalCategoryID.Location = New System.Drawing.Point(12, 64)
        Me.lblFunctionalCategoryID.Name = "lblFunctionalCategoryID"
        Me.lblFunctionalCategoryID.Size = New System.Drawing.Size(120, 16)
        Me.lblFunctionalCategoryID.TabIndex = 3
        Me.lblFunctionalCategoryID.Text = "Functional Category"
        '
        'cboFunctionalCategoryID
        '
        Me.cboFunctionalCategoryID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboFunctionalCategoryID.LimitToList = True
        Me.cboFunctionalCategoryID.Location = New System.Drawing.Point(136, 60)
        Me.cboFunctionalCategoryID.MaxDropDownItems = 20
        Me.cboFunctionalCategoryID.Name = "cboFunctionalCategoryID"
        Me.cboFunctionalCategoryID.Size = New System.Drawing.Size(264, 21)
        Me.cboFunctionalCategoryID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboFunctionalCategoryID.TabIndex = 4
        '
        'lblVotePassBasisID
        '
        Me.lblVotePassBasisID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVotePassBasisID.Location = New System.Drawing.Point(12, 92)
        Me.lblVotePassBasisID.Name = "lblVotePassBasisID"
        Me.lblVotePassBasisID.Size = New System.Drawing.Size(120, 16)
        Me.lblVotePassBasisID.TabIndex = 5
        Me.lblVotePassBasisID.Text = "Vote Pass Basis"
        '
        'cboVotePassBasisID
        '
        Me.cboVotePassBasisID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboVotePassBasisID.LimitToList = True
        Me.cboVotePassBasisID.Location = New System.Drawing.Point(136, 88)
        Me.cboVotePassBasisID.MaxDropDownItems = 20
        Me.cboVotePassBasisID.Name = "cboVotePassBasisID"
        Me.cboVotePassBasisID.Size = New System.Drawing.Size(264, 21)
        Me.cboVotePassBasisID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboVotePassBasisID.TabIndex = 6
        '
        'lblLetterDistributionListID
        '
        Me.lblLetterDistributionListID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLetterDistributionListID.Location = New System.Drawing.Point(12, 120)
        Me.lblLetterDistributionListID.Name = "lblLetterDistributionListID"
        Me.lblLetterDistributionListID.Size = New System.Drawing.Size(120, 16)
        Me.lblLetterDistributionListID.TabIndex = 7
        Me.lblLetterDistributionListID.Text = "Letter Distribution"
        '
        'cboLetterDistributionListID
        '
        Me.cboLetterDistributionListID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLetterDistributionListID.LimitToList = True
        Me.cboLetterDistributionListID.Location = New System.Drawing.Point(136, 116)
        Me.cboLetterDistributionListID.MaxDropDownItems = 20
        Me.cboLetterDistributionListID.Name = "cboLetterDistributionListID"
        Me.cboLetterDistributionListID.Size = New System.Drawing.Size(264, 21)
        Me.cboLetterDistributionListID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboLetterDistributionListID.TabIndex = 8
        '
        'lblLegalNoticeTypeID
        '
        Me.lblLegalNoticeTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegalNoticeTypeID.Location = New System.Drawing.Point(12, 148)
        Me.lblLegalNoticeTypeID.Name = "lblLegalNoticeTypeID"
        Me.lblLegalNoticeTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblLegalNoticeTypeID.TabIndex = 9
        Me.lblLegalNoticeTypeID.Text = "Legal Notice Type"
        '
        'cboLegalNoticeTypeID
        '
        Me.cboLegalNoticeTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLegalNoticeTypeID.LimitToList = True
        Me.cboLegalNoticeTypeID.Location = New System.Drawing.Point(136, 144)
        Me.cboLegalNoticeTypeID.MaxDropDownItems = 20
        Me.cboLegalNoticeTypeID.Name = "cboLegalNoticeTypeID"
        Me.cboLegalNoticeTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboLegalNoticeTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboLegalNoticeTypeID.TabIndex = 10
        '
        'chkVisibleAllFileTypes
        '
        Me.chkVisibleAllFileTypes.BackColor = System.Drawing.Color.Transparent
        Me.chkVisibleAllFileTypes.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVisibleAllFileTypes.Location = New System.Drawing.Point(136, 172)
        Me.chkVisibleAllFileTypes.Name = "chkVisibleAllFileTypes"
        Me.chkVisibleAllFileTypes.Size = New System.Drawing.Size(264, 20)
        Me.chkVisibleAllFileTypes.TabIndex = 11
        Me.chkVisibleAllFileTypes.Text = "Visible to all File Types"
        '
        'chkVisibleAllDepartments
        '
        Me.chkVisibleAllDepartments.BackColor = System.Drawing.Color.Transparent
        Me.chkVisibleAllDepartments.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkVisibleAllDepartments.Location = New System.Drawing.Point(136, 196)
        Me.chkVisibleAllDepartments.Name = "chkVisibleAllDepartments"
        Me.chkVisibleAllDepartments.Size = New System.Drawing.Size(264, 20)
        Me.chkVisibleAllDepartments.TabIndex = 12
        Me.chkVisibleAllDepartments.Text = "Visible to all Departments"
        '
        'chkCreatePublicHearing
        '
        Me.chkCreatePublicHearing.BackColor = System.Drawing.Color.Transparent
        Me.chkCreatePublicHearing.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCreatePublicHearing.Location = New System.Drawing.Point(136, 220)
        Me.chkCreatePublicHearing.Name = "chkCreatePublicHearing"
        Me.chkCreatePublicHearing.Size = New System.Drawing.Size(264, 20)
        Me.chkCreatePublicHearing.TabIndex = 13
        Me.chkCreatePublicHearing.Text = "Create a Public Hearing"
        '
        'chkRequireFinImp
        '
        Me.chkRequireFinImp.BackColor = System.Drawing.Color.Transparent
        Me.chkRequireFinImp.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequireFinImp.Location = New System.Drawing.Point(136, 244)
        Me.chkRequireFinImp.Name = "chkRequireFinImp"
        Me.chkRequireFinImp.Size = New System.Drawing.Size(264, 20)
        Me.chkRequireFinImp.TabIndex = 14
        Me.chkRequireFinImp.Text = "Require Financial Impact"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(428, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(428, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(428, 88)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(92, 23)
        Me.cmdNext.TabIndex = 102
        Me.cmdNext.Text = "Save && New"
        Me.cmdNext.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkInactive
        '
        Me.chkInactive.BackColor = System.Drawing.Color.Transparent
        Me.chkInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactive.Location = New System.Drawing.Point(432, 120)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(84, 16)
        Me.chkInactive.TabIndex = 99
        Me.chkInactive.TabStop = False
        Me.chkInactive.Text = "Inactive"
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'lblTitle
        '
        Appearance1.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance1.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance1.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance1
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(540, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Category"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 276)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Size = New System.Drawing.Size(540, 24)
        Me.lblReadOnly.TabIndex = 105
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 1
        Me.tbForm.DockWithinContainer = Me
        Me.tbForm.DockWithinContainerBaseType = GetType(MinuteTraq.GarnoDor.Controls.Form)
        Me.tbForm.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 0
        UltraToolbar1.IsMainMenuBar = True
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1})
        UltraToolbar1.Text = "Main Menu"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 1
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        PopupMenuTool2.SharedProps.Caption = "&File"
        ButtonTool2.InstanceProps.IsFirstInGroup = True
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2})
        ButtonTool3.SharedProps.Caption = "&Save Category"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmResolutionCategory_Fill_Panel
        '
        Me.frmResolutionCategory_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.chkRequireFinImp)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.chkCreatePublicHearing)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.chkVisibleAllDepartments)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.chkVisibleAllFileTypes)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cboLegalNoticeTypeID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblLegalNoticeTypeID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cboLetterDistributionListID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblLetterDistributionListID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cboVotePassBasisID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblVotePassBasisID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.cboFunctionalCategoryID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblFunctionalCategoryID)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.txtResolutionCategoryName)
        Me.frmResolutionCategory_Fill_Panel.Controls.Add(Me.lblResolutionCategoryName)
        Me.frmResolutionCategory_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmResolutionCategory_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmResolutionCategory_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmResolutionCategory_Fill_Panel.Name = "frmResolutionCategory_Fill_Panel"
        Me.frmResolutionCategory_Fill_Panel.Size = New System.Drawing.Size(540, 300)
        Me.frmResolutionCategory_Fill_Panel.TabIndex = 0
        '
        '_frmResolutionCategory_Toolbars_Dock_Area_Left
        '
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.Name = "_frmResolutionCategory_Toolbars_Dock_Area_Left"
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 300)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionCategory_Toolbars_Dock_Area_Right
        '
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.Name = "_frmResolutionCategory_Toolbars_Dock_Area_Right"
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 300)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionCategory_Toolbars_Dock_Area_Top
        '
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.Name = "_frmResolutionCategory_Toolbars_Dock_Area_Top"
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmResolutionCategory_Toolbars_Dock_Area_Bottom
        '
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 348)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.Name = "_frmResolutionCategory_Toolbars_Dock_Area_Bottom"
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmResolutionCategory
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 348)
        Me.Controls.Add(Me.frmResolutionCategory_Fill_Panel)
        Me.Controls.Add(Me._frmResolutionCategory_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmResolutionCategory_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmResolutionCategory_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmResolutionCategory_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmResolutionCategory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Category"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResolutionCategoryName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFunctionalCategoryID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVotePassBasisID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLetterDistributionListID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLegalNoticeTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmResolutionCategory_Fill_Panel.ResumeLayout(False)
        Me.frmResolutionCategory_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
