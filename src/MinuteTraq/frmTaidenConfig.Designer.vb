<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaidenConfig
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
    Friend WithEvents lblTaidenConfigName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTaidenConfigName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblMeetingGroupID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingGroupID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblHostName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtHostName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkUseTimer As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblTimerLength As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTimerLength As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblTimerPrompt As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTimerPrompt As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents chkTimerShowAudience As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkTimerCloseMic As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents frmTaidenConfig_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmTaidenConfig_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTaidenConfig_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTaidenConfig_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmTaidenConfig_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblTaidenConfigName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTaidenConfigName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblMeetingGroupID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingGroupID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblHostName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtHostName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkUseTimer = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblTimerLength = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTimerLength = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblTimerPrompt = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTimerPrompt = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.chkTimerShowAudience = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkTimerCloseMic = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.frmTaidenConfig_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaidenConfigName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHostName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimerLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTimerPrompt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmTaidenConfig_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTaidenConfigName
        '
        Me.lblTaidenConfigName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTaidenConfigName.Location = New System.Drawing.Point(12, 36)
        Me.lblTaidenConfigName.Name = "lblTaidenConfigName"
        Me.lblTaidenConfigName.Size = New System.Drawing.Size(120, 16)
        Me.lblTaidenConfigName.TabIndex = 1
        Me.lblTaidenConfigName.Text = "Name"
        '
        'txtTaidenConfigName
        '
        Me.txtTaidenConfigName.Location = New System.Drawing.Point(136, 32)
        Me.txtTaidenConfigName.MaxLength = 50
        Me.txtTaidenConfigName.Name = "txtTaidenConfigName"
        Me.txtTaidenConfigName.RequiredField = True
        Me.txtTaidenConfigName.Size = New System.Drawing.Size(264, 21)
        Me.txtTaidenConfigName.TabIndex = 2
        '
        'lblMeetingGroupID
        '
        Me.lblMeetingGroupID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroupID.Location = New System.Drawing.Point(12, 64)
        Me.lblMeetingGroupID.Name = "lblMeetingGroupID"
        Me.lblMeetingGroupID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingGroupID.TabIndex = 3
        Me.lblMeetingGroupID.Text = "Meeting Group"
        '
        'cboMeetingGroupID
        '
        Me.cboMeetingGroupID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingGroupID.LimitToList = True
        Me.cboMeetingGroupID.Location = New System.Drawing.Point(136, 60)
        Me.cboMeetingGroupID.MaxDropDownItems = 20
        Me.cboMeetingGroupID.Name = "cboMeetingGroupID"
        Me.cboMeetingGroupID.Size = New System.Drawing.Size(264, 21)
        Me.cboMeetingGroupID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingGroupID.TabIndex = 4
        '
        'lblHostName
        '
        Me.lblHostName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblHostName.Location = New System.Drawing.Point(12, 92)
        Me.lblHostName.Name = "lblHostName"
        Me.lblHostName.Size = New System.Drawing.Size(120, 16)
        Me.lblHostName.TabIndex = 5
        Me.lblHostName.Text = "Host Name"
        '
        'txtHostName
        '
        Me.txtHostName.Location = New System.Drawing.Point(136, 88)
        Me.txtHostName.MaxLength = 100
        Me.txtHostName.Name = "txtHostName"
        Me.txtHostName.RequiredField = True
        Me.txtHostName.Size = New System.Drawing.Size(264, 21)
        Me.txtHostName.TabIndex = 6
        '
        'chkUseTimer
        '
        Me.chkUseTimer.BackColor = System.Drawing.Color.Transparent
        Me.chkUseTimer.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkUseTimer.Location = New System.Drawing.Point(136, 118)
        Me.chkUseTimer.Name = "chkUseTimer"
        Me.chkUseTimer.Size = New System.Drawing.Size(264, 16)
        Me.chkUseTimer.TabIndex = 7
        Me.chkUseTimer.Text = "Use the speaker timer"
        '
        'lblTimerLength
        '
        Me.lblTimerLength.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTimerLength.Location = New System.Drawing.Point(12, 148)
        Me.lblTimerLength.Name = "lblTimerLength"
        Me.lblTimerLength.Size = New System.Drawing.Size(120, 16)
        Me.lblTimerLength.TabIndex = 8
        Me.lblTimerLength.Text = "Timer Length (sec)"
        '
        'txtTimerLength
        '
        Me.txtTimerLength.Location = New System.Drawing.Point(136, 144)
        Me.txtTimerLength.Name = "txtTimerLength"
        Me.txtTimerLength.Size = New System.Drawing.Size(100, 21)
        Me.txtTimerLength.TabIndex = 9
        '
        'lblTimerPrompt
        '
        Me.lblTimerPrompt.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTimerPrompt.Location = New System.Drawing.Point(12, 176)
        Me.lblTimerPrompt.Name = "lblTimerPrompt"
        Me.lblTimerPrompt.Size = New System.Drawing.Size(120, 16)
        Me.lblTimerPrompt.TabIndex = 10
        Me.lblTimerPrompt.Text = "Prompt At (sec left)"
        '
        'txtTimerPrompt
        '
        Me.txtTimerPrompt.Location = New System.Drawing.Point(136, 172)
        Me.txtTimerPrompt.Name = "txtTimerPrompt"
        Me.txtTimerPrompt.Size = New System.Drawing.Size(100, 21)
        Me.txtTimerPrompt.TabIndex = 11
        '
        'chkTimerShowAudience
        '
        Me.chkTimerShowAudience.BackColor = System.Drawing.Color.Transparent
        Me.chkTimerShowAudience.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTimerShowAudience.Location = New System.Drawing.Point(136, 202)
        Me.chkTimerShowAudience.Name = "chkTimerShowAudience"
        Me.chkTimerShowAudience.Size = New System.Drawing.Size(264, 16)
        Me.chkTimerShowAudience.TabIndex = 12
        Me.chkTimerShowAudience.Text = "Show the timer to the audience"
        '
        'chkTimerCloseMic
        '
        Me.chkTimerCloseMic.BackColor = System.Drawing.Color.Transparent
        Me.chkTimerCloseMic.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkTimerCloseMic.Location = New System.Drawing.Point(136, 230)
        Me.chkTimerCloseMic.Name = "chkTimerCloseMic"
        Me.chkTimerCloseMic.Size = New System.Drawing.Size(264, 16)
        Me.chkTimerCloseMic.TabIndex = 13
        Me.chkTimerCloseMic.Text = "Close the microphone when time runs out"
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
        Me.lblTitle.Text = " Edit Taiden Configuration"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 264)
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
        ButtonTool3.SharedProps.Caption = "&Save Taiden Configuration"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmTaidenConfig_Fill_Panel
        '
        Me.frmTaidenConfig_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.chkTimerCloseMic)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.chkTimerShowAudience)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.txtTimerPrompt)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblTimerPrompt)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.txtTimerLength)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblTimerLength)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.chkUseTimer)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.txtHostName)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblHostName)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.cboMeetingGroupID)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblMeetingGroupID)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.txtTaidenConfigName)
        Me.frmTaidenConfig_Fill_Panel.Controls.Add(Me.lblTaidenConfigName)
        Me.frmTaidenConfig_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmTaidenConfig_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmTaidenConfig_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmTaidenConfig_Fill_Panel.Name = "frmTaidenConfig_Fill_Panel"
        Me.frmTaidenConfig_Fill_Panel.Size = New System.Drawing.Size(540, 288)
        Me.frmTaidenConfig_Fill_Panel.TabIndex = 0
        '
        '_frmTaidenConfig_Toolbars_Dock_Area_Left
        '
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.Name = "_frmTaidenConfig_Toolbars_Dock_Area_Left"
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 288)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmTaidenConfig_Toolbars_Dock_Area_Right
        '
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.Name = "_frmTaidenConfig_Toolbars_Dock_Area_Right"
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 288)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmTaidenConfig_Toolbars_Dock_Area_Top
        '
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.Name = "_frmTaidenConfig_Toolbars_Dock_Area_Top"
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmTaidenConfig_Toolbars_Dock_Area_Bottom
        '
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 336)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.Name = "_frmTaidenConfig_Toolbars_Dock_Area_Bottom"
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmTaidenConfig
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 336)
        Me.Controls.Add(Me.frmTaidenConfig_Fill_Panel)
        Me.Controls.Add(Me._frmTaidenConfig_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmTaidenConfig_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmTaidenConfig_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmTaidenConfig_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmTaidenConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Taiden Configuration"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaidenConfigName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHostName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimerLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTimerPrompt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmTaidenConfig_Fill_Panel.ResumeLayout(False)
        Me.frmTaidenConfig_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
