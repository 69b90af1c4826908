Partial Class frmLegiFileType
	Inherits MinuteTraq.GarnoDor.Controls.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim EditorButton1 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton2 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton3 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton4 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton5 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton6 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton7 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim EditorButton8 As Infragistics.Win.UltraWinEditors.EditorButton = New Infragistics.Win.UltraWinEditors.EditorButton
        Dim Appearance28 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("LegiLookup", -1)
        Dim Appearance29 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance30 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance31 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance32 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList(362318032)
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLegiFileType))
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo1 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("ToolTipText: Determines who is able to read and write the <Field> for <Type>", Infragistics.Win.ToolTipImage.[Default], "Field Security", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo2 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("ToolTipText: Determines who is able to read and write the <Field> for <Type>", Infragistics.Win.ToolTipImage.[Default], "Field Security", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo3 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines who is able to read and write the <Field> for <Type>", Infragistics.Win.ToolTipImage.[Default], "Field Security", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo4 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines who is able to read and write the <Field> for <Type>", Infragistics.Win.ToolTipImage.[Default], "Field Security", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo5 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines who is able to read and write the <Field> for <Type>", Infragistics.Win.ToolTipImage.[Default], "Field Security", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo6 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("ToolTipText: Determines who is able to read and write the <Field> for <Type>", Infragistics.Win.ToolTipImage.[Default], "Field Security", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraTab1 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim UltraTab2 As Infragistics.Win.UltraWinTabControl.UltraTab = New Infragistics.Win.UltraWinTabControl.UltraTab
        Dim Appearance16 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance17 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance18 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance27 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo7 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines when the formal numbers start from 1 again.", Infragistics.Win.ToolTipImage.[Default], "Template Set Override", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo8 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("Determines when the formal numbers start from 1 again.", Infragistics.Win.ToolTipImage.[Default], "Template Set Override", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance33 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo9 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If you select a template set here then it will override the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "template set that is use" & _
                "d for generating at the meeting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "group level.", Infragistics.Win.ToolTipImage.[Default], "Template Set Override", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo10 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("If you select a template set here then it will override the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "template set that is use" & _
                "d for generating at the meeting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "group level.", Infragistics.Win.ToolTipImage.[Default], "Template Set Override", Infragistics.Win.DefaultableBoolean.[Default])
        Dim ValueListItem1 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem2 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem3 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem4 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem5 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim ValueListItem6 As Infragistics.Win.ValueListItem = New Infragistics.Win.ValueListItem
        Dim UltraToolTipInfo11 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("cboFullNumFormat.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Full Number Format", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo12 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Discussion Template is used to automatically fill the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "discussion field when creat" & _
                "ing a new legislative document.", Infragistics.Win.ToolTipImage.[Default], "Discussion Template", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo13 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo("The Discussion Template is used to automatically fill the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "discussion field when creat" & _
                "ing a new legislative document.", Infragistics.Win.ToolTipImage.[Default], "Discussion Template", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo14 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("lblMeetingGroupID.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Final Meeting Group", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo15 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("cboMeetingGroupID.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Final Meeting Group", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo16 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("lblAppendixTemplateID.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Appendix Template", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo17 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("cboAppendixTemplateID.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Appendix Template", Infragistics.Win.DefaultableBoolean.[Default])
        Dim Appearance19 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance20 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance21 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance22 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim UltraToolTipInfo18 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("lblPrintoutTemplate.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Printout Template", Infragistics.Win.DefaultableBoolean.[Default])
        Dim UltraToolTipInfo19 As Infragistics.Win.UltraWinToolTip.UltraToolTipInfo = New Infragistics.Win.UltraWinToolTip.UltraToolTipInfo(resources.GetString("cboPrintoutTemplate.UltraToolTip"), Infragistics.Win.ToolTipImage.[Default], "Printout Template", Infragistics.Win.DefaultableBoolean.[Default])
        Me.pgeRefFields = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.txtUserMultiSelect1Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserMultiSelect1Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserMultiSelect1LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserMultiSelect3Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserMultiSelect4Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserMultiSelect4Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserMultiSelect3Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserMultiSelect3LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserMultiSelect4LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserMultiSelect2Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserMultiSelect2Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserMultiSelect2LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserDept2Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserDept2Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserDept1Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserDept1Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserDept1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserDept2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserUser2Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserUser2Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserUser1Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserUser1Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserUser1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserUser2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserLookup1Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserLookup1Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserLookup1LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserLookup3Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserLookup4Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserLookup4Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserLookup3Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserLookup3LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserLookup4LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserText2LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserText1LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserDate2Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserDate2Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserDate1Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserDate1Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserText2Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.txtUserText1Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserText1Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.txtUserLookup2Label = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.chkUserLookup2Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserText2Label = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserLookup2LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserDate1LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkUserDate2LabelRequire = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.pgeLookup = New Infragistics.Win.UltraWinTabControl.UltraTabPageControl
        Me.gridLegiLookup = New MinuteTraq.GarnoDor.Controls.Grid
        Me.pnlLookupFooter = New System.Windows.Forms.Panel
        Me.cmdLookupReturn = New Infragistics.Win.Misc.UltraButton
        Me.lblLegiFileTypeName = New MinuteTraq.GarnoDor.Controls.Label
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton
        Me.cmdNext = New Infragistics.Win.Misc.UltraButton
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel
        Me.txtLegiFileTypeName = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.frmLegiFileType_Fill_Panel = New System.Windows.Forms.Panel
        Me.lblResDiscussionGlobal = New Infragistics.Win.Misc.UltraLabel
        Me.lblResCommentsGlobal = New Infragistics.Win.Misc.UltraLabel
        Me.lblResBodyGlobal = New Infragistics.Win.Misc.UltraLabel
        Me.cboResDiscussionPermissions = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.cboResCommentsPermissions = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.lblResDiscussionPermissions = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblResCommentsPermissions = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblResBodyPermission = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboResBodyPermissions = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.Label9 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label10 = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblUserFieldsHeader = New MinuteTraq.GarnoDor.Controls.Label
        Me.btnFormatHelp = New Infragistics.Win.Misc.UltraButton
        Me.lblFormatWarning = New Infragistics.Win.Misc.UltraLabel
        Me.chkRenumber = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.tabMain = New Infragistics.Win.UltraWinTabControl.UltraTabControl
        Me.UltraTabSharedControlsPage1 = New Infragistics.Win.UltraWinTabControl.UltraTabSharedControlsPage
        Me.Label8 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label6 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label7 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label4 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label5 = New MinuteTraq.GarnoDor.Controls.Label
        Me.Label13 = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblHeader = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboFormalNumResetPolicy = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.Label3 = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboVotePassBasisID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.Label2 = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboFullNumFormat = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.Label1 = New MinuteTraq.GarnoDor.Controls.Label
        Me.chkRequireProject = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRequireBody = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblDiscussionTemplateID = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboDiscussionTemplateID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.lblMeetingGroupID = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboMeetingGroupID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.chkRequireSponsor = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRequireFinancialImpact = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.chkRequireFunctionalCategory = New Infragistics.Win.UltraWinEditors.UltraCheckEditor
        Me.lblAppendixTemplateID = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboAppendixTemplateID = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me.lblDefineVoteResult = New Infragistics.Win.Misc.UltraLabel
        Me.txtNumPrefix = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.lblNumPrefix = New MinuteTraq.GarnoDor.Controls.Label
        Me.txtPluralName = New MinuteTraq.GarnoDor.Controls.TextBox
        Me.lblPluralName = New MinuteTraq.GarnoDor.Controls.Label
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel
        Me.lblPrintoutTemplate = New MinuteTraq.GarnoDor.Controls.Label
        Me.cboPrintoutTemplate = New MinuteTraq.GarnoDor.Controls.ComboTextBox
        Me._frmLegiFileType_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmLegiFileType_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmLegiFileType_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.tipMain = New Infragistics.Win.UltraWinToolTip.UltraToolTipManager(Me.components)
        Me.pgeRefFields.SuspendLayout()
        CType(Me.txtUserMultiSelect1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect1LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserMultiSelect4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserMultiSelect3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect3LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect4LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserMultiSelect2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserMultiSelect2LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserDept2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDept2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserDept1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDept1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDept1Require, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDept2Require, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserUser2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserUser2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserUser1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserUser1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserUser1Require, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserUser2Require, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserLookup1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup1LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserLookup4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup4Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserLookup3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup3LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup4LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserText2LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserText1LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserDate2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDate2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserDate1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDate1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserText2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserText1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserText1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserLookup2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserText2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserLookup2LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDate1LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUserDate2LabelRequire, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pgeLookup.SuspendLayout()
        CType(Me.gridLegiLookup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLookupFooter.SuspendLayout()
        CType(Me.chkInactive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLegiFileTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmLegiFileType_Fill_Panel.SuspendLayout()
        CType(Me.cboResDiscussionPermissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResCommentsPermissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboResBodyPermissions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRenumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        CType(Me.cboFormalNumResetPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVotePassBasisID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFullNumFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequireProject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequireBody, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDiscussionTemplateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequireSponsor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequireFinancialImpact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRequireFunctionalCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAppendixTemplateID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPluralName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPrintoutTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pgeRefFields
        '
        Me.pgeRefFields.Controls.Add(Me.txtUserMultiSelect1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect1LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect3Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserMultiSelect4Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect4Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserMultiSelect3Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect3LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect4LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.txtUserMultiSelect2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserMultiSelect2LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.txtUserDept2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserDept2Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserDept1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserDept1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserDept1Require)
        Me.pgeRefFields.Controls.Add(Me.chkUserDept2Require)
        Me.pgeRefFields.Controls.Add(Me.txtUserUser2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserUser2Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserUser1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserUser1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserUser1Require)
        Me.pgeRefFields.Controls.Add(Me.chkUserUser2Require)
        Me.pgeRefFields.Controls.Add(Me.txtUserLookup1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup1LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup3Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserLookup4Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup4Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserLookup3Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup3LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup4LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserText2LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserText1LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.txtUserDate2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserDate2Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserDate1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserDate1Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserText2Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserText1Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserText1Label)
        Me.pgeRefFields.Controls.Add(Me.txtUserLookup2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserText2Label)
        Me.pgeRefFields.Controls.Add(Me.chkUserLookup2LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserDate1LabelRequire)
        Me.pgeRefFields.Controls.Add(Me.chkUserDate2LabelRequire)
        Me.pgeRefFields.Location = New System.Drawing.Point(0, 0)
        Me.pgeRefFields.Name = "pgeRefFields"
        Me.pgeRefFields.Size = New System.Drawing.Size(492, 450)
        '
        'txtUserMultiSelect1Label
        '
        EditorButton1.Text = "..."
        Me.txtUserMultiSelect1Label.ButtonsRight.Add(EditorButton1)
        Me.txtUserMultiSelect1Label.Enabled = False
        Me.txtUserMultiSelect1Label.Location = New System.Drawing.Point(106, 164)
        Me.txtUserMultiSelect1Label.MaxLength = 100
        Me.txtUserMultiSelect1Label.Name = "txtUserMultiSelect1Label"
        Me.txtUserMultiSelect1Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserMultiSelect1Label.TabIndex = 37
        '
        'chkUserMultiSelect1Label
        '
        Me.chkUserMultiSelect1Label.Location = New System.Drawing.Point(16, 169)
        Me.chkUserMultiSelect1Label.Name = "chkUserMultiSelect1Label"
        Me.chkUserMultiSelect1Label.Size = New System.Drawing.Size(84, 16)
        Me.chkUserMultiSelect1Label.TabIndex = 36
        Me.chkUserMultiSelect1Label.Text = "Multiselect"
        '
        'chkUserMultiSelect1LabelRequire
        '
        Me.chkUserMultiSelect1LabelRequire.Enabled = False
        Me.chkUserMultiSelect1LabelRequire.Location = New System.Drawing.Point(282, 168)
        Me.chkUserMultiSelect1LabelRequire.Name = "chkUserMultiSelect1LabelRequire"
        Me.chkUserMultiSelect1LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserMultiSelect1LabelRequire.TabIndex = 38
        Me.chkUserMultiSelect1LabelRequire.Text = "Require"
        '
        'chkUserMultiSelect3Label
        '
        Me.chkUserMultiSelect3Label.Location = New System.Drawing.Point(16, 217)
        Me.chkUserMultiSelect3Label.Name = "chkUserMultiSelect3Label"
        Me.chkUserMultiSelect3Label.Size = New System.Drawing.Size(84, 16)
        Me.chkUserMultiSelect3Label.TabIndex = 42
        Me.chkUserMultiSelect3Label.Text = "Multiselect"
        '
        'txtUserMultiSelect4Label
        '
        EditorButton2.Text = "..."
        Me.txtUserMultiSelect4Label.ButtonsRight.Add(EditorButton2)
        Me.txtUserMultiSelect4Label.Enabled = False
        Me.txtUserMultiSelect4Label.Location = New System.Drawing.Point(106, 236)
        Me.txtUserMultiSelect4Label.MaxLength = 100
        Me.txtUserMultiSelect4Label.Name = "txtUserMultiSelect4Label"
        Me.txtUserMultiSelect4Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserMultiSelect4Label.TabIndex = 46
        '
        'chkUserMultiSelect4Label
        '
        Me.chkUserMultiSelect4Label.Location = New System.Drawing.Point(16, 241)
        Me.chkUserMultiSelect4Label.Name = "chkUserMultiSelect4Label"
        Me.chkUserMultiSelect4Label.Size = New System.Drawing.Size(84, 16)
        Me.chkUserMultiSelect4Label.TabIndex = 45
        Me.chkUserMultiSelect4Label.Text = "Multiselect"
        '
        'txtUserMultiSelect3Label
        '
        EditorButton3.Text = "..."
        Me.txtUserMultiSelect3Label.ButtonsRight.Add(EditorButton3)
        Me.txtUserMultiSelect3Label.Enabled = False
        Me.txtUserMultiSelect3Label.Location = New System.Drawing.Point(106, 212)
        Me.txtUserMultiSelect3Label.MaxLength = 100
        Me.txtUserMultiSelect3Label.Name = "txtUserMultiSelect3Label"
        Me.txtUserMultiSelect3Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserMultiSelect3Label.TabIndex = 43
        '
        'chkUserMultiSelect3LabelRequire
        '
        Me.chkUserMultiSelect3LabelRequire.Enabled = False
        Me.chkUserMultiSelect3LabelRequire.Location = New System.Drawing.Point(282, 216)
        Me.chkUserMultiSelect3LabelRequire.Name = "chkUserMultiSelect3LabelRequire"
        Me.chkUserMultiSelect3LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserMultiSelect3LabelRequire.TabIndex = 44
        Me.chkUserMultiSelect3LabelRequire.Text = "Require"
        '
        'chkUserMultiSelect4LabelRequire
        '
        Me.chkUserMultiSelect4LabelRequire.Enabled = False
        Me.chkUserMultiSelect4LabelRequire.Location = New System.Drawing.Point(282, 240)
        Me.chkUserMultiSelect4LabelRequire.Name = "chkUserMultiSelect4LabelRequire"
        Me.chkUserMultiSelect4LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserMultiSelect4LabelRequire.TabIndex = 47
        Me.chkUserMultiSelect4LabelRequire.Text = "Require"
        '
        'txtUserMultiSelect2Label
        '
        EditorButton4.Text = "..."
        Me.txtUserMultiSelect2Label.ButtonsRight.Add(EditorButton4)
        Me.txtUserMultiSelect2Label.Enabled = False
        Me.txtUserMultiSelect2Label.Location = New System.Drawing.Point(106, 188)
        Me.txtUserMultiSelect2Label.MaxLength = 100
        Me.txtUserMultiSelect2Label.Name = "txtUserMultiSelect2Label"
        Me.txtUserMultiSelect2Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserMultiSelect2Label.TabIndex = 40
        '
        'chkUserMultiSelect2Label
        '
        Me.chkUserMultiSelect2Label.Location = New System.Drawing.Point(16, 193)
        Me.chkUserMultiSelect2Label.Name = "chkUserMultiSelect2Label"
        Me.chkUserMultiSelect2Label.Size = New System.Drawing.Size(84, 16)
        Me.chkUserMultiSelect2Label.TabIndex = 39
        Me.chkUserMultiSelect2Label.Text = "Multiselect"
        '
        'chkUserMultiSelect2LabelRequire
        '
        Me.chkUserMultiSelect2LabelRequire.Enabled = False
        Me.chkUserMultiSelect2LabelRequire.Location = New System.Drawing.Point(282, 192)
        Me.chkUserMultiSelect2LabelRequire.Name = "chkUserMultiSelect2LabelRequire"
        Me.chkUserMultiSelect2LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserMultiSelect2LabelRequire.TabIndex = 41
        Me.chkUserMultiSelect2LabelRequire.Text = "Require"
        '
        'txtUserDept2Label
        '
        Me.txtUserDept2Label.Enabled = False
        Me.txtUserDept2Label.Location = New System.Drawing.Point(106, 409)
        Me.txtUserDept2Label.MaxLength = 100
        Me.txtUserDept2Label.Name = "txtUserDept2Label"
        Me.txtUserDept2Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserDept2Label.TabIndex = 34
        '
        'chkUserDept2Label
        '
        Me.chkUserDept2Label.Location = New System.Drawing.Point(16, 413)
        Me.chkUserDept2Label.Name = "chkUserDept2Label"
        Me.chkUserDept2Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDept2Label.TabIndex = 33
        Me.chkUserDept2Label.Text = "Dept"
        '
        'txtUserDept1Label
        '
        Me.txtUserDept1Label.Enabled = False
        Me.txtUserDept1Label.Location = New System.Drawing.Point(106, 385)
        Me.txtUserDept1Label.MaxLength = 100
        Me.txtUserDept1Label.Name = "txtUserDept1Label"
        Me.txtUserDept1Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserDept1Label.TabIndex = 31
        '
        'chkUserDept1Label
        '
        Me.chkUserDept1Label.Location = New System.Drawing.Point(16, 389)
        Me.chkUserDept1Label.Name = "chkUserDept1Label"
        Me.chkUserDept1Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDept1Label.TabIndex = 30
        Me.chkUserDept1Label.Text = "Dept"
        '
        'chkUserDept1Require
        '
        Me.chkUserDept1Require.Enabled = False
        Me.chkUserDept1Require.Location = New System.Drawing.Point(282, 389)
        Me.chkUserDept1Require.Name = "chkUserDept1Require"
        Me.chkUserDept1Require.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDept1Require.TabIndex = 32
        Me.chkUserDept1Require.Text = "Require"
        '
        'chkUserDept2Require
        '
        Me.chkUserDept2Require.Enabled = False
        Me.chkUserDept2Require.Location = New System.Drawing.Point(282, 413)
        Me.chkUserDept2Require.Name = "chkUserDept2Require"
        Me.chkUserDept2Require.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDept2Require.TabIndex = 35
        Me.chkUserDept2Require.Text = "Require"
        '
        'txtUserUser2Label
        '
        Me.txtUserUser2Label.Enabled = False
        Me.txtUserUser2Label.Location = New System.Drawing.Point(106, 353)
        Me.txtUserUser2Label.MaxLength = 100
        Me.txtUserUser2Label.Name = "txtUserUser2Label"
        Me.txtUserUser2Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserUser2Label.TabIndex = 28
        '
        'chkUserUser2Label
        '
        Me.chkUserUser2Label.Location = New System.Drawing.Point(16, 357)
        Me.chkUserUser2Label.Name = "chkUserUser2Label"
        Me.chkUserUser2Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserUser2Label.TabIndex = 27
        Me.chkUserUser2Label.Text = "User"
        '
        'txtUserUser1Label
        '
        Me.txtUserUser1Label.Enabled = False
        Me.txtUserUser1Label.Location = New System.Drawing.Point(106, 329)
        Me.txtUserUser1Label.MaxLength = 100
        Me.txtUserUser1Label.Name = "txtUserUser1Label"
        Me.txtUserUser1Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserUser1Label.TabIndex = 25
        '
        'chkUserUser1Label
        '
        Me.chkUserUser1Label.Location = New System.Drawing.Point(16, 333)
        Me.chkUserUser1Label.Name = "chkUserUser1Label"
        Me.chkUserUser1Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserUser1Label.TabIndex = 24
        Me.chkUserUser1Label.Text = "User"
        '
        'chkUserUser1Require
        '
        Me.chkUserUser1Require.Enabled = False
        Me.chkUserUser1Require.Location = New System.Drawing.Point(282, 333)
        Me.chkUserUser1Require.Name = "chkUserUser1Require"
        Me.chkUserUser1Require.Size = New System.Drawing.Size(64, 16)
        Me.chkUserUser1Require.TabIndex = 26
        Me.chkUserUser1Require.Text = "Require"
        '
        'chkUserUser2Require
        '
        Me.chkUserUser2Require.Enabled = False
        Me.chkUserUser2Require.Location = New System.Drawing.Point(282, 357)
        Me.chkUserUser2Require.Name = "chkUserUser2Require"
        Me.chkUserUser2Require.Size = New System.Drawing.Size(64, 16)
        Me.chkUserUser2Require.TabIndex = 29
        Me.chkUserUser2Require.Text = "Require"
        '
        'txtUserLookup1Label
        '
        EditorButton5.Text = "..."
        Me.txtUserLookup1Label.ButtonsRight.Add(EditorButton5)
        Me.txtUserLookup1Label.Enabled = False
        Me.txtUserLookup1Label.Location = New System.Drawing.Point(106, 56)
        Me.txtUserLookup1Label.MaxLength = 100
        Me.txtUserLookup1Label.Name = "txtUserLookup1Label"
        Me.txtUserLookup1Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserLookup1Label.TabIndex = 7
        '
        'chkUserLookup1Label
        '
        Me.chkUserLookup1Label.Location = New System.Drawing.Point(16, 61)
        Me.chkUserLookup1Label.Name = "chkUserLookup1Label"
        Me.chkUserLookup1Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup1Label.TabIndex = 6
        Me.chkUserLookup1Label.Text = "Lookup"
        '
        'chkUserLookup1LabelRequire
        '
        Me.chkUserLookup1LabelRequire.Enabled = False
        Me.chkUserLookup1LabelRequire.Location = New System.Drawing.Point(282, 60)
        Me.chkUserLookup1LabelRequire.Name = "chkUserLookup1LabelRequire"
        Me.chkUserLookup1LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup1LabelRequire.TabIndex = 8
        Me.chkUserLookup1LabelRequire.Text = "Require"
        '
        'chkUserLookup3Label
        '
        Me.chkUserLookup3Label.Location = New System.Drawing.Point(16, 109)
        Me.chkUserLookup3Label.Name = "chkUserLookup3Label"
        Me.chkUserLookup3Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup3Label.TabIndex = 12
        Me.chkUserLookup3Label.Text = "Lookup"
        '
        'txtUserLookup4Label
        '
        EditorButton6.Text = "..."
        Me.txtUserLookup4Label.ButtonsRight.Add(EditorButton6)
        Me.txtUserLookup4Label.Enabled = False
        Me.txtUserLookup4Label.Location = New System.Drawing.Point(106, 128)
        Me.txtUserLookup4Label.MaxLength = 100
        Me.txtUserLookup4Label.Name = "txtUserLookup4Label"
        Me.txtUserLookup4Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserLookup4Label.TabIndex = 16
        '
        'chkUserLookup4Label
        '
        Me.chkUserLookup4Label.Location = New System.Drawing.Point(16, 133)
        Me.chkUserLookup4Label.Name = "chkUserLookup4Label"
        Me.chkUserLookup4Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup4Label.TabIndex = 15
        Me.chkUserLookup4Label.Text = "Lookup"
        '
        'txtUserLookup3Label
        '
        EditorButton7.Text = "..."
        Me.txtUserLookup3Label.ButtonsRight.Add(EditorButton7)
        Me.txtUserLookup3Label.Enabled = False
        Me.txtUserLookup3Label.Location = New System.Drawing.Point(106, 104)
        Me.txtUserLookup3Label.MaxLength = 100
        Me.txtUserLookup3Label.Name = "txtUserLookup3Label"
        Me.txtUserLookup3Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserLookup3Label.TabIndex = 13
        '
        'chkUserLookup3LabelRequire
        '
        Me.chkUserLookup3LabelRequire.Enabled = False
        Me.chkUserLookup3LabelRequire.Location = New System.Drawing.Point(282, 108)
        Me.chkUserLookup3LabelRequire.Name = "chkUserLookup3LabelRequire"
        Me.chkUserLookup3LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup3LabelRequire.TabIndex = 14
        Me.chkUserLookup3LabelRequire.Text = "Require"
        '
        'chkUserLookup4LabelRequire
        '
        Me.chkUserLookup4LabelRequire.Enabled = False
        Me.chkUserLookup4LabelRequire.Location = New System.Drawing.Point(282, 132)
        Me.chkUserLookup4LabelRequire.Name = "chkUserLookup4LabelRequire"
        Me.chkUserLookup4LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup4LabelRequire.TabIndex = 17
        Me.chkUserLookup4LabelRequire.Text = "Require"
        '
        'chkUserText2LabelRequire
        '
        Me.chkUserText2LabelRequire.Enabled = False
        Me.chkUserText2LabelRequire.Location = New System.Drawing.Point(282, 28)
        Me.chkUserText2LabelRequire.Name = "chkUserText2LabelRequire"
        Me.chkUserText2LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserText2LabelRequire.TabIndex = 5
        Me.chkUserText2LabelRequire.Text = "Require"
        '
        'chkUserText1LabelRequire
        '
        Me.chkUserText1LabelRequire.Enabled = False
        Me.chkUserText1LabelRequire.Location = New System.Drawing.Point(282, 4)
        Me.chkUserText1LabelRequire.Name = "chkUserText1LabelRequire"
        Me.chkUserText1LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserText1LabelRequire.TabIndex = 2
        Me.chkUserText1LabelRequire.Text = "Require"
        '
        'txtUserDate2Label
        '
        Me.txtUserDate2Label.Enabled = False
        Me.txtUserDate2Label.Location = New System.Drawing.Point(106, 296)
        Me.txtUserDate2Label.MaxLength = 100
        Me.txtUserDate2Label.Name = "txtUserDate2Label"
        Me.txtUserDate2Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserDate2Label.TabIndex = 22
        '
        'chkUserDate2Label
        '
        Me.chkUserDate2Label.Location = New System.Drawing.Point(16, 300)
        Me.chkUserDate2Label.Name = "chkUserDate2Label"
        Me.chkUserDate2Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDate2Label.TabIndex = 21
        Me.chkUserDate2Label.Text = "Date"
        '
        'txtUserDate1Label
        '
        Me.txtUserDate1Label.Enabled = False
        Me.txtUserDate1Label.Location = New System.Drawing.Point(106, 272)
        Me.txtUserDate1Label.MaxLength = 100
        Me.txtUserDate1Label.Name = "txtUserDate1Label"
        Me.txtUserDate1Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserDate1Label.TabIndex = 19
        '
        'chkUserDate1Label
        '
        Me.chkUserDate1Label.Location = New System.Drawing.Point(16, 276)
        Me.chkUserDate1Label.Name = "chkUserDate1Label"
        Me.chkUserDate1Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDate1Label.TabIndex = 18
        Me.chkUserDate1Label.Text = "Date"
        '
        'txtUserText2Label
        '
        Me.txtUserText2Label.Enabled = False
        Me.txtUserText2Label.Location = New System.Drawing.Point(106, 24)
        Me.txtUserText2Label.MaxLength = 100
        Me.txtUserText2Label.Name = "txtUserText2Label"
        Me.txtUserText2Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserText2Label.TabIndex = 4
        '
        'txtUserText1Label
        '
        Me.txtUserText1Label.Enabled = False
        Me.txtUserText1Label.Location = New System.Drawing.Point(106, 0)
        Me.txtUserText1Label.MaxLength = 100
        Me.txtUserText1Label.Name = "txtUserText1Label"
        Me.txtUserText1Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserText1Label.TabIndex = 1
        '
        'chkUserText1Label
        '
        Me.chkUserText1Label.Location = New System.Drawing.Point(16, 5)
        Me.chkUserText1Label.Name = "chkUserText1Label"
        Me.chkUserText1Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserText1Label.TabIndex = 0
        Me.chkUserText1Label.Text = "Text"
        '
        'txtUserLookup2Label
        '
        EditorButton8.Text = "..."
        Me.txtUserLookup2Label.ButtonsRight.Add(EditorButton8)
        Me.txtUserLookup2Label.Enabled = False
        Me.txtUserLookup2Label.Location = New System.Drawing.Point(106, 80)
        Me.txtUserLookup2Label.MaxLength = 100
        Me.txtUserLookup2Label.Name = "txtUserLookup2Label"
        Me.txtUserLookup2Label.Size = New System.Drawing.Size(168, 21)
        Me.txtUserLookup2Label.TabIndex = 10
        '
        'chkUserLookup2Label
        '
        Me.chkUserLookup2Label.Location = New System.Drawing.Point(16, 85)
        Me.chkUserLookup2Label.Name = "chkUserLookup2Label"
        Me.chkUserLookup2Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup2Label.TabIndex = 9
        Me.chkUserLookup2Label.Text = "Lookup"
        '
        'chkUserText2Label
        '
        Me.chkUserText2Label.Location = New System.Drawing.Point(16, 29)
        Me.chkUserText2Label.Name = "chkUserText2Label"
        Me.chkUserText2Label.Size = New System.Drawing.Size(64, 16)
        Me.chkUserText2Label.TabIndex = 3
        Me.chkUserText2Label.Text = "Text"
        '
        'chkUserLookup2LabelRequire
        '
        Me.chkUserLookup2LabelRequire.Enabled = False
        Me.chkUserLookup2LabelRequire.Location = New System.Drawing.Point(282, 84)
        Me.chkUserLookup2LabelRequire.Name = "chkUserLookup2LabelRequire"
        Me.chkUserLookup2LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserLookup2LabelRequire.TabIndex = 11
        Me.chkUserLookup2LabelRequire.Text = "Require"
        '
        'chkUserDate1LabelRequire
        '
        Me.chkUserDate1LabelRequire.Enabled = False
        Me.chkUserDate1LabelRequire.Location = New System.Drawing.Point(282, 276)
        Me.chkUserDate1LabelRequire.Name = "chkUserDate1LabelRequire"
        Me.chkUserDate1LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDate1LabelRequire.TabIndex = 20
        Me.chkUserDate1LabelRequire.Text = "Require"
        '
        'chkUserDate2LabelRequire
        '
        Me.chkUserDate2LabelRequire.Enabled = False
        Me.chkUserDate2LabelRequire.Location = New System.Drawing.Point(282, 300)
        Me.chkUserDate2LabelRequire.Name = "chkUserDate2LabelRequire"
        Me.chkUserDate2LabelRequire.Size = New System.Drawing.Size(64, 16)
        Me.chkUserDate2LabelRequire.TabIndex = 23
        Me.chkUserDate2LabelRequire.Text = "Require"
        '
        'pgeLookup
        '
        Me.pgeLookup.Controls.Add(Me.gridLegiLookup)
        Me.pgeLookup.Controls.Add(Me.pnlLookupFooter)
        Me.pgeLookup.Location = New System.Drawing.Point(-10000, -10000)
        Me.pgeLookup.Name = "pgeLookup"
        Me.pgeLookup.Size = New System.Drawing.Size(492, 450)
        '
        'gridLegiLookup
        '
        Me.gridLegiLookup.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance28.BackColor = System.Drawing.Color.White
        Me.gridLegiLookup.DisplayLayout.Appearance = Appearance28
        Me.gridLegiLookup.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridBand1.AddButtonCaption = "UserDepartment"
        UltraGridBand1.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.FixedAddRowOnTop
        UltraGridBand1.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        UltraGridBand1.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridLegiLookup.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridLegiLookup.DisplayLayout.MaxBandDepth = 1
        Me.gridLegiLookup.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnBottom
        Me.gridLegiLookup.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridLegiLookup.DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.[True]
        Appearance29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridLegiLookup.DisplayLayout.Override.CellAppearance = Appearance29
        Me.gridLegiLookup.DisplayLayout.Override.CellPadding = 0
        Appearance30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.gridLegiLookup.DisplayLayout.Override.RowAppearance = Appearance30
        Appearance31.BackColor = System.Drawing.Color.White
        Me.gridLegiLookup.DisplayLayout.Override.TemplateAddRowAppearance = Appearance31
        Appearance32.BackColor = System.Drawing.Color.White
        Me.gridLegiLookup.DisplayLayout.Override.TemplateAddRowCellAppearance = Appearance32
        Me.gridLegiLookup.DisplayLayout.ScrollBounds = Infragistics.Win.UltraWinGrid.ScrollBounds.ScrollToFill
        Me.gridLegiLookup.DisplayLayout.TabNavigation = Infragistics.Win.UltraWinGrid.TabNavigation.NextControlOnLastCell
        UltraValueList1.Key = "Sponsor"
        UltraValueList1.PreferredDropDownSize = New System.Drawing.Size(0, 0)
        UltraValueList1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.gridLegiLookup.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {UltraValueList1})
        Me.gridLegiLookup.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridLegiLookup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridLegiLookup.EditModeOnEnter = True
        Me.gridLegiLookup.ExcelArrowNavigation = True
        Me.gridLegiLookup.Location = New System.Drawing.Point(0, 0)
        Me.gridLegiLookup.Name = "gridLegiLookup"
        Me.gridLegiLookup.Size = New System.Drawing.Size(492, 418)
        Me.gridLegiLookup.TabIndex = 0
        '
        'pnlLookupFooter
        '
        Me.pnlLookupFooter.Controls.Add(Me.cmdLookupReturn)
        Me.pnlLookupFooter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLookupFooter.Location = New System.Drawing.Point(0, 418)
        Me.pnlLookupFooter.Name = "pnlLookupFooter"
        Me.pnlLookupFooter.Size = New System.Drawing.Size(492, 32)
        Me.pnlLookupFooter.TabIndex = 1
        '
        'cmdLookupReturn
        '
        Appearance5.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        Me.cmdLookupReturn.Appearance = Appearance5
        Me.cmdLookupReturn.Location = New System.Drawing.Point(8, 4)
        Me.cmdLookupReturn.Name = "cmdLookupReturn"
        Me.cmdLookupReturn.Size = New System.Drawing.Size(116, 24)
        Me.cmdLookupReturn.TabIndex = 0
        Me.cmdLookupReturn.Text = "Back to Fields"
        '
        'lblLegiFileTypeName
        '
        Me.lblLegiFileTypeName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegiFileTypeName.Location = New System.Drawing.Point(14, 35)
        Me.lblLegiFileTypeName.Name = "lblLegiFileTypeName"
        Me.lblLegiFileTypeName.Size = New System.Drawing.Size(112, 16)
        Me.lblLegiFileTypeName.TabIndex = 0
        Me.lblLegiFileTypeName.Text = "Type Name"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(412, 31)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 28
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(412, 59)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 29
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdNext.Location = New System.Drawing.Point(412, 87)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(92, 23)
        Me.cmdNext.TabIndex = 30
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkInactive
        '
        Me.chkInactive.BackColor = System.Drawing.Color.Transparent
        Me.chkInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactive.Location = New System.Drawing.Point(416, 128)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(60, 20)
        Me.chkInactive.TabIndex = 25
        Me.chkInactive.TabStop = False
        Me.chkInactive.Text = "Inactive"
        '
        'lblTitle
        '
        Appearance7.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance7.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance7.BackGradientStyle = Infragistics.Win.GradientStyle.BackwardDiagonal
        Appearance7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance7.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance7
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(527, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Legislative File Type"
        '
        'txtLegiFileTypeName
        '
        Me.txtLegiFileTypeName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtLegiFileTypeName.Location = New System.Drawing.Point(130, 31)
        Me.txtLegiFileTypeName.MaxLength = 50
        Me.txtLegiFileTypeName.Name = "txtLegiFileTypeName"
        Me.txtLegiFileTypeName.RequiredField = True
        Me.txtLegiFileTypeName.Size = New System.Drawing.Size(260, 21)
        Me.txtLegiFileTypeName.TabIndex = 1
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(428, 266)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(44, 23)
        Me.cmdClose.TabIndex = 16
        Me.cmdClose.Text = "Close"
        Me.cmdClose.Visible = False
        '
        'tbForm
        '
        Me.tbForm.DesignerFlags = 0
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
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool3})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        PopupMenuTool6.SharedPropsInternal.Caption = "File"
        ButtonTool19.InstanceProps.IsFirstInGroup = True
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool19})
        Appearance8.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        ButtonTool20.SharedPropsInternal.AppearancesSmall.Appearance = Appearance8
        ButtonTool20.SharedPropsInternal.Caption = "Save Legislative File Type"
        ButtonTool20.SharedPropsInternal.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool6, ButtonTool20})
        '
        'frmLegiFileType_Fill_Panel
        '
        Me.frmLegiFileType_Fill_Panel.AutoScroll = True
        Me.frmLegiFileType_Fill_Panel.AutoScrollMargin = New System.Drawing.Size(12, 12)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblResDiscussionGlobal)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblResCommentsGlobal)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblResBodyGlobal)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboResDiscussionPermissions)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboResCommentsPermissions)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblResDiscussionPermissions)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblResCommentsPermissions)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblResBodyPermission)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboResBodyPermissions)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label9)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label10)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblUserFieldsHeader)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.btnFormatHelp)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblFormatWarning)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkRenumber)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.tabMain)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label8)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label6)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label7)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label4)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label5)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label13)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblHeader)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboFormalNumResetPolicy)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label3)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboVotePassBasisID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label2)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboFullNumFormat)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.Label1)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkRequireProject)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkRequireBody)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblDiscussionTemplateID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboDiscussionTemplateID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblMeetingGroupID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboMeetingGroupID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkRequireSponsor)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkRequireFinancialImpact)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkRequireFunctionalCategory)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblAppendixTemplateID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboAppendixTemplateID)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblDefineVoteResult)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.txtNumPrefix)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblNumPrefix)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.txtPluralName)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblPluralName)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cmdClose)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.txtLegiFileTypeName)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblLegiFileTypeName)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.lblPrintoutTemplate)
        Me.frmLegiFileType_Fill_Panel.Controls.Add(Me.cboPrintoutTemplate)
        Me.frmLegiFileType_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmLegiFileType_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmLegiFileType_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmLegiFileType_Fill_Panel.Name = "frmLegiFileType_Fill_Panel"
        Me.frmLegiFileType_Fill_Panel.Size = New System.Drawing.Size(544, 1006)
        Me.frmLegiFileType_Fill_Panel.TabIndex = 0
        '
        'lblResDiscussionGlobal
        '
        Appearance9.FontData.SizeInPoints = 7.0!
        Appearance9.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance9.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance9.TextVAlignAsString = "Middle"
        Me.lblResDiscussionGlobal.Appearance = Appearance9
        Me.lblResDiscussionGlobal.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblResDiscussionGlobal.Location = New System.Drawing.Point(130, 395)
        Me.lblResDiscussionGlobal.Name = "lblResDiscussionGlobal"
        Me.lblResDiscussionGlobal.Size = New System.Drawing.Size(269, 16)
        Me.lblResDiscussionGlobal.TabIndex = 48
        Me.lblResDiscussionGlobal.Text = "Global"
        '
        'lblResCommentsGlobal
        '
        Appearance6.FontData.SizeInPoints = 7.0!
        Appearance6.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance6.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance6.TextVAlignAsString = "Middle"
        Me.lblResCommentsGlobal.Appearance = Appearance6
        Me.lblResCommentsGlobal.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblResCommentsGlobal.Location = New System.Drawing.Point(130, 436)
        Me.lblResCommentsGlobal.Name = "lblResCommentsGlobal"
        Me.lblResCommentsGlobal.Size = New System.Drawing.Size(269, 16)
        Me.lblResCommentsGlobal.TabIndex = 47
        Me.lblResCommentsGlobal.Text = "Global"
        '
        'lblResBodyGlobal
        '
        Appearance10.FontData.SizeInPoints = 7.0!
        Appearance10.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance10.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance10.TextVAlignAsString = "Middle"
        Me.lblResBodyGlobal.Appearance = Appearance10
        Me.lblResBodyGlobal.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblResBodyGlobal.Location = New System.Drawing.Point(130, 475)
        Me.lblResBodyGlobal.Name = "lblResBodyGlobal"
        Me.lblResBodyGlobal.Size = New System.Drawing.Size(269, 16)
        Me.lblResBodyGlobal.TabIndex = 46
        Me.lblResBodyGlobal.Text = "Global"
        '
        'cboResDiscussionPermissions
        '
        Me.cboResDiscussionPermissions.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboResDiscussionPermissions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboResDiscussionPermissions.Location = New System.Drawing.Point(130, 373)
        Me.cboResDiscussionPermissions.Name = "cboResDiscussionPermissions"
        Me.cboResDiscussionPermissions.SelectedValue = Nothing
        Me.cboResDiscussionPermissions.Size = New System.Drawing.Size(269, 21)
        Me.cboResDiscussionPermissions.TabIndex = 45
        UltraToolTipInfo1.ToolTipText = "ToolTipText: Determines who is able to read and write the <Field> for <Type>"
        UltraToolTipInfo1.ToolTipTitle = "Field Security"
        Me.tipMain.SetUltraToolTip(Me.cboResDiscussionPermissions, UltraToolTipInfo1)
        '
        'cboResCommentsPermissions
        '
        Me.cboResCommentsPermissions.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboResCommentsPermissions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboResCommentsPermissions.Location = New System.Drawing.Point(130, 414)
        Me.cboResCommentsPermissions.Name = "cboResCommentsPermissions"
        Me.cboResCommentsPermissions.SelectedValue = Nothing
        Me.cboResCommentsPermissions.Size = New System.Drawing.Size(269, 21)
        Me.cboResCommentsPermissions.TabIndex = 44
        UltraToolTipInfo2.ToolTipText = "ToolTipText: Determines who is able to read and write the <Field> for <Type>"
        UltraToolTipInfo2.ToolTipTitle = "Field Security"
        Me.tipMain.SetUltraToolTip(Me.cboResCommentsPermissions, UltraToolTipInfo2)
        '
        'lblResDiscussionPermissions
        '
        Me.lblResDiscussionPermissions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResDiscussionPermissions.Location = New System.Drawing.Point(18, 378)
        Me.lblResDiscussionPermissions.Name = "lblResDiscussionPermissions"
        Me.lblResDiscussionPermissions.Size = New System.Drawing.Size(112, 16)
        Me.lblResDiscussionPermissions.TabIndex = 43
        Me.lblResDiscussionPermissions.Text = "Discussion"
        UltraToolTipInfo3.ToolTipText = "Determines who is able to read and write the <Field> for <Type>"
        UltraToolTipInfo3.ToolTipTitle = "Field Security"
        Me.tipMain.SetUltraToolTip(Me.lblResDiscussionPermissions, UltraToolTipInfo3)
        Me.lblResDiscussionPermissions.WrapText = False
        '
        'lblResCommentsPermissions
        '
        Me.lblResCommentsPermissions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResCommentsPermissions.Location = New System.Drawing.Point(18, 419)
        Me.lblResCommentsPermissions.Name = "lblResCommentsPermissions"
        Me.lblResCommentsPermissions.Size = New System.Drawing.Size(112, 16)
        Me.lblResCommentsPermissions.TabIndex = 42
        Me.lblResCommentsPermissions.Text = "Comments"
        UltraToolTipInfo4.ToolTipText = "Determines who is able to read and write the <Field> for <Type>"
        UltraToolTipInfo4.ToolTipTitle = "Field Security"
        Me.tipMain.SetUltraToolTip(Me.lblResCommentsPermissions, UltraToolTipInfo4)
        Me.lblResCommentsPermissions.WrapText = False
        '
        'lblResBodyPermission
        '
        Me.lblResBodyPermission.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResBodyPermission.Location = New System.Drawing.Point(18, 458)
        Me.lblResBodyPermission.Name = "lblResBodyPermission"
        Me.lblResBodyPermission.Size = New System.Drawing.Size(111, 17)
        Me.lblResBodyPermission.TabIndex = 40
        Me.lblResBodyPermission.Text = "Body"
        UltraToolTipInfo5.ToolTipText = "Determines who is able to read and write the <Field> for <Type>"
        UltraToolTipInfo5.ToolTipTitle = "Field Security"
        Me.tipMain.SetUltraToolTip(Me.lblResBodyPermission, UltraToolTipInfo5)
        Me.lblResBodyPermission.WrapText = False
        '
        'cboResBodyPermissions
        '
        Me.cboResBodyPermissions.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboResBodyPermissions.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboResBodyPermissions.Location = New System.Drawing.Point(130, 454)
        Me.cboResBodyPermissions.Name = "cboResBodyPermissions"
        Me.cboResBodyPermissions.SelectedValue = Nothing
        Me.cboResBodyPermissions.Size = New System.Drawing.Size(269, 21)
        Me.cboResBodyPermissions.TabIndex = 41
        UltraToolTipInfo6.ToolTipText = "ToolTipText: Determines who is able to read and write the <Field> for <Type>"
        UltraToolTipInfo6.ToolTipTitle = "Field Security"
        Me.tipMain.SetUltraToolTip(Me.cboResBodyPermissions, UltraToolTipInfo6)
        '
        'Label9
        '
        Me.Label9.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(162, 360)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(247, 1)
        Me.Label9.TabIndex = 39
        '
        'Label10
        '
        Appearance11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label10.Appearance = Appearance11
        Me.Label10.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(3, 353)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(148, 19)
        Me.Label10.TabIndex = 38
        Me.Label10.Text = "Document Field Permissions"
        '
        'lblUserFieldsHeader
        '
        Appearance12.BackColor = System.Drawing.SystemColors.Control
        Appearance12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblUserFieldsHeader.Appearance = Appearance12
        Me.lblUserFieldsHeader.AutoSize = True
        Me.lblUserFieldsHeader.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserFieldsHeader.Location = New System.Drawing.Point(3, 709)
        Me.lblUserFieldsHeader.Name = "lblUserFieldsHeader"
        Me.lblUserFieldsHeader.Size = New System.Drawing.Size(61, 14)
        Me.lblUserFieldsHeader.TabIndex = 34
        Me.lblUserFieldsHeader.Text = "User Fields"
        Me.lblUserFieldsHeader.WrapText = False
        '
        'btnFormatHelp
        '
        Appearance13.Image = CType(resources.GetObject("Appearance19.Image"), Object)
        Me.btnFormatHelp.Appearance = Appearance13
        Me.btnFormatHelp.ButtonStyle = Infragistics.Win.UIElementButtonStyle.Borderless
        Appearance14.BorderColor = System.Drawing.SystemColors.Control
        Me.btnFormatHelp.HotTrackAppearance = Appearance14
        Me.btnFormatHelp.Location = New System.Drawing.Point(369, 107)
        Me.btnFormatHelp.Name = "btnFormatHelp"
        Me.btnFormatHelp.Size = New System.Drawing.Size(26, 22)
        Me.btnFormatHelp.TabIndex = 37
        Me.btnFormatHelp.UseAppStyling = False
        Me.btnFormatHelp.UseFlatMode = Infragistics.Win.DefaultableBoolean.[True]
        Me.btnFormatHelp.UseOsThemes = Infragistics.Win.DefaultableBoolean.[False]
        '
        'lblFormatWarning
        '
        Appearance15.FontData.SizeInPoints = 7.0!
        Appearance15.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance15.Image = Global.MinuteTraq.My.Resources.Resources.warning
        Appearance15.ImageVAlign = Infragistics.Win.VAlign.Middle
        Appearance15.TextVAlignAsString = "Middle"
        Me.lblFormatWarning.Appearance = Appearance15
        Me.lblFormatWarning.ImageSize = New System.Drawing.Size(24, 24)
        Me.lblFormatWarning.Location = New System.Drawing.Point(130, 207)
        Me.lblFormatWarning.Name = "lblFormatWarning"
        Me.lblFormatWarning.Size = New System.Drawing.Size(198, 27)
        Me.lblFormatWarning.TabIndex = 36
        Me.lblFormatWarning.Text = "Changes to the Format will not affect previously numbered documents"
        '
        'chkRenumber
        '
        Me.chkRenumber.BackColor = System.Drawing.Color.Transparent
        Me.chkRenumber.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRenumber.Location = New System.Drawing.Point(130, 183)
        Me.chkRenumber.Name = "chkRenumber"
        Me.chkRenumber.Size = New System.Drawing.Size(207, 18)
        Me.chkRenumber.TabIndex = 10
        Me.chkRenumber.Text = "Reformat All Numbered Documents"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.UltraTabSharedControlsPage1)
        Me.tabMain.Controls.Add(Me.pgeRefFields)
        Me.tabMain.Controls.Add(Me.pgeLookup)
        Me.tabMain.Location = New System.Drawing.Point(12, 729)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SharedControlsPage = Me.UltraTabSharedControlsPage1
        Me.tabMain.Size = New System.Drawing.Size(492, 450)
        Me.tabMain.Style = Infragistics.Win.UltraWinTabControl.UltraTabControlStyle.Office2007Ribbon
        Me.tabMain.TabIndex = 27
        UltraTab1.Key = "LookupFields"
        UltraTab1.TabPage = Me.pgeRefFields
        UltraTab1.Text = "LookupFields"
        UltraTab2.Key = "Lookup"
        UltraTab2.TabPage = Me.pgeLookup
        UltraTab2.Text = "Lookup"
        Me.tabMain.Tabs.AddRange(New Infragistics.Win.UltraWinTabControl.UltraTab() {UltraTab1, UltraTab2})
        '
        'UltraTabSharedControlsPage1
        '
        Me.UltraTabSharedControlsPage1.Location = New System.Drawing.Point(-10000, -10000)
        Me.UltraTabSharedControlsPage1.Name = "UltraTabSharedControlsPage1"
        Me.UltraTabSharedControlsPage1.Size = New System.Drawing.Size(492, 450)
        '
        'Label8
        '
        Me.Label8.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(73, 715)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(339, 1)
        Me.Label8.TabIndex = 35
        '
        'Label6
        '
        Me.Label6.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(124, 516)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(288, 1)
        Me.Label6.TabIndex = 33
        '
        'Label7
        '
        Appearance16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label7.Appearance = Appearance16
        Me.Label7.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(3, 511)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 16)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Rules && Vote Results"
        '
        'Label4
        '
        Me.Label4.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(57, 240)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(344, 1)
        Me.Label4.TabIndex = 31
        '
        'Label5
        '
        Appearance17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Label5.Appearance = Appearance17
        Me.Label5.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(3, 234)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 16)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Templates"
        '
        'Label13
        '
        Me.Label13.BackColorInternal = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(95, 95)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(306, 1)
        Me.Label13.TabIndex = 29
        '
        'lblHeader
        '
        Appearance18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.lblHeader.Appearance = Appearance18
        Me.lblHeader.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHeader.Location = New System.Drawing.Point(3, 87)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(104, 16)
        Me.lblHeader.TabIndex = 28
        Me.lblHeader.Text = "Formal Numbering"
        '
        'cboFormalNumResetPolicy
        '
        Me.cboFormalNumResetPolicy.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboFormalNumResetPolicy.Location = New System.Drawing.Point(130, 129)
        Me.cboFormalNumResetPolicy.Name = "cboFormalNumResetPolicy"
        Me.cboFormalNumResetPolicy.NotInListMessage = "[Text] is not in the Reset Policy list."
        Me.cboFormalNumResetPolicy.Nullable = False
        Me.cboFormalNumResetPolicy.NullText = "Default"
        Appearance27.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.cboFormalNumResetPolicy.NullTextAppearance = Appearance27
        Me.cboFormalNumResetPolicy.SelectedValue = Nothing
        Me.cboFormalNumResetPolicy.Size = New System.Drawing.Size(260, 21)
        Me.cboFormalNumResetPolicy.TabIndex = 7
        Me.cboFormalNumResetPolicy.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo7.ToolTipText = "Determines when the formal numbers start from 1 again."
        UltraToolTipInfo7.ToolTipTitle = "Template Set Override"
        Me.tipMain.SetUltraToolTip(Me.cboFormalNumResetPolicy, UltraToolTipInfo7)
        '
        'Label3
        '
        Me.Label3.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(15, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Reset"
        UltraToolTipInfo8.ToolTipText = "Determines when the formal numbers start from 1 again."
        UltraToolTipInfo8.ToolTipTitle = "Template Set Override"
        Me.tipMain.SetUltraToolTip(Me.Label3, UltraToolTipInfo8)
        '
        'cboVotePassBasisID
        '
        Me.cboVotePassBasisID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboVotePassBasisID.Location = New System.Drawing.Point(141, 556)
        Me.cboVotePassBasisID.Name = "cboVotePassBasisID"
        Me.cboVotePassBasisID.NotInListMessage = "[Text] is not in the Vote Pass Basis list."
        Me.cboVotePassBasisID.NullText = "Default"
        Appearance33.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.cboVotePassBasisID.NullTextAppearance = Appearance33
        Me.cboVotePassBasisID.SelectedValue = Nothing
        Me.cboVotePassBasisID.Size = New System.Drawing.Size(260, 21)
        Me.cboVotePassBasisID.TabIndex = 20
        Me.cboVotePassBasisID.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo9.ToolTipText = "If you select a template set here then it will override the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "template set that is use" & _
            "d for generating at the meeting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "group level."
        UltraToolTipInfo9.ToolTipTitle = "Template Set Override"
        Me.tipMain.SetUltraToolTip(Me.cboVotePassBasisID, UltraToolTipInfo9)
        '
        'Label2
        '
        Me.Label2.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(25, 560)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Vote Pass Basis"
        UltraToolTipInfo10.ToolTipText = "If you select a template set here then it will override the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "template set that is use" & _
            "d for generating at the meeting" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "group level."
        UltraToolTipInfo10.ToolTipTitle = "Template Set Override"
        Me.tipMain.SetUltraToolTip(Me.Label2, UltraToolTipInfo10)
        '
        'cboFullNumFormat
        '
        Me.cboFullNumFormat.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboFullNumFormat.DropDownButtonDisplayStyle = Infragistics.Win.ButtonDisplayStyle.OnFocus
        Me.cboFullNumFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        ValueListItem1.DataValue = ""
        ValueListItem1.DisplayText = "(Default)"
        ValueListItem2.DataValue = "{DATE:yy}-{NUM}-{PRE}"
        ValueListItem2.DisplayText = "{DATE:yy}-{NUM}-{PRE}"
        ValueListItem3.DataValue = "{DATE}-{PRE}-{NUM}"
        ValueListItem3.DisplayText = "{DATE}-{PRE}-{NUM}"
        ValueListItem4.DataValue = "{PRE}-{DATE}-{NUM}"
        ValueListItem4.DisplayText = "{PRE}-{DATE}-{NUM}"
        ValueListItem5.DataValue = "{PRE}-{NUM}-{DATE}"
        ValueListItem5.DisplayText = "{PRE}-{NUM}-{DATE}"
        ValueListItem6.DataValue = "{PRE}-{OPSTART:yy}-{OPEND:yy}-{NUM}"
        ValueListItem6.DisplayText = "{PRE}-{OPSTART:yy}-{OPEND:yy}-{NUM}"
        Me.cboFullNumFormat.Items.AddRange(New Infragistics.Win.ValueListItem() {ValueListItem1, ValueListItem2, ValueListItem3, ValueListItem4, ValueListItem5, ValueListItem6})
        Me.cboFullNumFormat.LimitToList = False
        Me.cboFullNumFormat.Location = New System.Drawing.Point(130, 157)
        Me.cboFullNumFormat.MaxLength = 50
        Me.cboFullNumFormat.Name = "cboFullNumFormat"
        Me.cboFullNumFormat.RequiredField = True
        Me.cboFullNumFormat.SelectedValue = Nothing
        Me.cboFullNumFormat.Size = New System.Drawing.Size(260, 21)
        Me.cboFullNumFormat.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboFullNumFormat.TabIndex = 9
        UltraToolTipInfo11.ToolTipText = resources.GetString("UltraToolTipInfo11.ToolTipText")
        UltraToolTipInfo11.ToolTipTitle = "Full Number Format"
        Me.tipMain.SetUltraToolTip(Me.cboFullNumFormat, UltraToolTipInfo11)
        '
        'Label1
        '
        Me.Label1.BackColorInternal = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(15, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(112, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Format"
        '
        'chkRequireProject
        '
        Me.chkRequireProject.BackColor = System.Drawing.Color.Transparent
        Me.chkRequireProject.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequireProject.Location = New System.Drawing.Point(27, 610)
        Me.chkRequireProject.Name = "chkRequireProject"
        Me.chkRequireProject.Size = New System.Drawing.Size(226, 16)
        Me.chkRequireProject.TabIndex = 24
        Me.chkRequireProject.Text = "Require Project"
        '
        'chkRequireBody
        '
        Me.chkRequireBody.BackColor = System.Drawing.Color.Transparent
        Me.chkRequireBody.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequireBody.Location = New System.Drawing.Point(27, 585)
        Me.chkRequireBody.Name = "chkRequireBody"
        Me.chkRequireBody.Size = New System.Drawing.Size(226, 16)
        Me.chkRequireBody.TabIndex = 21
        Me.chkRequireBody.Text = "Require Body"
        '
        'lblDiscussionTemplateID
        '
        Me.lblDiscussionTemplateID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDiscussionTemplateID.Location = New System.Drawing.Point(14, 256)
        Me.lblDiscussionTemplateID.Name = "lblDiscussionTemplateID"
        Me.lblDiscussionTemplateID.Size = New System.Drawing.Size(112, 16)
        Me.lblDiscussionTemplateID.TabIndex = 11
        Me.lblDiscussionTemplateID.Text = "Discussion"
        UltraToolTipInfo12.ToolTipText = "The Discussion Template is used to automatically fill the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "discussion field when creat" & _
            "ing a new legislative document."
        UltraToolTipInfo12.ToolTipTitle = "Discussion Template"
        Me.tipMain.SetUltraToolTip(Me.lblDiscussionTemplateID, UltraToolTipInfo12)
        '
        'cboDiscussionTemplateID
        '
        Me.cboDiscussionTemplateID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDiscussionTemplateID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboDiscussionTemplateID.Location = New System.Drawing.Point(130, 252)
        Me.cboDiscussionTemplateID.Name = "cboDiscussionTemplateID"
        Me.cboDiscussionTemplateID.SelectedValue = Nothing
        Me.cboDiscussionTemplateID.Size = New System.Drawing.Size(260, 21)
        Me.cboDiscussionTemplateID.TabIndex = 12
        UltraToolTipInfo13.ToolTipText = "The Discussion Template is used to automatically fill the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "discussion field when creat" & _
            "ing a new legislative document."
        UltraToolTipInfo13.ToolTipTitle = "Discussion Template"
        Me.tipMain.SetUltraToolTip(Me.cboDiscussionTemplateID, UltraToolTipInfo13)
        '
        'lblMeetingGroupID
        '
        Me.lblMeetingGroupID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroupID.Location = New System.Drawing.Point(25, 533)
        Me.lblMeetingGroupID.Name = "lblMeetingGroupID"
        Me.lblMeetingGroupID.Size = New System.Drawing.Size(112, 16)
        Me.lblMeetingGroupID.TabIndex = 17
        Me.lblMeetingGroupID.Text = "Final Meeting Group"
        UltraToolTipInfo14.ToolTipText = resources.GetString("UltraToolTipInfo14.ToolTipText")
        UltraToolTipInfo14.ToolTipTitle = "Final Meeting Group"
        Me.tipMain.SetUltraToolTip(Me.lblMeetingGroupID, UltraToolTipInfo14)
        '
        'cboMeetingGroupID
        '
        Me.cboMeetingGroupID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingGroupID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboMeetingGroupID.Location = New System.Drawing.Point(141, 529)
        Me.cboMeetingGroupID.Name = "cboMeetingGroupID"
        Me.cboMeetingGroupID.SelectedValue = Nothing
        Me.cboMeetingGroupID.Size = New System.Drawing.Size(260, 21)
        Me.cboMeetingGroupID.TabIndex = 18
        Me.cboMeetingGroupID.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo15.ToolTipText = resources.GetString("UltraToolTipInfo15.ToolTipText")
        UltraToolTipInfo15.ToolTipTitle = "Final Meeting Group"
        Me.tipMain.SetUltraToolTip(Me.cboMeetingGroupID, UltraToolTipInfo15)
        '
        'chkRequireSponsor
        '
        Me.chkRequireSponsor.BackColor = System.Drawing.Color.Transparent
        Me.chkRequireSponsor.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequireSponsor.Location = New System.Drawing.Point(259, 588)
        Me.chkRequireSponsor.Name = "chkRequireSponsor"
        Me.chkRequireSponsor.Size = New System.Drawing.Size(256, 16)
        Me.chkRequireSponsor.TabIndex = 22
        Me.chkRequireSponsor.Text = "Require Sponsor"
        '
        'chkRequireFinancialImpact
        '
        Me.chkRequireFinancialImpact.BackColor = System.Drawing.Color.Transparent
        Me.chkRequireFinancialImpact.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequireFinancialImpact.Location = New System.Drawing.Point(27, 632)
        Me.chkRequireFinancialImpact.Name = "chkRequireFinancialImpact"
        Me.chkRequireFinancialImpact.Size = New System.Drawing.Size(375, 16)
        Me.chkRequireFinancialImpact.TabIndex = 23
        Me.chkRequireFinancialImpact.Text = "Require Financial Impact"
        '
        'chkRequireFunctionalCategory
        '
        Me.chkRequireFunctionalCategory.BackColor = System.Drawing.Color.Transparent
        Me.chkRequireFunctionalCategory.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRequireFunctionalCategory.Location = New System.Drawing.Point(259, 610)
        Me.chkRequireFunctionalCategory.Name = "chkRequireFunctionalCategory"
        Me.chkRequireFunctionalCategory.Size = New System.Drawing.Size(256, 16)
        Me.chkRequireFunctionalCategory.TabIndex = 25
        Me.chkRequireFunctionalCategory.Text = "Require Function"
        '
        'lblAppendixTemplateID
        '
        Me.lblAppendixTemplateID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAppendixTemplateID.Location = New System.Drawing.Point(16, 311)
        Me.lblAppendixTemplateID.Name = "lblAppendixTemplateID"
        Me.lblAppendixTemplateID.Size = New System.Drawing.Size(112, 16)
        Me.lblAppendixTemplateID.TabIndex = 15
        Me.lblAppendixTemplateID.Text = "Appendix"
        UltraToolTipInfo16.ToolTipText = resources.GetString("UltraToolTipInfo16.ToolTipText")
        UltraToolTipInfo16.ToolTipTitle = "Appendix Template"
        Me.tipMain.SetUltraToolTip(Me.lblAppendixTemplateID, UltraToolTipInfo16)
        '
        'cboAppendixTemplateID
        '
        Me.cboAppendixTemplateID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboAppendixTemplateID.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboAppendixTemplateID.Location = New System.Drawing.Point(130, 307)
        Me.cboAppendixTemplateID.Name = "cboAppendixTemplateID"
        Me.cboAppendixTemplateID.SelectedValue = Nothing
        Me.cboAppendixTemplateID.Size = New System.Drawing.Size(260, 21)
        Me.cboAppendixTemplateID.TabIndex = 16
        Me.cboAppendixTemplateID.TreatZeroIndexAsEmpty = True
        UltraToolTipInfo17.ToolTipText = resources.GetString("UltraToolTipInfo17.ToolTipText")
        UltraToolTipInfo17.ToolTipTitle = "Appendix Template"
        Me.tipMain.SetUltraToolTip(Me.cboAppendixTemplateID, UltraToolTipInfo17)
        '
        'lblDefineVoteResult
        '
        Appearance19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(213, Byte), Integer))
        Appearance19.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        Appearance19.ImageHAlign = Infragistics.Win.HAlign.Left
        Appearance19.TextHAlignAsString = "Left"
        Appearance19.TextVAlignAsString = "Middle"
        Me.lblDefineVoteResult.Appearance = Appearance19
        Me.lblDefineVoteResult.AutoSize = True
        Me.lblDefineVoteResult.Cursor = System.Windows.Forms.Cursors.Hand
        Appearance20.FontData.UnderlineAsString = "True"
        Me.lblDefineVoteResult.HotTrackAppearance = Appearance20
        Me.lblDefineVoteResult.Location = New System.Drawing.Point(23, 677)
        Me.lblDefineVoteResult.Name = "lblDefineVoteResult"
        Me.lblDefineVoteResult.Size = New System.Drawing.Size(114, 16)
        Me.lblDefineVoteResult.TabIndex = 26
        Me.lblDefineVoteResult.Text = "Define Vote Result"
        Me.lblDefineVoteResult.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'txtNumPrefix
        '
        Appearance21.TextHAlignAsString = "Center"
        Me.txtNumPrefix.Appearance = Appearance21
        Me.txtNumPrefix.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Upper
        Me.txtNumPrefix.Location = New System.Drawing.Point(130, 102)
        Me.txtNumPrefix.MaxLength = 5
        Me.txtNumPrefix.Name = "txtNumPrefix"
        Me.txtNumPrefix.Size = New System.Drawing.Size(72, 21)
        Me.txtNumPrefix.TabIndex = 5
        '
        'lblNumPrefix
        '
        Me.lblNumPrefix.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNumPrefix.Location = New System.Drawing.Point(15, 109)
        Me.lblNumPrefix.Name = "lblNumPrefix"
        Me.lblNumPrefix.Size = New System.Drawing.Size(112, 16)
        Me.lblNumPrefix.TabIndex = 4
        Me.lblNumPrefix.Text = "Prefix"
        '
        'txtPluralName
        '
        Me.txtPluralName.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtPluralName.Location = New System.Drawing.Point(130, 58)
        Me.txtPluralName.MaxLength = 50
        Me.txtPluralName.Name = "txtPluralName"
        Me.txtPluralName.RequiredField = True
        Me.txtPluralName.Size = New System.Drawing.Size(260, 21)
        Me.txtPluralName.TabIndex = 3
        '
        'lblPluralName
        '
        Me.lblPluralName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPluralName.Location = New System.Drawing.Point(14, 63)
        Me.lblPluralName.Name = "lblPluralName"
        Me.lblPluralName.Size = New System.Drawing.Size(112, 16)
        Me.lblPluralName.TabIndex = 2
        Me.lblPluralName.Text = "Plural Name"
        '
        'lblReadOnly
        '
        Appearance22.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance22.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance22.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance22
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 1191)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Padding = New System.Drawing.Size(8, 0)
        Me.lblReadOnly.Size = New System.Drawing.Size(527, 24)
        Me.lblReadOnly.TabIndex = 0
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        'lblPrintoutTemplate
        '
        Me.lblPrintoutTemplate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPrintoutTemplate.Location = New System.Drawing.Point(14, 284)
        Me.lblPrintoutTemplate.Name = "lblPrintoutTemplate"
        Me.lblPrintoutTemplate.Size = New System.Drawing.Size(112, 16)
        Me.lblPrintoutTemplate.TabIndex = 13
        Me.lblPrintoutTemplate.Text = "Printout"
        UltraToolTipInfo18.ToolTipText = resources.GetString("UltraToolTipInfo18.ToolTipText")
        UltraToolTipInfo18.ToolTipTitle = "Printout Template"
        Me.tipMain.SetUltraToolTip(Me.lblPrintoutTemplate, UltraToolTipInfo18)
        '
        'cboPrintoutTemplate
        '
        Me.cboPrintoutTemplate.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboPrintoutTemplate.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboPrintoutTemplate.Location = New System.Drawing.Point(130, 280)
        Me.cboPrintoutTemplate.Name = "cboPrintoutTemplate"
        Me.cboPrintoutTemplate.RequiredField = True
        Me.cboPrintoutTemplate.SelectedValue = Nothing
        Me.cboPrintoutTemplate.Size = New System.Drawing.Size(260, 21)
        Me.cboPrintoutTemplate.TabIndex = 14
        UltraToolTipInfo19.ToolTipText = resources.GetString("UltraToolTipInfo19.ToolTipText")
        UltraToolTipInfo19.ToolTipTitle = "Printout Template"
        Me.tipMain.SetUltraToolTip(Me.cboPrintoutTemplate, UltraToolTipInfo19)
        '
        '_frmLegiFileType_Toolbars_Dock_Area_Left
        '
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.Name = "_frmLegiFileType_Toolbars_Dock_Area_Left"
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 1006)
        Me._frmLegiFileType_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmLegiFileType_Toolbars_Dock_Area_Right
        '
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(544, 48)
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.Name = "_frmLegiFileType_Toolbars_Dock_Area_Right"
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 1006)
        Me._frmLegiFileType_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmLegiFileType_Toolbars_Dock_Area_Top
        '
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.Name = "_frmLegiFileType_Toolbars_Dock_Area_Top"
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(544, 48)
        Me._frmLegiFileType_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmLegiFileType_Toolbars_Dock_Area_Bottom
        '
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 1054)
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.Name = "_frmLegiFileType_Toolbars_Dock_Area_Bottom"
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(544, 0)
        Me._frmLegiFileType_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'tipMain
        '
        Me.tipMain.AutoPopDelay = 10000
        Me.tipMain.ContainingControl = Me
        Me.tipMain.ToolTipImage = Infragistics.Win.ToolTipImage.Info
        '
        'frmLegiFileType
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(544, 1054)
        Me.Controls.Add(Me.frmLegiFileType_Fill_Panel)
        Me.Controls.Add(Me._frmLegiFileType_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmLegiFileType_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmLegiFileType_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmLegiFileType_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLegiFileType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Legislative File Type"
        Me.pgeRefFields.ResumeLayout(False)
        Me.pgeRefFields.PerformLayout()
        CType(Me.txtUserMultiSelect1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect1LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserMultiSelect4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserMultiSelect3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect3LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect4LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserMultiSelect2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserMultiSelect2LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDept2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDept2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDept1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDept1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDept1Require, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDept2Require, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserUser2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserUser2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserUser1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserUser1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserUser1Require, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserUser2Require, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserLookup1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup1LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserLookup4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup4Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserLookup3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup3LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup4LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserText2LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserText1LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDate2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDate2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserDate1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDate1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserText2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserText1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserText1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserLookup2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserText2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserLookup2LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDate1LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUserDate2LabelRequire, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pgeLookup.ResumeLayout(False)
        CType(Me.gridLegiLookup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLookupFooter.ResumeLayout(False)
        CType(Me.chkInactive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLegiFileTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmLegiFileType_Fill_Panel.ResumeLayout(False)
        Me.frmLegiFileType_Fill_Panel.PerformLayout()
        CType(Me.cboResDiscussionPermissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResCommentsPermissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboResBodyPermissions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRenumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        CType(Me.cboFormalNumResetPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVotePassBasisID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFullNumFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequireProject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequireBody, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDiscussionTemplateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequireSponsor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequireFinancialImpact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRequireFunctionalCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAppendixTemplateID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPluralName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPrintoutTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblLegiFileTypeName As MinuteTraq.GarnoDor.Controls.Label
End Class
