<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDistributionList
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
    Friend WithEvents lblDistributionListName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDistributionListName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblOwnerDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboOwnerDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkAllowWebSignup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblRecipients As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents gridRecipients As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents cmdAddRecipients As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRemoveRecipient As Infragistics.Win.Misc.UltraButton
    Friend WithEvents frmDistributionList_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmDistributionList_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDistributionList_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDistributionList_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDistributionList_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("DistributionListRecipient", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RecipientID")
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.cmdNext = New Infragistics.Win.Misc.UltraButton()
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dsMain = New M2Common.DB()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblDistributionListName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDistributionListName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblOwnerDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboOwnerDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkAllowWebSignup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblRecipients = New MinuteTraq.GarnoDor.Controls.Label()
        Me.gridRecipients = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.cmdAddRecipients = New Infragistics.Win.Misc.UltraButton()
        Me.cmdRemoveRecipient = New Infragistics.Win.Misc.UltraButton()
        Me.frmDistributionList_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmDistributionList_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDistributionList_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDistributionList_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDistributionListName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOwnerDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridRecipients, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDistributionList_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDistributionListName
        '
        Me.lblDistributionListName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDistributionListName.Location = New System.Drawing.Point(12, 36)
        Me.lblDistributionListName.Name = "lblDistributionListName"
        Me.lblDistributionListName.Size = New System.Drawing.Size(120, 16)
        Me.lblDistributionListName.TabIndex = 1
        Me.lblDistributionListName.Text = "Name"
        '
        'txtDistributionListName
        '
        Me.txtDistributionListName.Location = New System.Drawing.Point(136, 32)
        Me.txtDistributionListName.MaxLength = 100
        Me.txtDistributionListName.Name = "txtDistributionListName"
        Me.txtDistributionListName.RequiredField = True
        Me.txtDistributionListName.Size = New System.Drawing.Size(264, 21)
        Me.txtDistributionListName.TabIndex = 2
        '
        'lblOwnerDepartmentID
        '
        Me.lblOwnerDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOwnerDepartmentID.Location = New System.Drawing.Point(12, 64)
        Me.lblOwnerDepartmentID.Name = "lblOwnerDepartmentID"
        Me.lblOwnerDepartmentID.Size = New System.Drawing.Size(120, 16)
        Me.lblOwnerDepartmentID.TabIndex = 3
        Me.lblOwnerDepartmentID.Text = "Owner Department"
        '
        'cboOwnerDepartmentID
        '
        Me.cboOwnerDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboOwnerDepartmentID.LimitToList = True
        Me.cboOwnerDepartmentID.Location = New System.Drawing.Point(136, 60)
        Me.cboOwnerDepartmentID.MaxDropDownItems = 20
        Me.cboOwnerDepartmentID.Name = "cboOwnerDepartmentID"
        Me.cboOwnerDepartmentID.Size = New System.Drawing.Size(264, 21)
        Me.cboOwnerDepartmentID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboOwnerDepartmentID.TabIndex = 4
        '
        'chkAllowWebSignup
        '
        Me.chkAllowWebSignup.BackColor = System.Drawing.Color.Transparent
        Me.chkAllowWebSignup.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkAllowWebSignup.Location = New System.Drawing.Point(136, 90)
        Me.chkAllowWebSignup.Name = "chkAllowWebSignup"
        Me.chkAllowWebSignup.Size = New System.Drawing.Size(264, 16)
        Me.chkAllowWebSignup.TabIndex = 5
        Me.chkAllowWebSignup.Text = "The public may sign up on the web site"
        '
        'lblRecipients
        '
        Me.lblRecipients.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRecipients.Location = New System.Drawing.Point(12, 120)
        Me.lblRecipients.Name = "lblRecipients"
        Me.lblRecipients.Size = New System.Drawing.Size(120, 16)
        Me.lblRecipients.TabIndex = 20
        Me.lblRecipients.Text = "Recipients"
        '
        'gridRecipients
        '
        Me.gridRecipients.DataSource = Me.dsMain.DistributionListRecipient
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.Caption = "Recipient"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 240
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1})
        UltraGridBand1.Header.Caption = ""
        Me.gridRecipients.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridRecipients.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridRecipients.DisplayLayout.GroupByBox.Hidden = True
        Me.gridRecipients.DisplayLayout.MaxBandDepth = 1
        Me.gridRecipients.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridRecipients.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridRecipients.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRecipients.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridRecipients.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridRecipients.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridRecipients.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridRecipients.Location = New System.Drawing.Point(136, 116)
        Me.gridRecipients.Name = "gridRecipients"
        Me.gridRecipients.Size = New System.Drawing.Size(264, 200)
        Me.gridRecipients.TabIndex = 21
        '
        'cmdAddRecipients
        '
        Me.cmdAddRecipients.Location = New System.Drawing.Point(136, 322)
        Me.cmdAddRecipients.Name = "cmdAddRecipients"
        Me.cmdAddRecipients.Size = New System.Drawing.Size(92, 23)
        Me.cmdAddRecipients.TabIndex = 22
        Me.cmdAddRecipients.Text = "&Select..."
        '
        'cmdRemoveRecipient
        '
        Me.cmdRemoveRecipient.Location = New System.Drawing.Point(234, 322)
        Me.cmdRemoveRecipient.Name = "cmdRemoveRecipient"
        Me.cmdRemoveRecipient.Size = New System.Drawing.Size(92, 23)
        Me.cmdRemoveRecipient.TabIndex = 23
        Me.cmdRemoveRecipient.Text = "&Remove"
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
        Me.lblTitle.Text = " Edit Distribution List"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 386)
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
        ButtonTool3.SharedProps.Caption = "&Save Distribution List"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmDistributionList_Fill_Panel
        '
        Me.frmDistributionList_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.cmdRemoveRecipient)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.cmdAddRecipients)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.gridRecipients)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.lblRecipients)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.chkAllowWebSignup)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.cboOwnerDepartmentID)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.lblOwnerDepartmentID)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.txtDistributionListName)
        Me.frmDistributionList_Fill_Panel.Controls.Add(Me.lblDistributionListName)
        Me.frmDistributionList_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmDistributionList_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmDistributionList_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmDistributionList_Fill_Panel.Name = "frmDistributionList_Fill_Panel"
        Me.frmDistributionList_Fill_Panel.Size = New System.Drawing.Size(540, 410)
        Me.frmDistributionList_Fill_Panel.TabIndex = 0
        '
        '_frmDistributionList_Toolbars_Dock_Area_Left
        '
        Me._frmDistributionList_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDistributionList_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmDistributionList_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmDistributionList_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDistributionList_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmDistributionList_Toolbars_Dock_Area_Left.Name = "_frmDistributionList_Toolbars_Dock_Area_Left"
        Me._frmDistributionList_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 410)
        Me._frmDistributionList_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmDistributionList_Toolbars_Dock_Area_Right
        '
        Me._frmDistributionList_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDistributionList_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmDistributionList_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmDistributionList_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDistributionList_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmDistributionList_Toolbars_Dock_Area_Right.Name = "_frmDistributionList_Toolbars_Dock_Area_Right"
        Me._frmDistributionList_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 410)
        Me._frmDistributionList_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmDistributionList_Toolbars_Dock_Area_Top
        '
        Me._frmDistributionList_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDistributionList_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmDistributionList_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmDistributionList_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDistributionList_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmDistributionList_Toolbars_Dock_Area_Top.Name = "_frmDistributionList_Toolbars_Dock_Area_Top"
        Me._frmDistributionList_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmDistributionList_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmDistributionList_Toolbars_Dock_Area_Bottom
        '
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 458)
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.Name = "_frmDistributionList_Toolbars_Dock_Area_Bottom"
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmDistributionList_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmDistributionList
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 458)
        Me.Controls.Add(Me.frmDistributionList_Fill_Panel)
        Me.Controls.Add(Me._frmDistributionList_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmDistributionList_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmDistributionList_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmDistributionList_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmDistributionList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Distribution List"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDistributionListName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOwnerDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridRecipients, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDistributionList_Fill_Panel.ResumeLayout(False)
        Me.frmDistributionList_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
