<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSavedView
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
    Friend WithEvents lblSavedViewName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtSavedViewName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblViewTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboViewTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblVisibilityID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboVisibilityID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkQuickLink As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents frmSavedView_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmSavedView_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSavedView_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSavedView_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmSavedView_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblSavedViewName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSavedViewName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblViewTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboViewTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblVisibilityID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboVisibilityID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkQuickLink = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.frmSavedView_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmSavedView_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmSavedView_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmSavedView_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmSavedView_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSavedViewName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboViewTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVisibilityID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSavedView_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSavedViewName
        '
        Me.lblSavedViewName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSavedViewName.Location = New System.Drawing.Point(12, 36)
        Me.lblSavedViewName.Name = "lblSavedViewName"
        Me.lblSavedViewName.Size = New System.Drawing.Size(120, 16)
        Me.lblSavedViewName.TabIndex = 1
        Me.lblSavedViewName.Text = "Name"
        '
        'txtSavedViewName
        '
        Me.txtSavedViewName.Location = New System.Drawing.Point(136, 32)
        Me.txtSavedViewName.MaxLength = 100
        Me.txtSavedViewName.Name = "txtSavedViewName"
        Me.txtSavedViewName.RequiredField = True
        Me.txtSavedViewName.Size = New System.Drawing.Size(264, 21)
        Me.txtSavedViewName.TabIndex = 2
        '
        'lblViewTypeID
        '
        Me.lblViewTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblViewTypeID.Location = New System.Drawing.Point(12, 64)
        Me.lblViewTypeID.Name = "lblViewTypeID"
        Me.lblViewTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblViewTypeID.TabIndex = 3
        Me.lblViewTypeID.Text = "List"
        '
        'cboViewTypeID
        '
        Me.cboViewTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboViewTypeID.LimitToList = True
        Me.cboViewTypeID.Location = New System.Drawing.Point(136, 60)
        Me.cboViewTypeID.MaxDropDownItems = 20
        Me.cboViewTypeID.Name = "cboViewTypeID"
        Me.cboViewTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboViewTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboViewTypeID.TabIndex = 4
        '
        'lblVisibilityID
        '
        Me.lblVisibilityID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVisibilityID.Location = New System.Drawing.Point(12, 92)
        Me.lblVisibilityID.Name = "lblVisibilityID"
        Me.lblVisibilityID.Size = New System.Drawing.Size(120, 16)
        Me.lblVisibilityID.TabIndex = 5
        Me.lblVisibilityID.Text = "Visible To"
        '
        'cboVisibilityID
        '
        Me.cboVisibilityID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboVisibilityID.LimitToList = True
        Me.cboVisibilityID.Location = New System.Drawing.Point(136, 88)
        Me.cboVisibilityID.MaxDropDownItems = 20
        Me.cboVisibilityID.Name = "cboVisibilityID"
        Me.cboVisibilityID.Size = New System.Drawing.Size(264, 21)
        Me.cboVisibilityID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboVisibilityID.TabIndex = 6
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
        'chkQuickLink
        '
        Me.chkQuickLink.BackColor = System.Drawing.Color.Transparent
        Me.chkQuickLink.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkQuickLink.Location = New System.Drawing.Point(136, 146)
        Me.chkQuickLink.Name = "chkQuickLink"
        Me.chkQuickLink.Size = New System.Drawing.Size(264, 16)
        Me.chkQuickLink.TabIndex = 9
        Me.chkQuickLink.Text = "Show under Quick Links in the task pane"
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
        Me.lblTitle.Text = " Edit Saved View"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 180)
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
        ButtonTool3.SharedProps.Caption = "&Save Saved View"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmSavedView_Fill_Panel
        '
        Me.frmSavedView_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.chkQuickLink)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.cboDepartmentID)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.lblDepartmentID)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.cboVisibilityID)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.lblVisibilityID)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.cboViewTypeID)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.lblViewTypeID)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.txtSavedViewName)
        Me.frmSavedView_Fill_Panel.Controls.Add(Me.lblSavedViewName)
        Me.frmSavedView_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmSavedView_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmSavedView_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmSavedView_Fill_Panel.Name = "frmSavedView_Fill_Panel"
        Me.frmSavedView_Fill_Panel.Size = New System.Drawing.Size(540, 204)
        Me.frmSavedView_Fill_Panel.TabIndex = 0
        '
        '_frmSavedView_Toolbars_Dock_Area_Left
        '
        Me._frmSavedView_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSavedView_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmSavedView_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmSavedView_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSavedView_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmSavedView_Toolbars_Dock_Area_Left.Name = "_frmSavedView_Toolbars_Dock_Area_Left"
        Me._frmSavedView_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 204)
        Me._frmSavedView_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmSavedView_Toolbars_Dock_Area_Right
        '
        Me._frmSavedView_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSavedView_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmSavedView_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmSavedView_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSavedView_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmSavedView_Toolbars_Dock_Area_Right.Name = "_frmSavedView_Toolbars_Dock_Area_Right"
        Me._frmSavedView_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 204)
        Me._frmSavedView_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmSavedView_Toolbars_Dock_Area_Top
        '
        Me._frmSavedView_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSavedView_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmSavedView_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmSavedView_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSavedView_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmSavedView_Toolbars_Dock_Area_Top.Name = "_frmSavedView_Toolbars_Dock_Area_Top"
        Me._frmSavedView_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmSavedView_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmSavedView_Toolbars_Dock_Area_Bottom
        '
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 252)
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.Name = "_frmSavedView_Toolbars_Dock_Area_Bottom"
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmSavedView_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmSavedView
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 252)
        Me.Controls.Add(Me.frmSavedView_Fill_Panel)
        Me.Controls.Add(Me._frmSavedView_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmSavedView_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmSavedView_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmSavedView_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmSavedView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Saved View"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSavedViewName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboViewTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVisibilityID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSavedView_Fill_Panel.ResumeLayout(False)
        Me.frmSavedView_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
