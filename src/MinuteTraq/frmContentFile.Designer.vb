<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContentFile
    Inherits Global.MinuteTraq.GarnoDor.Controls.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        DisposeFile()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents chkInactive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents txtContentFileTitle As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents frmContentFile_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmContentFile_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmContentFile_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmContentFile_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmContentFile_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents lblReadOnly As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lnkBoardLogoBrowse As System.Windows.Forms.LinkLabel
    Friend WithEvents pbBoardLogo As Infragistics.Win.UltraWinEditors.UltraPictureBox
    Friend WithEvents lblContentFileTitle As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblContentFileType As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboContentFileType As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim FileSave As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("File")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmContentFile))
        Me.lblContentFileTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.dsMain = New M2Common.DB()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.txtContentFileTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.frmContentFile_Fill_Panel = New System.Windows.Forms.Panel()
        Me.pbBoardLogo = New Infragistics.Win.UltraWinEditors.UltraPictureBox()
        Me.lblContentFileType = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboContentFileType = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lnkBoardLogoBrowse = New System.Windows.Forms.LinkLabel()
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        Me._frmContentFile_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmContentFile_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmContentFile_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmContentFile_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContentFileTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmContentFile_Fill_Panel.SuspendLayout()
        CType(Me.cboContentFileType, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblContentFileTitle
        '
        Me.lblContentFileTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblContentFileTitle.Location = New System.Drawing.Point(12, 36)
        Me.lblContentFileTitle.Name = "lblContentFileTitle"
        Me.lblContentFileTitle.Size = New System.Drawing.Size(72, 16)
        Me.lblContentFileTitle.TabIndex = 1
        Me.lblContentFileTitle.Text = "Title"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(368, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(368, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'chkInactive
        '
        Me.chkInactive.BackColor = System.Drawing.Color.Transparent
        Me.chkInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactive.Location = New System.Drawing.Point(372, 92)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(84, 16)
        Me.chkInactive.TabIndex = 6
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
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance4
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(476, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Content Files"
        '
        'txtContentFileTitle
        '
        Me.txtContentFileTitle.CharacterCasing = MinuteTraq.GarnoDor.Controls.CharacterCasing.Proper
        Me.txtContentFileTitle.Location = New System.Drawing.Point(88, 32)
        Me.txtContentFileTitle.MaxLength = 50
        Me.txtContentFileTitle.Name = "txtContentFileTitle"
        Me.txtContentFileTitle.RequiredField = True
        Me.txtContentFileTitle.Size = New System.Drawing.Size(264, 21)
        Me.txtContentFileTitle.TabIndex = 2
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
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {FileSave})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        PopupMenuTool3.SharedProps.Caption = "File"
        ButtonTool1.InstanceProps.IsFirstInGroup = True
        PopupMenuTool3.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1})
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool2.SharedProps.Caption = "Save OrgGroup Type"
        ButtonTool2.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool3, ButtonTool2})
        '
        'frmContentFile_Fill_Panel
        '
        Me.frmContentFile_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.pbBoardLogo)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.lblContentFileType)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.cboContentFileType)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.lnkBoardLogoBrowse)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.txtContentFileTitle)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmContentFile_Fill_Panel.Controls.Add(Me.lblContentFileTitle)
        Me.frmContentFile_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmContentFile_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmContentFile_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmContentFile_Fill_Panel.Name = "frmContentFile_Fill_Panel"
        Me.frmContentFile_Fill_Panel.Size = New System.Drawing.Size(476, 230)
        Me.frmContentFile_Fill_Panel.TabIndex = 0
        '
        'pbBoardLogo
        '
        Me.pbBoardLogo.BackColor = System.Drawing.Color.Transparent
        Me.pbBoardLogo.BorderShadowColor = System.Drawing.Color.Empty
        Me.pbBoardLogo.BorderStyle = Infragistics.Win.UIElementBorderStyle.Etched
        Me.pbBoardLogo.Location = New System.Drawing.Point(88, 92)
        Me.pbBoardLogo.Name = "pbBoardLogo"
        Me.pbBoardLogo.Size = New System.Drawing.Size(104, 104)
        Me.pbBoardLogo.TabIndex = 0
        '
        'lblContentFileType
        '
        Me.lblContentFileType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblContentFileType.Location = New System.Drawing.Point(12, 64)
        Me.lblContentFileType.Name = "lblContentFileType"
        Me.lblContentFileType.Size = New System.Drawing.Size(72, 16)
        Me.lblContentFileType.TabIndex = 3
        Me.lblContentFileType.Text = "Type"
        '
        'cboContentFileType
        '
        Me.cboContentFileType.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboContentFileType.LimitToList = False
        Me.cboContentFileType.Location = New System.Drawing.Point(88, 60)
        Me.cboContentFileType.MaxDropDownItems = 20
        Me.cboContentFileType.MaxLength = 50
        Me.cboContentFileType.Name = "cboContentFileType"
        Me.cboContentFileType.RequiredField = True
        Me.cboContentFileType.SelectedValue = CType(resources.GetObject("cboContentFileType.SelectedValue"), Object)
        Me.cboContentFileType.Size = New System.Drawing.Size(264, 21)
        Me.cboContentFileType.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboContentFileType.TabIndex = 4
        '
        'lnkBoardLogoBrowse
        '
        Me.lnkBoardLogoBrowse.BackColor = System.Drawing.Color.Transparent
        Me.lnkBoardLogoBrowse.Image = CType(resources.GetObject("lnkBoardLogoBrowse.Image"), System.Drawing.Image)
        Me.lnkBoardLogoBrowse.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lnkBoardLogoBrowse.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkBoardLogoBrowse.Location = New System.Drawing.Point(196, 176)
        Me.lnkBoardLogoBrowse.Name = "lnkBoardLogoBrowse"
        Me.lnkBoardLogoBrowse.Size = New System.Drawing.Size(72, 16)
        Me.lnkBoardLogoBrowse.TabIndex = 5
        Me.lnkBoardLogoBrowse.TabStop = True
        Me.lnkBoardLogoBrowse.Text = "Browse..."
        Me.lnkBoardLogoBrowse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReadOnly
        '
        Appearance3.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        Appearance3.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance3
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 206)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Padding = New System.Drawing.Size(8, 0)
        Me.lblReadOnly.Size = New System.Drawing.Size(476, 24)
        Me.lblReadOnly.TabIndex = 105
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        '_frmContentFile_Toolbars_Dock_Area_Left
        '
        Me._frmContentFile_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContentFile_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmContentFile_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmContentFile_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContentFile_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmContentFile_Toolbars_Dock_Area_Left.Name = "_frmContentFile_Toolbars_Dock_Area_Left"
        Me._frmContentFile_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 230)
        Me._frmContentFile_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmContentFile_Toolbars_Dock_Area_Right
        '
        Me._frmContentFile_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContentFile_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmContentFile_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmContentFile_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContentFile_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(476, 48)
        Me._frmContentFile_Toolbars_Dock_Area_Right.Name = "_frmContentFile_Toolbars_Dock_Area_Right"
        Me._frmContentFile_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 230)
        Me._frmContentFile_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmContentFile_Toolbars_Dock_Area_Top
        '
        Me._frmContentFile_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContentFile_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmContentFile_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmContentFile_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContentFile_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmContentFile_Toolbars_Dock_Area_Top.Name = "_frmContentFile_Toolbars_Dock_Area_Top"
        Me._frmContentFile_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(476, 48)
        Me._frmContentFile_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmContentFile_Toolbars_Dock_Area_Bottom
        '
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 278)
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.Name = "_frmContentFile_Toolbars_Dock_Area_Bottom"
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(476, 0)
        Me._frmContentFile_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'ofdBrowse
        '
        Me.ofdBrowse.Filter = "All Picture Formats (*.emf;*.wmf;*.jpg;*.jpeg;*.png;*.bmp;*.gif)|*.emf;*.wmf;*.jpg" &
    ";*.jpeg;*.png;*.bmp;*.gif|All Files (*.*)|*.*"
        Me.ofdBrowse.RestoreDirectory = True
        '
        'frmContentFile
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(476, 278)
        Me.Controls.Add(Me.frmContentFile_Fill_Panel)
        Me.Controls.Add(Me._frmContentFile_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmContentFile_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmContentFile_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmContentFile_Toolbars_Dock_Area_Bottom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmContentFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Content Files"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContentFileTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmContentFile_Fill_Panel.ResumeLayout(False)
        Me.frmContentFile_Fill_Panel.PerformLayout()
        CType(Me.cboContentFileType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
