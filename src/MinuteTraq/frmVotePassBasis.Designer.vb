<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVotePassBasis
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
    Friend WithEvents lblName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblPassPercent As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPassPercent As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblCountMembers As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboCountMembers As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkCountPresentOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents frmVotePassBasis_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmVotePassBasis_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmVotePassBasis_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmVotePassBasis_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmVotePassBasis_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblPassPercent = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPassPercent = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblCountMembers = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboCountMembers = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkCountPresentOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.frmVotePassBasis_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCountMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmVotePassBasis_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblName.Location = New System.Drawing.Point(12, 36)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 16)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(136, 32)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.RequiredField = True
        Me.txtName.Size = New System.Drawing.Size(264, 21)
        Me.txtName.TabIndex = 2
        '
        'lblPassPercent
        '
        Me.lblPassPercent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPassPercent.Location = New System.Drawing.Point(12, 64)
        Me.lblPassPercent.Name = "lblPassPercent"
        Me.lblPassPercent.Size = New System.Drawing.Size(120, 16)
        Me.lblPassPercent.TabIndex = 3
        Me.lblPassPercent.Text = "Pass Percent"
        '
        'txtPassPercent
        '
        Me.txtPassPercent.Location = New System.Drawing.Point(136, 60)
        Me.txtPassPercent.Name = "txtPassPercent"
        Me.txtPassPercent.RequiredField = True
        Me.txtPassPercent.Size = New System.Drawing.Size(100, 21)
        Me.txtPassPercent.TabIndex = 4
        '
        'lblCountMembers
        '
        Me.lblCountMembers.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCountMembers.Location = New System.Drawing.Point(12, 92)
        Me.lblCountMembers.Name = "lblCountMembers"
        Me.lblCountMembers.Size = New System.Drawing.Size(120, 16)
        Me.lblCountMembers.TabIndex = 5
        Me.lblCountMembers.Text = "Count"
        '
        'cboCountMembers
        '
        Me.cboCountMembers.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboCountMembers.LimitToList = True
        Me.cboCountMembers.Location = New System.Drawing.Point(136, 88)
        Me.cboCountMembers.MaxDropDownItems = 20
        Me.cboCountMembers.Name = "cboCountMembers"
        Me.cboCountMembers.RequiredField = True
        Me.cboCountMembers.Size = New System.Drawing.Size(264, 21)
        Me.cboCountMembers.TabIndex = 6
        '
        'chkCountPresentOnly
        '
        Me.chkCountPresentOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkCountPresentOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkCountPresentOnly.Location = New System.Drawing.Point(136, 116)
        Me.chkCountPresentOnly.Name = "chkCountPresentOnly"
        Me.chkCountPresentOnly.Size = New System.Drawing.Size(264, 20)
        Me.chkCountPresentOnly.TabIndex = 7
        Me.chkCountPresentOnly.Text = "Count Present Members Only"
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
        Me.lblTitle.Text = " Edit Vote Pass Basis"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 148)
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
        ButtonTool3.SharedProps.Caption = "&Save Vote Pass Basis"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmVotePassBasis_Fill_Panel
        '
        Me.frmVotePassBasis_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.chkCountPresentOnly)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.cboCountMembers)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.lblCountMembers)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.txtPassPercent)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.lblPassPercent)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.txtName)
        Me.frmVotePassBasis_Fill_Panel.Controls.Add(Me.lblName)
        Me.frmVotePassBasis_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmVotePassBasis_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmVotePassBasis_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmVotePassBasis_Fill_Panel.Name = "frmVotePassBasis_Fill_Panel"
        Me.frmVotePassBasis_Fill_Panel.Size = New System.Drawing.Size(540, 172)
        Me.frmVotePassBasis_Fill_Panel.TabIndex = 0
        '
        '_frmVotePassBasis_Toolbars_Dock_Area_Left
        '
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.Name = "_frmVotePassBasis_Toolbars_Dock_Area_Left"
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 172)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmVotePassBasis_Toolbars_Dock_Area_Right
        '
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.Name = "_frmVotePassBasis_Toolbars_Dock_Area_Right"
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 172)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmVotePassBasis_Toolbars_Dock_Area_Top
        '
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.Name = "_frmVotePassBasis_Toolbars_Dock_Area_Top"
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmVotePassBasis_Toolbars_Dock_Area_Bottom
        '
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 220)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.Name = "_frmVotePassBasis_Toolbars_Dock_Area_Bottom"
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmVotePassBasis
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 220)
        Me.Controls.Add(Me.frmVotePassBasis_Fill_Panel)
        Me.Controls.Add(Me._frmVotePassBasis_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmVotePassBasis_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmVotePassBasis_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmVotePassBasis_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmVotePassBasis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vote Pass Basis"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCountMembers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmVotePassBasis_Fill_Panel.ResumeLayout(False)
        Me.frmVotePassBasis_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
