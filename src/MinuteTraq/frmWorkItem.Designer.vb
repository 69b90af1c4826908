<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWorkItem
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
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblWorkItemTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboWorkItemTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblStageNum As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtStageNum As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblUserID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboUserID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMeetingID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblDueDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDueDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblDescription As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDescription As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblInstructions As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtInstructions As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents frmWorkItem_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmWorkItem_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmWorkItem_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmWorkItem_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmWorkItem_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.dsMain = New M2Common.DB()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblWorkItemTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboWorkItemTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblStageNum = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtStageNum = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblUserID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboUserID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMeetingID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblDueDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDueDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDescription = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblInstructions = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtInstructions = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.frmWorkItem_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmWorkItem_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmWorkItem_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmWorkItem_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWorkItemTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStageNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUserID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInstructions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmWorkItem_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblWorkItemTypeID
        '
        Me.lblWorkItemTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblWorkItemTypeID.Location = New System.Drawing.Point(12, 36)
        Me.lblWorkItemTypeID.Name = "lblWorkItemTypeID"
        Me.lblWorkItemTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblWorkItemTypeID.TabIndex = 1
        Me.lblWorkItemTypeID.Text = "Type"
        '
        'cboWorkItemTypeID
        '
        Me.cboWorkItemTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboWorkItemTypeID.LimitToList = True
        Me.cboWorkItemTypeID.Location = New System.Drawing.Point(136, 32)
        Me.cboWorkItemTypeID.MaxDropDownItems = 20
        Me.cboWorkItemTypeID.Name = "cboWorkItemTypeID"
        Me.cboWorkItemTypeID.RequiredField = True
        Me.cboWorkItemTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboWorkItemTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboWorkItemTypeID.TabIndex = 2
        '
        'lblStageNum
        '
        Me.lblStageNum.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStageNum.Location = New System.Drawing.Point(12, 64)
        Me.lblStageNum.Name = "lblStageNum"
        Me.lblStageNum.Size = New System.Drawing.Size(120, 16)
        Me.lblStageNum.TabIndex = 3
        Me.lblStageNum.Text = "Stage"
        '
        'txtStageNum
        '
        Me.txtStageNum.Location = New System.Drawing.Point(136, 60)
        Me.txtStageNum.Name = "txtStageNum"
        Me.txtStageNum.RequiredField = True
        Me.txtStageNum.Size = New System.Drawing.Size(100, 21)
        Me.txtStageNum.TabIndex = 4
        '
        'lblDepartmentID
        '
        Me.lblDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentID.Location = New System.Drawing.Point(12, 92)
        Me.lblDepartmentID.Name = "lblDepartmentID"
        Me.lblDepartmentID.Size = New System.Drawing.Size(120, 16)
        Me.lblDepartmentID.TabIndex = 5
        Me.lblDepartmentID.Text = "Department"
        '
        'cboDepartmentID
        '
        Me.cboDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartmentID.LimitToList = True
        Me.cboDepartmentID.Location = New System.Drawing.Point(136, 88)
        Me.cboDepartmentID.MaxDropDownItems = 20
        Me.cboDepartmentID.Name = "cboDepartmentID"
        Me.cboDepartmentID.Size = New System.Drawing.Size(264, 21)
        Me.cboDepartmentID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboDepartmentID.TabIndex = 6
        '
        'lblUserID
        '
        Me.lblUserID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblUserID.Location = New System.Drawing.Point(12, 120)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(120, 16)
        Me.lblUserID.TabIndex = 7
        Me.lblUserID.Text = "User"
        '
        'cboUserID
        '
        Me.cboUserID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboUserID.LimitToList = True
        Me.cboUserID.Location = New System.Drawing.Point(136, 116)
        Me.cboUserID.MaxDropDownItems = 20
        Me.cboUserID.Name = "cboUserID"
        Me.cboUserID.Size = New System.Drawing.Size(264, 21)
        Me.cboUserID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboUserID.TabIndex = 8
        '
        'lblMeetingID
        '
        Me.lblMeetingID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingID.Location = New System.Drawing.Point(12, 148)
        Me.lblMeetingID.Name = "lblMeetingID"
        Me.lblMeetingID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingID.TabIndex = 9
        Me.lblMeetingID.Text = "Meeting"
        '
        'cboMeetingID
        '
        Me.cboMeetingID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingID.LimitToList = True
        Me.cboMeetingID.Location = New System.Drawing.Point(136, 144)
        Me.cboMeetingID.MaxDropDownItems = 20
        Me.cboMeetingID.Name = "cboMeetingID"
        Me.cboMeetingID.Size = New System.Drawing.Size(264, 21)
        Me.cboMeetingID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingID.TabIndex = 10
        '
        'lblDueDate
        '
        Me.lblDueDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDueDate.Location = New System.Drawing.Point(12, 176)
        Me.lblDueDate.Name = "lblDueDate"
        Me.lblDueDate.Size = New System.Drawing.Size(120, 16)
        Me.lblDueDate.TabIndex = 11
        Me.lblDueDate.Text = "Due Date"
        '
        'txtDueDate
        '
        Me.txtDueDate.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtDueDate.Location = New System.Drawing.Point(136, 172)
        Me.txtDueDate.Name = "txtDueDate"
        Me.txtDueDate.Size = New System.Drawing.Size(160, 21)
        Me.txtDueDate.TabIndex = 12
        '
        'lblDescription
        '
        Me.lblDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(12, 204)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(120, 16)
        Me.lblDescription.TabIndex = 13
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(136, 200)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RequiredField = True
        Me.txtDescription.Size = New System.Drawing.Size(264, 21)
        Me.txtDescription.TabIndex = 14
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInstructions.Location = New System.Drawing.Point(12, 232)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(120, 16)
        Me.lblInstructions.TabIndex = 15
        Me.lblInstructions.Text = "Instructions"
        '
        'txtInstructions
        '
        Me.txtInstructions.Location = New System.Drawing.Point(136, 228)
        Me.txtInstructions.MaxLength = 4000
        Me.txtInstructions.Multiline = True
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.Size = New System.Drawing.Size(264, 60)
        Me.txtInstructions.TabIndex = 16
        '
        'cmdOK
        '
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
        Me.lblTitle.Text = " Edit Work Item"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 303)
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
        ButtonTool3.SharedProps.Caption = "&Save Work Item"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmWorkItem_Fill_Panel
        '
        Me.frmWorkItem_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.txtInstructions)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblInstructions)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.txtDueDate)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblDueDate)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cboMeetingID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblMeetingID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cboUserID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblUserID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cboDepartmentID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblDepartmentID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.txtStageNum)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblStageNum)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.cboWorkItemTypeID)
        Me.frmWorkItem_Fill_Panel.Controls.Add(Me.lblWorkItemTypeID)
        Me.frmWorkItem_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmWorkItem_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmWorkItem_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmWorkItem_Fill_Panel.Name = "frmWorkItem_Fill_Panel"
        Me.frmWorkItem_Fill_Panel.Size = New System.Drawing.Size(540, 327)
        Me.frmWorkItem_Fill_Panel.TabIndex = 0
        '
        '_frmWorkItem_Toolbars_Dock_Area_Left
        '
        Me._frmWorkItem_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWorkItem_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmWorkItem_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmWorkItem_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWorkItem_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmWorkItem_Toolbars_Dock_Area_Left.Name = "_frmWorkItem_Toolbars_Dock_Area_Left"
        Me._frmWorkItem_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 327)
        Me._frmWorkItem_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmWorkItem_Toolbars_Dock_Area_Right
        '
        Me._frmWorkItem_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWorkItem_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmWorkItem_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmWorkItem_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWorkItem_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmWorkItem_Toolbars_Dock_Area_Right.Name = "_frmWorkItem_Toolbars_Dock_Area_Right"
        Me._frmWorkItem_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 327)
        Me._frmWorkItem_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmWorkItem_Toolbars_Dock_Area_Top
        '
        Me._frmWorkItem_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWorkItem_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmWorkItem_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmWorkItem_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWorkItem_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmWorkItem_Toolbars_Dock_Area_Top.Name = "_frmWorkItem_Toolbars_Dock_Area_Top"
        Me._frmWorkItem_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmWorkItem_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmWorkItem_Toolbars_Dock_Area_Bottom
        '
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 375)
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.Name = "_frmWorkItem_Toolbars_Dock_Area_Bottom"
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmWorkItem_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmWorkItem
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 375)
        Me.Controls.Add(Me.frmWorkItem_Fill_Panel)
        Me.Controls.Add(Me._frmWorkItem_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmWorkItem_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmWorkItem_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmWorkItem_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmWorkItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Work Item"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWorkItemTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStageNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUserID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInstructions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmWorkItem_Fill_Panel.ResumeLayout(False)
        Me.frmWorkItem_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
