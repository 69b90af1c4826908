<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMeetingLocation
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
    Friend WithEvents lblMeetingLocationName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtMeetingLocationName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddress1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddress1 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddress2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddress2 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddressCity As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddressCity As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddressState As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddressState As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddressPostal As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddressPostal As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblMediaEncoderID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMediaEncoderID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents frmMeetingLocation_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmMeetingLocation_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMeetingLocation_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMeetingLocation_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMeetingLocation_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblMeetingLocationName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtMeetingLocationName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddress1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddress1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddress2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddress2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddressCity = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddressCity = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddressState = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddressState = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddressPostal = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddressPostal = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblMediaEncoderID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMediaEncoderID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.frmMeetingLocation_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMeetingLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressPostal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMediaEncoderID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMeetingLocation_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMeetingLocationName
        '
        Me.lblMeetingLocationName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingLocationName.Location = New System.Drawing.Point(12, 36)
        Me.lblMeetingLocationName.Name = "lblMeetingLocationName"
        Me.lblMeetingLocationName.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingLocationName.TabIndex = 1
        Me.lblMeetingLocationName.Text = "Name"
        '
        'txtMeetingLocationName
        '
        Me.txtMeetingLocationName.Location = New System.Drawing.Point(136, 32)
        Me.txtMeetingLocationName.MaxLength = 100
        Me.txtMeetingLocationName.Name = "txtMeetingLocationName"
        Me.txtMeetingLocationName.RequiredField = True
        Me.txtMeetingLocationName.Size = New System.Drawing.Size(264, 21)
        Me.txtMeetingLocationName.TabIndex = 2
        '
        'lblAddress1
        '
        Me.lblAddress1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress1.Location = New System.Drawing.Point(12, 64)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(120, 16)
        Me.lblAddress1.TabIndex = 3
        Me.lblAddress1.Text = "Address"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(136, 60)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(264, 21)
        Me.txtAddress1.TabIndex = 4
        '
        'lblAddress2
        '
        Me.lblAddress2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress2.Location = New System.Drawing.Point(12, 92)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(120, 16)
        Me.lblAddress2.TabIndex = 5
        Me.lblAddress2.Text = ""
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(136, 88)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(264, 21)
        Me.txtAddress2.TabIndex = 6
        '
        'lblAddressCity
        '
        Me.lblAddressCity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressCity.Location = New System.Drawing.Point(12, 120)
        Me.lblAddressCity.Name = "lblAddressCity"
        Me.lblAddressCity.Size = New System.Drawing.Size(120, 16)
        Me.lblAddressCity.TabIndex = 7
        Me.lblAddressCity.Text = "City"
        '
        'txtAddressCity
        '
        Me.txtAddressCity.Location = New System.Drawing.Point(136, 116)
        Me.txtAddressCity.MaxLength = 50
        Me.txtAddressCity.Name = "txtAddressCity"
        Me.txtAddressCity.Size = New System.Drawing.Size(264, 21)
        Me.txtAddressCity.TabIndex = 8
        '
        'lblAddressState
        '
        Me.lblAddressState.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressState.Location = New System.Drawing.Point(12, 148)
        Me.lblAddressState.Name = "lblAddressState"
        Me.lblAddressState.Size = New System.Drawing.Size(120, 16)
        Me.lblAddressState.TabIndex = 9
        Me.lblAddressState.Text = "State"
        '
        'txtAddressState
        '
        Me.txtAddressState.Location = New System.Drawing.Point(136, 144)
        Me.txtAddressState.MaxLength = 50
        Me.txtAddressState.Name = "txtAddressState"
        Me.txtAddressState.Size = New System.Drawing.Size(264, 21)
        Me.txtAddressState.TabIndex = 10
        '
        'lblAddressPostal
        '
        Me.lblAddressPostal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressPostal.Location = New System.Drawing.Point(12, 176)
        Me.lblAddressPostal.Name = "lblAddressPostal"
        Me.lblAddressPostal.Size = New System.Drawing.Size(120, 16)
        Me.lblAddressPostal.TabIndex = 11
        Me.lblAddressPostal.Text = "Postal Code"
        '
        'txtAddressPostal
        '
        Me.txtAddressPostal.Location = New System.Drawing.Point(136, 172)
        Me.txtAddressPostal.MaxLength = 20
        Me.txtAddressPostal.Name = "txtAddressPostal"
        Me.txtAddressPostal.Size = New System.Drawing.Size(264, 21)
        Me.txtAddressPostal.TabIndex = 12
        '
        'lblMediaEncoderID
        '
        Me.lblMediaEncoderID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMediaEncoderID.Location = New System.Drawing.Point(12, 204)
        Me.lblMediaEncoderID.Name = "lblMediaEncoderID"
        Me.lblMediaEncoderID.Size = New System.Drawing.Size(120, 16)
        Me.lblMediaEncoderID.TabIndex = 13
        Me.lblMediaEncoderID.Text = "Media Encoder"
        '
        'cboMediaEncoderID
        '
        Me.cboMediaEncoderID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMediaEncoderID.LimitToList = True
        Me.cboMediaEncoderID.Location = New System.Drawing.Point(136, 200)
        Me.cboMediaEncoderID.MaxDropDownItems = 20
        Me.cboMediaEncoderID.Name = "cboMediaEncoderID"
        Me.cboMediaEncoderID.Size = New System.Drawing.Size(264, 21)
        Me.cboMediaEncoderID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMediaEncoderID.TabIndex = 14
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
        Me.lblTitle.Text = " Edit Meeting Location"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 236)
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
        ButtonTool3.SharedProps.Caption = "&Save Meeting Location"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmMeetingLocation_Fill_Panel
        '
        Me.frmMeetingLocation_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.cboMediaEncoderID)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblMediaEncoderID)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.txtAddressPostal)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblAddressPostal)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.txtAddressState)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblAddressState)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.txtAddressCity)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblAddressCity)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.txtAddress2)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblAddress2)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.txtAddress1)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblAddress1)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.txtMeetingLocationName)
        Me.frmMeetingLocation_Fill_Panel.Controls.Add(Me.lblMeetingLocationName)
        Me.frmMeetingLocation_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMeetingLocation_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMeetingLocation_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmMeetingLocation_Fill_Panel.Name = "frmMeetingLocation_Fill_Panel"
        Me.frmMeetingLocation_Fill_Panel.Size = New System.Drawing.Size(540, 260)
        Me.frmMeetingLocation_Fill_Panel.TabIndex = 0
        '
        '_frmMeetingLocation_Toolbars_Dock_Area_Left
        '
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.Name = "_frmMeetingLocation_Toolbars_Dock_Area_Left"
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 260)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmMeetingLocation_Toolbars_Dock_Area_Right
        '
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.Name = "_frmMeetingLocation_Toolbars_Dock_Area_Right"
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 260)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmMeetingLocation_Toolbars_Dock_Area_Top
        '
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.Name = "_frmMeetingLocation_Toolbars_Dock_Area_Top"
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmMeetingLocation_Toolbars_Dock_Area_Bottom
        '
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 308)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.Name = "_frmMeetingLocation_Toolbars_Dock_Area_Bottom"
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmMeetingLocation
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 308)
        Me.Controls.Add(Me.frmMeetingLocation_Fill_Panel)
        Me.Controls.Add(Me._frmMeetingLocation_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMeetingLocation_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMeetingLocation_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMeetingLocation_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmMeetingLocation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Meeting Location"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMeetingLocationName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressPostal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMediaEncoderID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMeetingLocation_Fill_Panel.ResumeLayout(False)
        Me.frmMeetingLocation_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
