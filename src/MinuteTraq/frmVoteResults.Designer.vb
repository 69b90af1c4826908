<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVoteResults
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

    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents dsMain As M2Common.DB
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblReadOnly As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents tbForm As MinuteTraq.GarnoDor.Controls.ToolBarsManager
    Friend WithEvents pnlFilters As System.Windows.Forms.Panel
    Friend WithEvents lblMinutesItemTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMinutesItemTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblLegiFileTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLegiFileTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents _frmVoteResults_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmVoteResults_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmVoteResults_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmVoteResults_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("VoteResult", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoteResultName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("MotionName")
        Dim UltraGridColumn3 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("VoteResultRoutingID", -1, "VoteResultRouting")
        Dim UltraGridColumn4 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Successful")
        Dim UltraGridColumn5 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Cancelled")
        Dim UltraGridColumn6 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("RequireVoteInfo")
        Dim UltraGridColumn7 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("AssignNumber")
        Dim UltraGridColumn8 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("DefaultResult")
        Dim UltraGridColumn9 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Sort")
        Dim UltraGridColumn10 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Inactive")
        Dim ValueList1 As Infragistics.Win.ValueList = New Infragistics.Win.ValueList()
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Main Menu")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Standard")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("FileSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultAdd")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultAdd")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultAdd")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultDelete")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultDelete")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultDelete")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultRefresh")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultRefresh")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("VoteResultRefresh")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("Edit")
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.dsMain = New M2Common.DB()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.pnlFilters = New System.Windows.Forms.Panel()
        Me.lblMinutesItemTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMinutesItemTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblLegiFileTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLegiFileTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me._frmVoteResults_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmVoteResults_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmVoteResults_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMinutesItemTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLegiFileTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridMain
        '
        Me.tbForm.SetContextMenuUltra(Me.gridMain, "Edit")
        Me.gridMain.DataSource = Me.dsMain.VoteResult
        Appearance1.BackColor = System.Drawing.Color.White
        Me.gridMain.DisplayLayout.Appearance = Appearance1
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        UltraGridColumn1.Header.Caption = "Result"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 160
        UltraGridColumn2.Header.Caption = "Motion"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 160
        UltraGridColumn3.Style = Infragistics.Win.UltraWinGrid.ColumnStyle.DropDownList
        UltraGridColumn3.Header.Caption = "Routing"
        UltraGridColumn3.Header.VisiblePosition = 2
        UltraGridColumn3.Width = 120
        UltraGridColumn4.Header.Caption = "Successful"
        UltraGridColumn4.Header.VisiblePosition = 3
        UltraGridColumn4.Width = 70
        UltraGridColumn5.Header.Caption = "Cancelled"
        UltraGridColumn5.Header.VisiblePosition = 4
        UltraGridColumn5.Width = 70
        UltraGridColumn6.Header.Caption = "Vote Info"
        UltraGridColumn6.Header.VisiblePosition = 5
        UltraGridColumn6.Width = 70
        UltraGridColumn7.Header.Caption = "Assign Number"
        UltraGridColumn7.Header.VisiblePosition = 6
        UltraGridColumn7.Width = 90
        UltraGridColumn8.Header.Caption = "Default"
        UltraGridColumn8.Header.VisiblePosition = 7
        UltraGridColumn8.Width = 60
        UltraGridColumn9.Header.Caption = "Sort"
        UltraGridColumn9.Header.VisiblePosition = 8
        UltraGridColumn9.Width = 50
        UltraGridColumn10.Header.Caption = "Inactive"
        UltraGridColumn10.Header.VisiblePosition = 9
        UltraGridColumn10.Width = 60
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2, UltraGridColumn3, UltraGridColumn4, UltraGridColumn5, UltraGridColumn6, UltraGridColumn7, UltraGridColumn8, UltraGridColumn9, UltraGridColumn10})
        UltraGridBand1.Header.Caption = ""
        Me.gridMain.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.No
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
        Me.gridMain.DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.SortMulti
        Me.gridMain.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[True]
        Me.gridMain.DisplayLayout.Override.SelectTypeCol = Infragistics.Win.UltraWinGrid.SelectType.None
        Me.gridMain.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        ValueList1.Key = "VoteResultRouting"
        Me.gridMain.DisplayLayout.ValueLists.AddRange(New Infragistics.Win.ValueList() {ValueList1})
        Me.gridMain.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gridMain.Location = New System.Drawing.Point(0, 100)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(720, 336)
        Me.gridMain.TabIndex = 2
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
        Appearance2.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(77, Byte), Integer))
        Appearance2.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(100, Byte), Integer))
        Appearance2.BackGradientStyle = Infragistics.Win.GradientStyle.ForwardDiagonal
        Appearance2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance2.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance2
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 48)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(720, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Vote Results"
        '
        'lblReadOnly
        '
        Appearance3.ForeColor = System.Drawing.Color.DarkOliveGreen
        Me.lblReadOnly.Appearance = Appearance3
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 436)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Size = New System.Drawing.Size(720, 24)
        Me.lblReadOnly.TabIndex = 105
        Me.lblReadOnly.Text = "Your user account has read-only access."
        Me.lblReadOnly.Visible = False
        '
        'lblMinutesItemTypeID
        '
        Me.lblMinutesItemTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMinutesItemTypeID.Location = New System.Drawing.Point(8, 10)
        Me.lblMinutesItemTypeID.Name = "lblMinutesItemTypeID"
        Me.lblMinutesItemTypeID.Size = New System.Drawing.Size(90, 16)
        Me.lblMinutesItemTypeID.TabIndex = 0
        Me.lblMinutesItemTypeID.Text = "Item Type"
        '
        'cboMinutesItemTypeID
        '
        Me.cboMinutesItemTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMinutesItemTypeID.LimitToList = True
        Me.cboMinutesItemTypeID.Location = New System.Drawing.Point(102, 6)
        Me.cboMinutesItemTypeID.MaxDropDownItems = 20
        Me.cboMinutesItemTypeID.Name = "cboMinutesItemTypeID"
        Me.cboMinutesItemTypeID.Size = New System.Drawing.Size(220, 21)
        Me.cboMinutesItemTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMinutesItemTypeID.TabIndex = 1
        '
        'lblLegiFileTypeID
        '
        Me.lblLegiFileTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegiFileTypeID.Location = New System.Drawing.Point(338, 10)
        Me.lblLegiFileTypeID.Name = "lblLegiFileTypeID"
        Me.lblLegiFileTypeID.Size = New System.Drawing.Size(90, 16)
        Me.lblLegiFileTypeID.TabIndex = 2
        Me.lblLegiFileTypeID.Text = "File Type"
        '
        'cboLegiFileTypeID
        '
        Me.cboLegiFileTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLegiFileTypeID.LimitToList = True
        Me.cboLegiFileTypeID.Location = New System.Drawing.Point(432, 6)
        Me.cboLegiFileTypeID.MaxDropDownItems = 20
        Me.cboLegiFileTypeID.Name = "cboLegiFileTypeID"
        Me.cboLegiFileTypeID.Size = New System.Drawing.Size(220, 21)
        Me.cboLegiFileTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboLegiFileTypeID.TabIndex = 3
        '
        'pnlFilters
        '
        Me.pnlFilters.BackColor = System.Drawing.Color.Transparent
        Me.pnlFilters.Controls.Add(Me.cboLegiFileTypeID)
        Me.pnlFilters.Controls.Add(Me.lblLegiFileTypeID)
        Me.pnlFilters.Controls.Add(Me.cboMinutesItemTypeID)
        Me.pnlFilters.Controls.Add(Me.lblMinutesItemTypeID)
        Me.pnlFilters.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilters.Location = New System.Drawing.Point(0, 68)
        Me.pnlFilters.Name = "pnlFilters"
        Me.pnlFilters.Size = New System.Drawing.Size(720, 32)
        Me.pnlFilters.TabIndex = 1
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
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool4, ButtonTool7, ButtonTool10})
        UltraToolbar2.Text = "Standard"
        Me.tbForm.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        PopupMenuTool2.SharedProps.Caption = "&Edit"
        PopupMenuTool2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool2, ButtonTool5, ButtonTool8, ButtonTool11})
        ButtonTool3.SharedProps.Caption = "&Save"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        ButtonTool6.SharedProps.Caption = "&Add Vote Result"
        ButtonTool9.SharedProps.Caption = "&Delete Vote Result"
        ButtonTool12.SharedProps.Caption = "&Refresh"
        ButtonTool12.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3, ButtonTool6, ButtonTool9, ButtonTool12})
        '
        '_frmVoteResults_Toolbars_Dock_Area_Left
        '
        Me._frmVoteResults_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVoteResults_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmVoteResults_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmVoteResults_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVoteResults_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmVoteResults_Toolbars_Dock_Area_Left.Name = "_frmVoteResults_Toolbars_Dock_Area_Left"
        Me._frmVoteResults_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 412)
        Me._frmVoteResults_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmVoteResults_Toolbars_Dock_Area_Right
        '
        Me._frmVoteResults_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVoteResults_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmVoteResults_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmVoteResults_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVoteResults_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(720, 48)
        Me._frmVoteResults_Toolbars_Dock_Area_Right.Name = "_frmVoteResults_Toolbars_Dock_Area_Right"
        Me._frmVoteResults_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 412)
        Me._frmVoteResults_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmVoteResults_Toolbars_Dock_Area_Top
        '
        Me._frmVoteResults_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVoteResults_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmVoteResults_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmVoteResults_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVoteResults_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmVoteResults_Toolbars_Dock_Area_Top.Name = "_frmVoteResults_Toolbars_Dock_Area_Top"
        Me._frmVoteResults_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(720, 48)
        Me._frmVoteResults_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmVoteResults_Toolbars_Dock_Area_Bottom
        '
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 460)
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.Name = "_frmVoteResults_Toolbars_Dock_Area_Bottom"
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(720, 0)
        Me._frmVoteResults_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmVoteResults
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(720, 460)
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.pnlFilters)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblReadOnly)
        Me.Controls.Add(Me._frmVoteResults_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmVoteResults_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmVoteResults_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmVoteResults_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmVoteResults"
        Me.Text = "Vote Results"
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMinutesItemTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLegiFileTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilters.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
