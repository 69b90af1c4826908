<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBudgetSource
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
    Friend WithEvents lblBudgetSourceName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtBudgetSourceName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAccountNum As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAccountNum As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents frmBudgetSource_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmBudgetSource_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmBudgetSource_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmBudgetSource_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmBudgetSource_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblBudgetSourceName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtBudgetSourceName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAccountNum = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAccountNum = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.frmBudgetSource_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmBudgetSource_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmBudgetSource_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmBudgetSource_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBudgetSourceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmBudgetSource_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblBudgetSourceName
        '
        Me.lblBudgetSourceName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblBudgetSourceName.Location = New System.Drawing.Point(12, 36)
        Me.lblBudgetSourceName.Name = "lblBudgetSourceName"
        Me.lblBudgetSourceName.Size = New System.Drawing.Size(120, 16)
        Me.lblBudgetSourceName.TabIndex = 1
        Me.lblBudgetSourceName.Text = "Name"
        '
        'txtBudgetSourceName
        '
        Me.txtBudgetSourceName.Location = New System.Drawing.Point(136, 32)
        Me.txtBudgetSourceName.MaxLength = 100
        Me.txtBudgetSourceName.Name = "txtBudgetSourceName"
        Me.txtBudgetSourceName.RequiredField = True
        Me.txtBudgetSourceName.Size = New System.Drawing.Size(264, 21)
        Me.txtBudgetSourceName.TabIndex = 2
        '
        'lblAccountNum
        '
        Me.lblAccountNum.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAccountNum.Location = New System.Drawing.Point(12, 64)
        Me.lblAccountNum.Name = "lblAccountNum"
        Me.lblAccountNum.Size = New System.Drawing.Size(120, 16)
        Me.lblAccountNum.TabIndex = 3
        Me.lblAccountNum.Text = "Account Number"
        '
        'txtAccountNum
        '
        Me.txtAccountNum.Location = New System.Drawing.Point(136, 60)
        Me.txtAccountNum.MaxLength = 50
        Me.txtAccountNum.Name = "txtAccountNum"
        Me.txtAccountNum.Size = New System.Drawing.Size(264, 21)
        Me.txtAccountNum.TabIndex = 4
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
        Me.lblTitle.Text = " Edit Budget Source"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 130)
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
        ButtonTool3.SharedProps.Caption = "&Save Budget Source"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmBudgetSource_Fill_Panel
        '
        Me.frmBudgetSource_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.txtAccountNum)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.lblAccountNum)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.txtBudgetSourceName)
        Me.frmBudgetSource_Fill_Panel.Controls.Add(Me.lblBudgetSourceName)
        Me.frmBudgetSource_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmBudgetSource_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmBudgetSource_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmBudgetSource_Fill_Panel.Name = "frmBudgetSource_Fill_Panel"
        Me.frmBudgetSource_Fill_Panel.Size = New System.Drawing.Size(540, 154)
        Me.frmBudgetSource_Fill_Panel.TabIndex = 0
        '
        '_frmBudgetSource_Toolbars_Dock_Area_Left
        '
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.Name = "_frmBudgetSource_Toolbars_Dock_Area_Left"
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 154)
        Me._frmBudgetSource_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmBudgetSource_Toolbars_Dock_Area_Right
        '
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.Name = "_frmBudgetSource_Toolbars_Dock_Area_Right"
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 154)
        Me._frmBudgetSource_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmBudgetSource_Toolbars_Dock_Area_Top
        '
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.Name = "_frmBudgetSource_Toolbars_Dock_Area_Top"
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmBudgetSource_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmBudgetSource_Toolbars_Dock_Area_Bottom
        '
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 202)
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.Name = "_frmBudgetSource_Toolbars_Dock_Area_Bottom"
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmBudgetSource_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmBudgetSource
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 202)
        Me.Controls.Add(Me.frmBudgetSource_Fill_Panel)
        Me.Controls.Add(Me._frmBudgetSource_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmBudgetSource_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmBudgetSource_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmBudgetSource_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmBudgetSource"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Budget Source"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBudgetSourceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmBudgetSource_Fill_Panel.ResumeLayout(False)
        Me.frmBudgetSource_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
