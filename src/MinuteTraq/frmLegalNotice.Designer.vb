<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLegalNotice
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
    Friend WithEvents lblShortTitle As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtShortTitle As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblLegalNoticeTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLegalNoticeTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblPublish As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPublish As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblLegalNoticeStatusID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLegalNoticeStatusID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblDescription As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDescription As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents frmLegalNotice_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmLegalNotice_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmLegalNotice_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmLegalNotice_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmLegalNotice_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblShortTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtShortTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblLegalNoticeTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLegalNoticeTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPublish = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPublish = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblLegalNoticeStatusID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLegalNoticeStatusID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDescription = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.frmLegalNotice_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmLegalNotice_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmLegalNotice_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmLegalNotice_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShortTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLegalNoticeTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPublish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLegalNoticeStatusID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmLegalNotice_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblShortTitle
        '
        Me.lblShortTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblShortTitle.Location = New System.Drawing.Point(12, 36)
        Me.lblShortTitle.Name = "lblShortTitle"
        Me.lblShortTitle.Size = New System.Drawing.Size(120, 16)
        Me.lblShortTitle.TabIndex = 1
        Me.lblShortTitle.Text = "Short Title"
        '
        'txtShortTitle
        '
        Me.txtShortTitle.Location = New System.Drawing.Point(136, 32)
        Me.txtShortTitle.MaxLength = 255
        Me.txtShortTitle.Name = "txtShortTitle"
        Me.txtShortTitle.RequiredField = True
        Me.txtShortTitle.Size = New System.Drawing.Size(264, 21)
        Me.txtShortTitle.TabIndex = 2
        '
        'lblLegalNoticeTypeID
        '
        Me.lblLegalNoticeTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegalNoticeTypeID.Location = New System.Drawing.Point(12, 64)
        Me.lblLegalNoticeTypeID.Name = "lblLegalNoticeTypeID"
        Me.lblLegalNoticeTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblLegalNoticeTypeID.TabIndex = 3
        Me.lblLegalNoticeTypeID.Text = "Type"
        '
        'cboLegalNoticeTypeID
        '
        Me.cboLegalNoticeTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLegalNoticeTypeID.LimitToList = True
        Me.cboLegalNoticeTypeID.Location = New System.Drawing.Point(136, 60)
        Me.cboLegalNoticeTypeID.MaxDropDownItems = 20
        Me.cboLegalNoticeTypeID.Name = "cboLegalNoticeTypeID"
        Me.cboLegalNoticeTypeID.RequiredField = True
        Me.cboLegalNoticeTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboLegalNoticeTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboLegalNoticeTypeID.TabIndex = 4
        '
        'lblPublish
        '
        Me.lblPublish.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPublish.Location = New System.Drawing.Point(12, 92)
        Me.lblPublish.Name = "lblPublish"
        Me.lblPublish.Size = New System.Drawing.Size(120, 16)
        Me.lblPublish.TabIndex = 5
        Me.lblPublish.Text = "Publish"
        '
        'txtPublish
        '
        Me.txtPublish.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtPublish.Location = New System.Drawing.Point(136, 88)
        Me.txtPublish.Name = "txtPublish"
        Me.txtPublish.RequiredField = True
        Me.txtPublish.Size = New System.Drawing.Size(160, 21)
        Me.txtPublish.TabIndex = 6
        '
        'lblLegalNoticeStatusID
        '
        Me.lblLegalNoticeStatusID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegalNoticeStatusID.Location = New System.Drawing.Point(12, 120)
        Me.lblLegalNoticeStatusID.Name = "lblLegalNoticeStatusID"
        Me.lblLegalNoticeStatusID.Size = New System.Drawing.Size(120, 16)
        Me.lblLegalNoticeStatusID.TabIndex = 7
        Me.lblLegalNoticeStatusID.Text = "Status"
        '
        'cboLegalNoticeStatusID
        '
        Me.cboLegalNoticeStatusID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLegalNoticeStatusID.LimitToList = True
        Me.cboLegalNoticeStatusID.Location = New System.Drawing.Point(136, 116)
        Me.cboLegalNoticeStatusID.MaxDropDownItems = 20
        Me.cboLegalNoticeStatusID.Name = "cboLegalNoticeStatusID"
        Me.cboLegalNoticeStatusID.RequiredField = True
        Me.cboLegalNoticeStatusID.Size = New System.Drawing.Size(264, 21)
        Me.cboLegalNoticeStatusID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboLegalNoticeStatusID.TabIndex = 8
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
        Me.txtDescription.MaxLength = 4000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(264, 60)
        Me.txtDescription.TabIndex = 10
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
        Me.lblTitle.Text = " Edit Legal Notice"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 219)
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
        ButtonTool3.SharedProps.Caption = "&Save Legal Notice"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmLegalNotice_Fill_Panel
        '
        Me.frmLegalNotice_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.cboLegalNoticeStatusID)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblLegalNoticeStatusID)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.txtPublish)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblPublish)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.cboLegalNoticeTypeID)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblLegalNoticeTypeID)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.txtShortTitle)
        Me.frmLegalNotice_Fill_Panel.Controls.Add(Me.lblShortTitle)
        Me.frmLegalNotice_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmLegalNotice_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmLegalNotice_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmLegalNotice_Fill_Panel.Name = "frmLegalNotice_Fill_Panel"
        Me.frmLegalNotice_Fill_Panel.Size = New System.Drawing.Size(540, 243)
        Me.frmLegalNotice_Fill_Panel.TabIndex = 0
        '
        '_frmLegalNotice_Toolbars_Dock_Area_Left
        '
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.Name = "_frmLegalNotice_Toolbars_Dock_Area_Left"
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 243)
        Me._frmLegalNotice_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmLegalNotice_Toolbars_Dock_Area_Right
        '
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.Name = "_frmLegalNotice_Toolbars_Dock_Area_Right"
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 243)
        Me._frmLegalNotice_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmLegalNotice_Toolbars_Dock_Area_Top
        '
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.Name = "_frmLegalNotice_Toolbars_Dock_Area_Top"
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmLegalNotice_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmLegalNotice_Toolbars_Dock_Area_Bottom
        '
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 291)
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.Name = "_frmLegalNotice_Toolbars_Dock_Area_Bottom"
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmLegalNotice_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmLegalNotice
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 291)
        Me.Controls.Add(Me.frmLegalNotice_Fill_Panel)
        Me.Controls.Add(Me._frmLegalNotice_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmLegalNotice_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmLegalNotice_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmLegalNotice_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmLegalNotice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Legal Notice"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShortTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLegalNoticeTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPublish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLegalNoticeStatusID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmLegalNotice_Fill_Panel.ResumeLayout(False)
        Me.frmLegalNotice_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
