<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemplate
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
    Friend WithEvents lblTemplateName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTemplateName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblTemplateTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboTemplateTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblLegiFileTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLegiFileTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblDescription As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDescription As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFile As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblFileName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lnkFileBrowse As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFileOpen As System.Windows.Forms.LinkLabel
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents frmTemplate_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmTemplate_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTemplate_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTemplate_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTemplate_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblTemplateName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTemplateName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblTemplateTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboTemplateTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblLegiFileTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLegiFileTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDescription = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFile = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFileName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lnkFileBrowse = New System.Windows.Forms.LinkLabel()
        Me.lnkFileOpen = New System.Windows.Forms.LinkLabel()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.frmTemplate_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmTemplate_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTemplate_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTemplate_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTemplate_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTemplateTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLegiFileTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmTemplate_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTemplateName
        '
        Me.lblTemplateName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTemplateName.Location = New System.Drawing.Point(12, 36)
        Me.lblTemplateName.Name = "lblTemplateName"
        Me.lblTemplateName.Size = New System.Drawing.Size(120, 16)
        Me.lblTemplateName.TabIndex = 1
        Me.lblTemplateName.Text = "Name"
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Location = New System.Drawing.Point(136, 32)
        Me.txtTemplateName.MaxLength = 100
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.RequiredField = True
        Me.txtTemplateName.Size = New System.Drawing.Size(264, 21)
        Me.txtTemplateName.TabIndex = 2
        '
        'lblTemplateTypeID
        '
        Me.lblTemplateTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTemplateTypeID.Location = New System.Drawing.Point(12, 64)
        Me.lblTemplateTypeID.Name = "lblTemplateTypeID"
        Me.lblTemplateTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblTemplateTypeID.TabIndex = 3
        Me.lblTemplateTypeID.Text = "Template Type"
        '
        'cboTemplateTypeID
        '
        Me.cboTemplateTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboTemplateTypeID.LimitToList = True
        Me.cboTemplateTypeID.Location = New System.Drawing.Point(136, 60)
        Me.cboTemplateTypeID.MaxDropDownItems = 20
        Me.cboTemplateTypeID.Name = "cboTemplateTypeID"
        Me.cboTemplateTypeID.RequiredField = True
        Me.cboTemplateTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboTemplateTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboTemplateTypeID.TabIndex = 4
        '
        'lblLegiFileTypeID
        '
        Me.lblLegiFileTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegiFileTypeID.Location = New System.Drawing.Point(12, 92)
        Me.lblLegiFileTypeID.Name = "lblLegiFileTypeID"
        Me.lblLegiFileTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblLegiFileTypeID.TabIndex = 5
        Me.lblLegiFileTypeID.Text = "Legislative File Type"
        '
        'cboLegiFileTypeID
        '
        Me.cboLegiFileTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLegiFileTypeID.LimitToList = True
        Me.cboLegiFileTypeID.Location = New System.Drawing.Point(136, 88)
        Me.cboLegiFileTypeID.MaxDropDownItems = 20
        Me.cboLegiFileTypeID.Name = "cboLegiFileTypeID"
        Me.cboLegiFileTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboLegiFileTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboLegiFileTypeID.TabIndex = 6
        '
        'lblDepartmentID
        '
        Me.lblDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentID.Location = New System.Drawing.Point(12, 120)
        Me.lblDepartmentID.Name = "lblDepartmentID"
        Me.lblDepartmentID.Size = New System.Drawing.Size(120, 16)
        Me.lblDepartmentID.TabIndex = 7
        Me.lblDepartmentID.Text = "Department"
        '
        'cboDepartmentID
        '
        Me.cboDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartmentID.LimitToList = True
        Me.cboDepartmentID.Location = New System.Drawing.Point(136, 116)
        Me.cboDepartmentID.MaxDropDownItems = 20
        Me.cboDepartmentID.Name = "cboDepartmentID"
        Me.cboDepartmentID.Size = New System.Drawing.Size(264, 21)
        Me.cboDepartmentID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboDepartmentID.TabIndex = 8
        '
        'lblDescription
        '
        Me.lblDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(12, 148)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(120, 16)
        Me.lblDescription.TabIndex = 9
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(136, 144)
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(264, 60)
        Me.txtDescription.TabIndex = 10
        '
        'lblFile
        '
        Me.lblFile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFile.Location = New System.Drawing.Point(12, 215)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(120, 16)
        Me.lblFile.TabIndex = 40
        Me.lblFile.Text = "File"
        '
        'lblFileName
        '
        Me.lblFileName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFileName.Location = New System.Drawing.Point(136, 215)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(200, 16)
        Me.lblFileName.TabIndex = 41
        Me.lblFileName.Text = "(no file)"
        '
        'lnkFileBrowse
        '
        Me.lnkFileBrowse.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileBrowse.Location = New System.Drawing.Point(340, 215)
        Me.lnkFileBrowse.Name = "lnkFileBrowse"
        Me.lnkFileBrowse.Size = New System.Drawing.Size(60, 16)
        Me.lnkFileBrowse.TabIndex = 42
        Me.lnkFileBrowse.TabStop = True
        Me.lnkFileBrowse.Text = "Attach..."
        '
        'lnkFileOpen
        '
        Me.lnkFileOpen.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileOpen.Location = New System.Drawing.Point(404, 215)
        Me.lnkFileOpen.Name = "lnkFileOpen"
        Me.lnkFileOpen.Size = New System.Drawing.Size(40, 16)
        Me.lnkFileOpen.TabIndex = 43
        Me.lnkFileOpen.TabStop = True
        Me.lnkFileOpen.Text = "Open"
        '
        'ofdBrowse
        '
        Me.ofdBrowse.Filter = "All Files (*.*)|*.*"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(448, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(448, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(448, 88)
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
        Me.chkInactive.Location = New System.Drawing.Point(452, 120)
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
        Me.lblTitle.Size = New System.Drawing.Size(560, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Template"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 247)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Size = New System.Drawing.Size(560, 24)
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
        ButtonTool3.SharedProps.Caption = "&Save Template"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmTemplate_Fill_Panel
        '
        Me.frmTemplate_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lnkFileOpen)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lnkFileBrowse)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblFileName)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblFile)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.cboDepartmentID)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblDepartmentID)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.cboLegiFileTypeID)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblLegiFileTypeID)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.cboTemplateTypeID)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblTemplateTypeID)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.txtTemplateName)
        Me.frmTemplate_Fill_Panel.Controls.Add(Me.lblTemplateName)
        Me.frmTemplate_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmTemplate_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmTemplate_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmTemplate_Fill_Panel.Name = "frmTemplate_Fill_Panel"
        Me.frmTemplate_Fill_Panel.Size = New System.Drawing.Size(560, 271)
        Me.frmTemplate_Fill_Panel.TabIndex = 0
        '
        '_frmTemplate_Toolbars_Dock_Area_Left
        '
        Me._frmTemplate_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTemplate_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmTemplate_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmTemplate_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTemplate_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmTemplate_Toolbars_Dock_Area_Left.Name = "_frmTemplate_Toolbars_Dock_Area_Left"
        Me._frmTemplate_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 271)
        Me._frmTemplate_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmTemplate_Toolbars_Dock_Area_Right
        '
        Me._frmTemplate_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTemplate_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmTemplate_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmTemplate_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTemplate_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(560, 48)
        Me._frmTemplate_Toolbars_Dock_Area_Right.Name = "_frmTemplate_Toolbars_Dock_Area_Right"
        Me._frmTemplate_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 271)
        Me._frmTemplate_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmTemplate_Toolbars_Dock_Area_Top
        '
        Me._frmTemplate_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTemplate_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmTemplate_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmTemplate_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTemplate_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmTemplate_Toolbars_Dock_Area_Top.Name = "_frmTemplate_Toolbars_Dock_Area_Top"
        Me._frmTemplate_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(560, 48)
        Me._frmTemplate_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmTemplate_Toolbars_Dock_Area_Bottom
        '
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 319)
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.Name = "_frmTemplate_Toolbars_Dock_Area_Bottom"
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(560, 0)
        Me._frmTemplate_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmTemplate
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(560, 319)
        Me.Controls.Add(Me.frmTemplate_Fill_Panel)
        Me.Controls.Add(Me._frmTemplate_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmTemplate_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmTemplate_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmTemplate_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmTemplate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Template"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTemplateTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLegiFileTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmTemplate_Fill_Panel.ResumeLayout(False)
        Me.frmTemplate_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
