<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaEvent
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
    Friend WithEvents lblMediaEventTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMediaEventTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblEventTitle As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTitle As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblEventDate As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtEventDate As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblContentURL As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtContentURL As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblDescription As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDescription As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents frmMediaEvent_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmMediaEvent_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMediaEvent_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMediaEvent_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMediaEvent_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblMediaEventTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMediaEventTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblEventTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblEventDate = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEventDate = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblContentURL = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtContentURL = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDescription = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.frmMediaEvent_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmMediaEvent_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMediaEvent_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMediaEvent_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMediaEventTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEventDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContentURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMediaEvent_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblMediaEventTypeID
        '
        Me.lblMediaEventTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMediaEventTypeID.Location = New System.Drawing.Point(12, 36)
        Me.lblMediaEventTypeID.Name = "lblMediaEventTypeID"
        Me.lblMediaEventTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblMediaEventTypeID.TabIndex = 1
        Me.lblMediaEventTypeID.Text = "Event Type"
        '
        'cboMediaEventTypeID
        '
        Me.cboMediaEventTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMediaEventTypeID.LimitToList = True
        Me.cboMediaEventTypeID.Location = New System.Drawing.Point(136, 32)
        Me.cboMediaEventTypeID.MaxDropDownItems = 20
        Me.cboMediaEventTypeID.Name = "cboMediaEventTypeID"
        Me.cboMediaEventTypeID.RequiredField = True
        Me.cboMediaEventTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboMediaEventTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMediaEventTypeID.TabIndex = 2
        '
        'lblEventTitle
        '
        Me.lblEventTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEventTitle.Location = New System.Drawing.Point(12, 64)
        Me.lblEventTitle.Name = "lblEventTitle"
        Me.lblEventTitle.Size = New System.Drawing.Size(120, 16)
        Me.lblEventTitle.TabIndex = 3
        Me.lblEventTitle.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(136, 60)
        Me.txtTitle.MaxLength = 200
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RequiredField = True
        Me.txtTitle.Size = New System.Drawing.Size(264, 21)
        Me.txtTitle.TabIndex = 4
        '
        'lblEventDate
        '
        Me.lblEventDate.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEventDate.Location = New System.Drawing.Point(12, 92)
        Me.lblEventDate.Name = "lblEventDate"
        Me.lblEventDate.Size = New System.Drawing.Size(120, 16)
        Me.lblEventDate.TabIndex = 5
        Me.lblEventDate.Text = "Date"
        '
        'txtEventDate
        '
        Me.txtEventDate.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtEventDate.Location = New System.Drawing.Point(136, 88)
        Me.txtEventDate.Name = "txtEventDate"
        Me.txtEventDate.RequiredField = True
        Me.txtEventDate.Size = New System.Drawing.Size(160, 21)
        Me.txtEventDate.TabIndex = 6
        '
        'lblContentURL
        '
        Me.lblContentURL.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblContentURL.Location = New System.Drawing.Point(12, 120)
        Me.lblContentURL.Name = "lblContentURL"
        Me.lblContentURL.Size = New System.Drawing.Size(120, 16)
        Me.lblContentURL.TabIndex = 7
        Me.lblContentURL.Text = "Content URL"
        '
        'txtContentURL
        '
        Me.txtContentURL.Location = New System.Drawing.Point(136, 116)
        Me.txtContentURL.MaxLength = 500
        Me.txtContentURL.Name = "txtContentURL"
        Me.txtContentURL.Size = New System.Drawing.Size(264, 21)
        Me.txtContentURL.TabIndex = 8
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
        Me.txtDescription.MaxLength = 2000
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(264, 80)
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
        Me.lblTitle.Text = " Edit Media Event"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 239)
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
        ButtonTool3.SharedProps.Caption = "&Save Media Event"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmMediaEvent_Fill_Panel
        '
        Me.frmMediaEvent_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.txtDescription)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblDescription)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.txtContentURL)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblContentURL)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.txtEventDate)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblEventDate)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.txtTitle)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblEventTitle)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.cboMediaEventTypeID)
        Me.frmMediaEvent_Fill_Panel.Controls.Add(Me.lblMediaEventTypeID)
        Me.frmMediaEvent_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMediaEvent_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMediaEvent_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmMediaEvent_Fill_Panel.Name = "frmMediaEvent_Fill_Panel"
        Me.frmMediaEvent_Fill_Panel.Size = New System.Drawing.Size(540, 263)
        Me.frmMediaEvent_Fill_Panel.TabIndex = 0
        '
        '_frmMediaEvent_Toolbars_Dock_Area_Left
        '
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.Name = "_frmMediaEvent_Toolbars_Dock_Area_Left"
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 263)
        Me._frmMediaEvent_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmMediaEvent_Toolbars_Dock_Area_Right
        '
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.Name = "_frmMediaEvent_Toolbars_Dock_Area_Right"
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 263)
        Me._frmMediaEvent_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmMediaEvent_Toolbars_Dock_Area_Top
        '
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.Name = "_frmMediaEvent_Toolbars_Dock_Area_Top"
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmMediaEvent_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmMediaEvent_Toolbars_Dock_Area_Bottom
        '
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 311)
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.Name = "_frmMediaEvent_Toolbars_Dock_Area_Bottom"
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmMediaEvent_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmMediaEvent
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 311)
        Me.Controls.Add(Me.frmMediaEvent_Fill_Panel)
        Me.Controls.Add(Me._frmMediaEvent_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMediaEvent_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMediaEvent_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMediaEvent_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmMediaEvent"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Media Event"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMediaEventTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEventDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContentURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMediaEvent_Fill_Panel.ResumeLayout(False)
        Me.frmMediaEvent_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
