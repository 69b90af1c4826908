<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeeting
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
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMeetingTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMeetingDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtMeetingDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblResolutionDueDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtResolutionDueDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblMeetingLocationID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingLocationID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMeetingStatusID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingStatusID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents frmMeeting_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmMeeting_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMeeting_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMeeting_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMeeting_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMeetingTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMeetingDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtMeetingDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblResolutionDueDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtResolutionDueDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblMeetingLocationID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingLocationID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMeetingStatusID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingStatusID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.frmMeeting_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmMeeting_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMeeting_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMeeting_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMeeting_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeetingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtResolutionDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingLocationID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingStatusID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMeeting_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDepartmentID
        '
        Me.lblDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentID.Location = New System.Drawing.Point(12, 36)
        Me.lblDepartmentID.Name = "lblDepartmentID"
        Me.lblDepartmentID.Size = New System.Drawing.Size(120, 16)
        Me.lblDepartmentID.TabIndex = 1
        Me.lblDepartmentID.Text = "Meeting Group"
        '
        'cboDepartmentID
        '
        Me.cboDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartmentID.LimitToList = True
        Me.cboDepartmentID.Location = New System.Drawing.Point(136, 32)
        Me.cboDepartmentID.MaxDropDownItems = 20
        Me.cboDepartmentID.Name = "cboDepartmentID"
        Me.cboDepartmentID.RequiredField = True
        Me.cboDepartmentID.Size = New System.Drawing.Size(264, 21)
        Me.cboDepartmentID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboDepartmentID.TabIndex = 2
        '
        'lblMeetingTypeID
        '
        Me.lblMeetingTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingTypeID.Location = New System.Drawing.Point(12, 64)
        Me.lblMeetingTypeID.Name = "lblMeetingTypeID"
        Me.lblMeetingTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingTypeID.TabIndex = 3
        Me.lblMeetingTypeID.Text = "Meeting Type"
        '
        'cboMeetingTypeID
        '
        Me.cboMeetingTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingTypeID.LimitToList = True
        Me.cboMeetingTypeID.Location = New System.Drawing.Point(136, 60)
        Me.cboMeetingTypeID.MaxDropDownItems = 20
        Me.cboMeetingTypeID.Name = "cboMeetingTypeID"
        Me.cboMeetingTypeID.RequiredField = True
        Me.cboMeetingTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboMeetingTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingTypeID.TabIndex = 4
        '
        'lblMeetingDate
        '
        Me.lblMeetingDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingDate.Location = New System.Drawing.Point(12, 92)
        Me.lblMeetingDate.Name = "lblMeetingDate"
        Me.lblMeetingDate.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingDate.TabIndex = 5
        Me.lblMeetingDate.Text = "Meeting Date"
        '
        'txtMeetingDate
        '
        Me.txtMeetingDate.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtMeetingDate.Location = New System.Drawing.Point(136, 88)
        Me.txtMeetingDate.Name = "txtMeetingDate"
        Me.txtMeetingDate.RequiredField = True
        Me.txtMeetingDate.Size = New System.Drawing.Size(160, 21)
        Me.txtMeetingDate.TabIndex = 6
        '
        'lblResolutionDueDate
        '
        Me.lblResolutionDueDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblResolutionDueDate.Location = New System.Drawing.Point(12, 120)
        Me.lblResolutionDueDate.Name = "lblResolutionDueDate"
        Me.lblResolutionDueDate.Size = New System.Drawing.Size(120, 16)
        Me.lblResolutionDueDate.TabIndex = 7
        Me.lblResolutionDueDate.Text = "Items Due"
        '
        'txtResolutionDueDate
        '
        Me.txtResolutionDueDate.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtResolutionDueDate.Location = New System.Drawing.Point(136, 116)
        Me.txtResolutionDueDate.Name = "txtResolutionDueDate"
        Me.txtResolutionDueDate.RequiredField = True
        Me.txtResolutionDueDate.Size = New System.Drawing.Size(160, 21)
        Me.txtResolutionDueDate.TabIndex = 8
        '
        'lblMeetingLocationID
        '
        Me.lblMeetingLocationID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingLocationID.Location = New System.Drawing.Point(12, 148)
        Me.lblMeetingLocationID.Name = "lblMeetingLocationID"
        Me.lblMeetingLocationID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingLocationID.TabIndex = 9
        Me.lblMeetingLocationID.Text = "Location"
        '
        'cboMeetingLocationID
        '
        Me.cboMeetingLocationID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingLocationID.LimitToList = True
        Me.cboMeetingLocationID.Location = New System.Drawing.Point(136, 144)
        Me.cboMeetingLocationID.MaxDropDownItems = 20
        Me.cboMeetingLocationID.Name = "cboMeetingLocationID"
        Me.cboMeetingLocationID.RequiredField = True
        Me.cboMeetingLocationID.Size = New System.Drawing.Size(264, 21)
        Me.cboMeetingLocationID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingLocationID.TabIndex = 10
        '
        'lblMeetingStatusID
        '
        Me.lblMeetingStatusID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingStatusID.Location = New System.Drawing.Point(12, 176)
        Me.lblMeetingStatusID.Name = "lblMeetingStatusID"
        Me.lblMeetingStatusID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingStatusID.TabIndex = 11
        Me.lblMeetingStatusID.Text = "Status"
        '
        'cboMeetingStatusID
        '
        Me.cboMeetingStatusID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingStatusID.LimitToList = True
        Me.cboMeetingStatusID.Location = New System.Drawing.Point(136, 172)
        Me.cboMeetingStatusID.MaxDropDownItems = 20
        Me.cboMeetingStatusID.Name = "cboMeetingStatusID"
        Me.cboMeetingStatusID.RequiredField = True
        Me.cboMeetingStatusID.Size = New System.Drawing.Size(264, 21)
        Me.cboMeetingStatusID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingStatusID.TabIndex = 12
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
        Me.lblTitle.Text = " Edit Meeting"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 208)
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
        ButtonTool3.SharedProps.Caption = "&Save Meeting"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmMeeting_Fill_Panel
        '
        Me.frmMeeting_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cboMeetingStatusID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblMeetingStatusID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cboMeetingLocationID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblMeetingLocationID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.txtResolutionDueDate)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblResolutionDueDate)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.txtMeetingDate)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblMeetingDate)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cboMeetingTypeID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblMeetingTypeID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.cboDepartmentID)
        Me.frmMeeting_Fill_Panel.Controls.Add(Me.lblDepartmentID)
        Me.frmMeeting_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMeeting_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMeeting_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmMeeting_Fill_Panel.Name = "frmMeeting_Fill_Panel"
        Me.frmMeeting_Fill_Panel.Size = New System.Drawing.Size(540, 232)
        Me.frmMeeting_Fill_Panel.TabIndex = 0
        '
        '_frmMeeting_Toolbars_Dock_Area_Left
        '
        Me._frmMeeting_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeeting_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeeting_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMeeting_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeeting_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmMeeting_Toolbars_Dock_Area_Left.Name = "_frmMeeting_Toolbars_Dock_Area_Left"
        Me._frmMeeting_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 232)
        Me._frmMeeting_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmMeeting_Toolbars_Dock_Area_Right
        '
        Me._frmMeeting_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeeting_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeeting_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMeeting_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeeting_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmMeeting_Toolbars_Dock_Area_Right.Name = "_frmMeeting_Toolbars_Dock_Area_Right"
        Me._frmMeeting_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 232)
        Me._frmMeeting_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmMeeting_Toolbars_Dock_Area_Top
        '
        Me._frmMeeting_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeeting_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeeting_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMeeting_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeeting_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMeeting_Toolbars_Dock_Area_Top.Name = "_frmMeeting_Toolbars_Dock_Area_Top"
        Me._frmMeeting_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmMeeting_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmMeeting_Toolbars_Dock_Area_Bottom
        '
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 280)
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.Name = "_frmMeeting_Toolbars_Dock_Area_Bottom"
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmMeeting_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmMeeting
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 280)
        Me.Controls.Add(Me.frmMeeting_Fill_Panel)
        Me.Controls.Add(Me._frmMeeting_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMeeting_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMeeting_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMeeting_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmMeeting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Meeting"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeetingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtResolutionDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingLocationID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingStatusID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMeeting_Fill_Panel.ResumeLayout(False)
        Me.frmMeeting_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
