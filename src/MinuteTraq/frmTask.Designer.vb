<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTask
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
    Friend WithEvents lblSubject As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtSubject As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblTaskStatusID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboTaskStatusID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblTaskPriorityID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboTaskPriorityID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblPercentCompleted As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPercentCompleted As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblStartDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtStartDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblDueDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDueDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblSummary As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtSummary As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAssignedUsers As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lstAssignedUsers As System.Windows.Forms.CheckedListBox
    Friend WithEvents frmTask_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmTask_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTask_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTask_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTask_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblSubject = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSubject = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblTaskStatusID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboTaskStatusID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblTaskPriorityID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboTaskPriorityID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPercentCompleted = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPercentCompleted = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblStartDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtStartDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblDueDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDueDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblSummary = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSummary = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAssignedUsers = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lstAssignedUsers = New System.Windows.Forms.CheckedListBox()
        Me.frmTask_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmTask_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTask_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTask_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTask_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTaskStatusID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTaskPriorityID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPercentCompleted, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDueDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmTask_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSubject
        '
        Me.lblSubject.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSubject.Location = New System.Drawing.Point(12, 36)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(120, 16)
        Me.lblSubject.TabIndex = 1
        Me.lblSubject.Text = "Subject"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(136, 32)
        Me.txtSubject.MaxLength = 255
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.RequiredField = True
        Me.txtSubject.Size = New System.Drawing.Size(264, 21)
        Me.txtSubject.TabIndex = 2
        '
        'lblTaskStatusID
        '
        Me.lblTaskStatusID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaskStatusID.Location = New System.Drawing.Point(12, 64)
        Me.lblTaskStatusID.Name = "lblTaskStatusID"
        Me.lblTaskStatusID.Size = New System.Drawing.Size(120, 16)
        Me.lblTaskStatusID.TabIndex = 3
        Me.lblTaskStatusID.Text = "Status"
        '
        'cboTaskStatusID
        '
        Me.cboTaskStatusID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboTaskStatusID.LimitToList = True
        Me.cboTaskStatusID.Location = New System.Drawing.Point(136, 60)
        Me.cboTaskStatusID.MaxDropDownItems = 20
        Me.cboTaskStatusID.Name = "cboTaskStatusID"
        Me.cboTaskStatusID.RequiredField = True
        Me.cboTaskStatusID.Size = New System.Drawing.Size(264, 21)
        Me.cboTaskStatusID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboTaskStatusID.TabIndex = 4
        '
        'lblTaskPriorityID
        '
        Me.lblTaskPriorityID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaskPriorityID.Location = New System.Drawing.Point(12, 92)
        Me.lblTaskPriorityID.Name = "lblTaskPriorityID"
        Me.lblTaskPriorityID.Size = New System.Drawing.Size(120, 16)
        Me.lblTaskPriorityID.TabIndex = 5
        Me.lblTaskPriorityID.Text = "Priority"
        '
        'cboTaskPriorityID
        '
        Me.cboTaskPriorityID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboTaskPriorityID.LimitToList = True
        Me.cboTaskPriorityID.Location = New System.Drawing.Point(136, 88)
        Me.cboTaskPriorityID.MaxDropDownItems = 20
        Me.cboTaskPriorityID.Name = "cboTaskPriorityID"
        Me.cboTaskPriorityID.RequiredField = True
        Me.cboTaskPriorityID.Size = New System.Drawing.Size(264, 21)
        Me.cboTaskPriorityID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboTaskPriorityID.TabIndex = 6
        '
        'lblPercentCompleted
        '
        Me.lblPercentCompleted.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPercentCompleted.Location = New System.Drawing.Point(12, 120)
        Me.lblPercentCompleted.Name = "lblPercentCompleted"
        Me.lblPercentCompleted.Size = New System.Drawing.Size(120, 16)
        Me.lblPercentCompleted.TabIndex = 7
        Me.lblPercentCompleted.Text = "% Complete"
        '
        'txtPercentCompleted
        '
        Me.txtPercentCompleted.Location = New System.Drawing.Point(136, 116)
        Me.txtPercentCompleted.Name = "txtPercentCompleted"
        Me.txtPercentCompleted.Size = New System.Drawing.Size(100, 21)
        Me.txtPercentCompleted.TabIndex = 8
        '
        'lblStartDate
        '
        Me.lblStartDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStartDate.Location = New System.Drawing.Point(12, 148)
        Me.lblStartDate.Name = "lblStartDate"
        Me.lblStartDate.Size = New System.Drawing.Size(120, 16)
        Me.lblStartDate.TabIndex = 9
        Me.lblStartDate.Text = "Start Date"
        '
        'txtStartDate
        '
        Me.txtStartDate.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtStartDate.Location = New System.Drawing.Point(136, 144)
        Me.txtStartDate.Name = "txtStartDate"
        Me.txtStartDate.Size = New System.Drawing.Size(160, 21)
        Me.txtStartDate.TabIndex = 10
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
        'lblSummary
        '
        Me.lblSummary.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSummary.Location = New System.Drawing.Point(12, 204)
        Me.lblSummary.Name = "lblSummary"
        Me.lblSummary.Size = New System.Drawing.Size(120, 16)
        Me.lblSummary.TabIndex = 13
        Me.lblSummary.Text = "Summary"
        '
        'txtSummary
        '
        Me.txtSummary.Location = New System.Drawing.Point(136, 200)
        Me.txtSummary.MaxLength = 4000
        Me.txtSummary.Multiline = True
        Me.txtSummary.Name = "txtSummary"
        Me.txtSummary.Size = New System.Drawing.Size(264, 60)
        Me.txtSummary.TabIndex = 14
        '
        'lblAssignedUsers
        '
        Me.lblAssignedUsers.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAssignedUsers.Location = New System.Drawing.Point(12, 272)
        Me.lblAssignedUsers.Name = "lblAssignedUsers"
        Me.lblAssignedUsers.Size = New System.Drawing.Size(120, 16)
        Me.lblAssignedUsers.TabIndex = 15
        Me.lblAssignedUsers.Text = "Assigned To"
        '
        'lstAssignedUsers
        '
        Me.lstAssignedUsers.CheckOnClick = True
        Me.lstAssignedUsers.Location = New System.Drawing.Point(136, 268)
        Me.lstAssignedUsers.Name = "lstAssignedUsers"
        Me.lstAssignedUsers.Size = New System.Drawing.Size(264, 94)
        Me.lstAssignedUsers.TabIndex = 16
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
        Me.lblTitle.Text = " Edit Task"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 377)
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
        ButtonTool3.SharedProps.Caption = "&Save Task"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmTask_Fill_Panel
        '
        Me.frmTask_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmTask_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmTask_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmTask_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lstAssignedUsers)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblAssignedUsers)
        Me.frmTask_Fill_Panel.Controls.Add(Me.txtSummary)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblSummary)
        Me.frmTask_Fill_Panel.Controls.Add(Me.txtDueDate)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblDueDate)
        Me.frmTask_Fill_Panel.Controls.Add(Me.txtStartDate)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblStartDate)
        Me.frmTask_Fill_Panel.Controls.Add(Me.txtPercentCompleted)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblPercentCompleted)
        Me.frmTask_Fill_Panel.Controls.Add(Me.cboTaskPriorityID)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblTaskPriorityID)
        Me.frmTask_Fill_Panel.Controls.Add(Me.cboTaskStatusID)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblTaskStatusID)
        Me.frmTask_Fill_Panel.Controls.Add(Me.txtSubject)
        Me.frmTask_Fill_Panel.Controls.Add(Me.lblSubject)
        Me.frmTask_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmTask_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmTask_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmTask_Fill_Panel.Name = "frmTask_Fill_Panel"
        Me.frmTask_Fill_Panel.Size = New System.Drawing.Size(540, 401)
        Me.frmTask_Fill_Panel.TabIndex = 0
        '
        '_frmTask_Toolbars_Dock_Area_Left
        '
        Me._frmTask_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTask_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmTask_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmTask_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTask_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmTask_Toolbars_Dock_Area_Left.Name = "_frmTask_Toolbars_Dock_Area_Left"
        Me._frmTask_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 401)
        Me._frmTask_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmTask_Toolbars_Dock_Area_Right
        '
        Me._frmTask_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTask_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmTask_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmTask_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTask_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmTask_Toolbars_Dock_Area_Right.Name = "_frmTask_Toolbars_Dock_Area_Right"
        Me._frmTask_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 401)
        Me._frmTask_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmTask_Toolbars_Dock_Area_Top
        '
        Me._frmTask_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTask_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmTask_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmTask_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTask_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmTask_Toolbars_Dock_Area_Top.Name = "_frmTask_Toolbars_Dock_Area_Top"
        Me._frmTask_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmTask_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmTask_Toolbars_Dock_Area_Bottom
        '
        Me._frmTask_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTask_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmTask_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmTask_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTask_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 449)
        Me._frmTask_Toolbars_Dock_Area_Bottom.Name = "_frmTask_Toolbars_Dock_Area_Bottom"
        Me._frmTask_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmTask_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmTask
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 449)
        Me.Controls.Add(Me.frmTask_Fill_Panel)
        Me.Controls.Add(Me._frmTask_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmTask_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmTask_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmTask_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Task"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaskStatusID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaskPriorityID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPercentCompleted, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDueDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmTask_Fill_Panel.ResumeLayout(False)
        Me.frmTask_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
