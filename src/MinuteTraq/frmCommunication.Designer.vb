<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommunication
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
    Friend WithEvents lblSubject As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtSubject As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblCommunicationTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboCommunicationTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblCommunicationStatusID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboCommunicationStatusID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblReceived As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtReceived As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblMeetingID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblCalendarStart As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtCalendarStart As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblCalendarEnd As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtCalendarEnd As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblDetails As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDetails As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFile As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblFileName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lnkFileBrowse As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFileOpen As System.Windows.Forms.LinkLabel
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents frmCommunication_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmCommunication_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmCommunication_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmCommunication_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmCommunication_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblSubject = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSubject = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCommunicationTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboCommunicationTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblCommunicationStatusID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboCommunicationStatusID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblReceived = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtReceived = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblMeetingID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblCalendarStart = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCalendarStart = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblCalendarEnd = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCalendarEnd = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblDetails = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDetails = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFile = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFileName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lnkFileBrowse = New System.Windows.Forms.LinkLabel()
        Me.lnkFileOpen = New System.Windows.Forms.LinkLabel()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.frmCommunication_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmCommunication_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmCommunication_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmCommunication_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmCommunication_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCommunicationTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCommunicationStatusID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceived, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalendarStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCalendarEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmCommunication_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblSubject
        '
        Me.lblSubject.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSubject.Location = New System.Drawing.Point(12, 36)
        Me.lblSubject.Name = "lblSubject"
        Me.lblSubject.Size = New System.Drawing.Size(120, 16)
        Me.lblSubject.TabIndex = 1
        Me.lblSubject.Text = "Subject"
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(136, 32)
        Me.txtSubject.MaxLength = 255
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.RequiredField = True
        Me.txtSubject.Size = New System.Drawing.Size(264, 21)
        Me.txtSubject.TabIndex = 2
        '
        'lblCommunicationTypeID
        '
        Me.lblCommunicationTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCommunicationTypeID.Location = New System.Drawing.Point(12, 64)
        Me.lblCommunicationTypeID.Name = "lblCommunicationTypeID"
        Me.lblCommunicationTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblCommunicationTypeID.TabIndex = 3
        Me.lblCommunicationTypeID.Text = "Type"
        '
        'cboCommunicationTypeID
        '
        Me.cboCommunicationTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboCommunicationTypeID.LimitToList = True
        Me.cboCommunicationTypeID.Location = New System.Drawing.Point(136, 60)
        Me.cboCommunicationTypeID.MaxDropDownItems = 20
        Me.cboCommunicationTypeID.Name = "cboCommunicationTypeID"
        Me.cboCommunicationTypeID.RequiredField = True
        Me.cboCommunicationTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboCommunicationTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboCommunicationTypeID.TabIndex = 4
        '
        'lblCommunicationStatusID
        '
        Me.lblCommunicationStatusID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCommunicationStatusID.Location = New System.Drawing.Point(12, 92)
        Me.lblCommunicationStatusID.Name = "lblCommunicationStatusID"
        Me.lblCommunicationStatusID.Size = New System.Drawing.Size(120, 16)
        Me.lblCommunicationStatusID.TabIndex = 5
        Me.lblCommunicationStatusID.Text = "Status"
        '
        'cboCommunicationStatusID
        '
        Me.cboCommunicationStatusID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboCommunicationStatusID.LimitToList = True
        Me.cboCommunicationStatusID.Location = New System.Drawing.Point(136, 88)
        Me.cboCommunicationStatusID.MaxDropDownItems = 20
        Me.cboCommunicationStatusID.Name = "cboCommunicationStatusID"
        Me.cboCommunicationStatusID.Size = New System.Drawing.Size(264, 21)
        Me.cboCommunicationStatusID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboCommunicationStatusID.TabIndex = 6
        '
        'lblReceived
        '
        Me.lblReceived.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReceived.Location = New System.Drawing.Point(12, 120)
        Me.lblReceived.Name = "lblReceived"
        Me.lblReceived.Size = New System.Drawing.Size(120, 16)
        Me.lblReceived.TabIndex = 7
        Me.lblReceived.Text = "Received"
        '
        'txtReceived
        '
        Me.txtReceived.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtReceived.Location = New System.Drawing.Point(136, 116)
        Me.txtReceived.Name = "txtReceived"
        Me.txtReceived.RequiredField = True
        Me.txtReceived.Size = New System.Drawing.Size(160, 21)
        Me.txtReceived.TabIndex = 8
        '
        'lblMeetingID
        '
        Me.lblMeetingID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingID.Location = New System.Drawing.Point(12, 148)
        Me.lblMeetingID.Name = "lblMeetingID"
        Me.lblMeetingID.Size = New System.Drawing.Size(120, 16)
        Me.lblMeetingID.TabIndex = 9
        Me.lblMeetingID.Text = "Meeting"
        '
        'cboMeetingID
        '
        Me.cboMeetingID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingID.LimitToList = True
        Me.cboMeetingID.Location = New System.Drawing.Point(136, 144)
        Me.cboMeetingID.MaxDropDownItems = 20
        Me.cboMeetingID.Name = "cboMeetingID"
        Me.cboMeetingID.Size = New System.Drawing.Size(264, 21)
        Me.cboMeetingID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboMeetingID.TabIndex = 10
        '
        'lblCalendarStart
        '
        Me.lblCalendarStart.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCalendarStart.Location = New System.Drawing.Point(12, 176)
        Me.lblCalendarStart.Name = "lblCalendarStart"
        Me.lblCalendarStart.Size = New System.Drawing.Size(120, 16)
        Me.lblCalendarStart.TabIndex = 11
        Me.lblCalendarStart.Text = "Calendar Start"
        '
        'txtCalendarStart
        '
        Me.txtCalendarStart.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtCalendarStart.Location = New System.Drawing.Point(136, 172)
        Me.txtCalendarStart.Name = "txtCalendarStart"
        Me.txtCalendarStart.Size = New System.Drawing.Size(160, 21)
        Me.txtCalendarStart.TabIndex = 12
        '
        'lblCalendarEnd
        '
        Me.lblCalendarEnd.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCalendarEnd.Location = New System.Drawing.Point(12, 204)
        Me.lblCalendarEnd.Name = "lblCalendarEnd"
        Me.lblCalendarEnd.Size = New System.Drawing.Size(120, 16)
        Me.lblCalendarEnd.TabIndex = 13
        Me.lblCalendarEnd.Text = "Calendar End"
        '
        'txtCalendarEnd
        '
        Me.txtCalendarEnd.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtCalendarEnd.Location = New System.Drawing.Point(136, 200)
        Me.txtCalendarEnd.Name = "txtCalendarEnd"
        Me.txtCalendarEnd.Size = New System.Drawing.Size(160, 21)
        Me.txtCalendarEnd.TabIndex = 14
        '
        'lblDetails
        '
        Me.lblDetails.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDetails.Location = New System.Drawing.Point(12, 232)
        Me.lblDetails.Name = "lblDetails"
        Me.lblDetails.Size = New System.Drawing.Size(120, 16)
        Me.lblDetails.TabIndex = 15
        Me.lblDetails.Text = "Details"
        '
        'txtDetails
        '
        Me.txtDetails.Location = New System.Drawing.Point(136, 228)
        Me.txtDetails.MaxLength = 4000
        Me.txtDetails.Multiline = True
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(264, 80)
        Me.txtDetails.TabIndex = 16
        '
        'lblFile
        '
        Me.lblFile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFile.Location = New System.Drawing.Point(12, 319)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(120, 16)
        Me.lblFile.TabIndex = 40
        Me.lblFile.Text = "File"
        '
        'lblFileName
        '
        Me.lblFileName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFileName.Location = New System.Drawing.Point(136, 319)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(200, 16)
        Me.lblFileName.TabIndex = 41
        Me.lblFileName.Text = "(no file)"
        '
        'lnkFileBrowse
        '
        Me.lnkFileBrowse.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileBrowse.Location = New System.Drawing.Point(340, 319)
        Me.lnkFileBrowse.Name = "lnkFileBrowse"
        Me.lnkFileBrowse.Size = New System.Drawing.Size(60, 16)
        Me.lnkFileBrowse.TabIndex = 42
        Me.lnkFileBrowse.TabStop = True
        Me.lnkFileBrowse.Text = "Attach..."
        '
        'lnkFileOpen
        '
        Me.lnkFileOpen.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileOpen.Location = New System.Drawing.Point(404, 319)
        Me.lnkFileOpen.Name = "lnkFileOpen"
        Me.lnkFileOpen.Size = New System.Drawing.Size(40, 16)
        Me.lnkFileOpen.TabIndex = 43
        Me.lnkFileOpen.TabStop = True
        Me.lnkFileOpen.Text = "Open"
        '
        'ofdBrowse
        '
        Me.ofdBrowse.Filter = "All Files (*.*)|*.*"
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
        Me.lblTitle.Text = " Edit Communication"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 351)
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
        ButtonTool3.SharedProps.Caption = "&Save Communication"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmCommunication_Fill_Panel
        '
        Me.frmCommunication_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lnkFileOpen)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lnkFileBrowse)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblFileName)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblFile)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.txtDetails)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblDetails)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.txtCalendarEnd)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblCalendarEnd)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.txtCalendarStart)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblCalendarStart)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.cboMeetingID)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblMeetingID)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.txtReceived)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblReceived)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.cboCommunicationStatusID)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblCommunicationStatusID)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.cboCommunicationTypeID)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblCommunicationTypeID)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.txtSubject)
        Me.frmCommunication_Fill_Panel.Controls.Add(Me.lblSubject)
        Me.frmCommunication_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmCommunication_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmCommunication_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmCommunication_Fill_Panel.Name = "frmCommunication_Fill_Panel"
        Me.frmCommunication_Fill_Panel.Size = New System.Drawing.Size(540, 375)
        Me.frmCommunication_Fill_Panel.TabIndex = 0
        '
        '_frmCommunication_Toolbars_Dock_Area_Left
        '
        Me._frmCommunication_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmCommunication_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmCommunication_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmCommunication_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmCommunication_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmCommunication_Toolbars_Dock_Area_Left.Name = "_frmCommunication_Toolbars_Dock_Area_Left"
        Me._frmCommunication_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 375)
        Me._frmCommunication_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmCommunication_Toolbars_Dock_Area_Right
        '
        Me._frmCommunication_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmCommunication_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmCommunication_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmCommunication_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmCommunication_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmCommunication_Toolbars_Dock_Area_Right.Name = "_frmCommunication_Toolbars_Dock_Area_Right"
        Me._frmCommunication_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 375)
        Me._frmCommunication_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmCommunication_Toolbars_Dock_Area_Top
        '
        Me._frmCommunication_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmCommunication_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmCommunication_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmCommunication_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmCommunication_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmCommunication_Toolbars_Dock_Area_Top.Name = "_frmCommunication_Toolbars_Dock_Area_Top"
        Me._frmCommunication_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmCommunication_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmCommunication_Toolbars_Dock_Area_Bottom
        '
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 423)
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.Name = "_frmCommunication_Toolbars_Dock_Area_Bottom"
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmCommunication_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmCommunication
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 423)
        Me.Controls.Add(Me.frmCommunication_Fill_Panel)
        Me.Controls.Add(Me._frmCommunication_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmCommunication_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmCommunication_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmCommunication_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmCommunication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Communication"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCommunicationTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCommunicationStatusID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceived, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalendarStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCalendarEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmCommunication_Fill_Panel.ResumeLayout(False)
        Me.frmCommunication_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
