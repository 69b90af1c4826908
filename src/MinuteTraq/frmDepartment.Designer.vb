<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepartment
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
    Friend WithEvents lblDepartmentName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDepartmentName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblDepartmentFormalName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDepartmentFormalName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblInitials As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtInitials As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblParentDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboParentDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblOrgGroupTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboOrgGroupTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblVotePassBasisID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboVotePassBasisID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblPhone As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPhone As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFax As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFax As MinuteTraq.GarnoDor.Controls.TextBox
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
    Friend WithEvents chkMeetingGroup As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents frmDepartment_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmDepartment_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDepartment_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDepartment_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDepartment_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblDepartmentName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDepartmentName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblDepartmentFormalName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDepartmentFormalName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblInitials = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtInitials = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblParentDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboParentDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblOrgGroupTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboOrgGroupTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblVotePassBasisID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboVotePassBasisID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFax = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtFax = New MinuteTraq.GarnoDor.Controls.TextBox()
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
        Me.chkMeetingGroup = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.frmDepartment_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmDepartment_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDepartment_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDepartment_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDepartment_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepartmentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepartmentFormalName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInitials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboParentDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOrgGroupTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboVotePassBasisID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressPostal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDepartment_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDepartmentName
        '
        Me.lblDepartmentName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentName.Location = New System.Drawing.Point(12, 36)
        Me.lblDepartmentName.Name = "lblDepartmentName"
        Me.lblDepartmentName.Size = New System.Drawing.Size(120, 16)
        Me.lblDepartmentName.TabIndex = 1
        Me.lblDepartmentName.Text = "Name"
        '
        'txtDepartmentName
        '
        Me.txtDepartmentName.Location = New System.Drawing.Point(136, 32)
        Me.txtDepartmentName.MaxLength = 50
        Me.txtDepartmentName.Name = "txtDepartmentName"
        Me.txtDepartmentName.RequiredField = True
        Me.txtDepartmentName.Size = New System.Drawing.Size(264, 21)
        Me.txtDepartmentName.TabIndex = 2
        '
        'lblDepartmentFormalName
        '
        Me.lblDepartmentFormalName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentFormalName.Location = New System.Drawing.Point(12, 64)
        Me.lblDepartmentFormalName.Name = "lblDepartmentFormalName"
        Me.lblDepartmentFormalName.Size = New System.Drawing.Size(120, 16)
        Me.lblDepartmentFormalName.TabIndex = 3
        Me.lblDepartmentFormalName.Text = "Formal Name"
        '
        'txtDepartmentFormalName
        '
        Me.txtDepartmentFormalName.Location = New System.Drawing.Point(136, 60)
        Me.txtDepartmentFormalName.MaxLength = 100
        Me.txtDepartmentFormalName.Name = "txtDepartmentFormalName"
        Me.txtDepartmentFormalName.RequiredField = True
        Me.txtDepartmentFormalName.Size = New System.Drawing.Size(264, 21)
        Me.txtDepartmentFormalName.TabIndex = 4
        '
        'lblInitials
        '
        Me.lblInitials.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblInitials.Location = New System.Drawing.Point(12, 92)
        Me.lblInitials.Name = "lblInitials"
        Me.lblInitials.Size = New System.Drawing.Size(120, 16)
        Me.lblInitials.TabIndex = 5
        Me.lblInitials.Text = "Initials"
        '
        'txtInitials
        '
        Me.txtInitials.Location = New System.Drawing.Point(136, 88)
        Me.txtInitials.MaxLength = 10
        Me.txtInitials.Name = "txtInitials"
        Me.txtInitials.Size = New System.Drawing.Size(264, 21)
        Me.txtInitials.TabIndex = 6
        '
        'lblParentDepartmentID
        '
        Me.lblParentDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblParentDepartmentID.Location = New System.Drawing.Point(12, 120)
        Me.lblParentDepartmentID.Name = "lblParentDepartmentID"
        Me.lblParentDepartmentID.Size = New System.Drawing.Size(120, 16)
        Me.lblParentDepartmentID.TabIndex = 7
        Me.lblParentDepartmentID.Text = "Parent"
        '
        'cboParentDepartmentID
        '
        Me.cboParentDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboParentDepartmentID.LimitToList = True
        Me.cboParentDepartmentID.Location = New System.Drawing.Point(136, 116)
        Me.cboParentDepartmentID.MaxDropDownItems = 20
        Me.cboParentDepartmentID.Name = "cboParentDepartmentID"
        Me.cboParentDepartmentID.Size = New System.Drawing.Size(264, 21)
        Me.cboParentDepartmentID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboParentDepartmentID.TabIndex = 8
        '
        'lblOrgGroupTypeID
        '
        Me.lblOrgGroupTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblOrgGroupTypeID.Location = New System.Drawing.Point(12, 148)
        Me.lblOrgGroupTypeID.Name = "lblOrgGroupTypeID"
        Me.lblOrgGroupTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblOrgGroupTypeID.TabIndex = 9
        Me.lblOrgGroupTypeID.Text = "Group Type"
        '
        'cboOrgGroupTypeID
        '
        Me.cboOrgGroupTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboOrgGroupTypeID.LimitToList = True
        Me.cboOrgGroupTypeID.Location = New System.Drawing.Point(136, 144)
        Me.cboOrgGroupTypeID.MaxDropDownItems = 20
        Me.cboOrgGroupTypeID.Name = "cboOrgGroupTypeID"
        Me.cboOrgGroupTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboOrgGroupTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboOrgGroupTypeID.TabIndex = 10
        '
        'lblVotePassBasisID
        '
        Me.lblVotePassBasisID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblVotePassBasisID.Location = New System.Drawing.Point(12, 176)
        Me.lblVotePassBasisID.Name = "lblVotePassBasisID"
        Me.lblVotePassBasisID.Size = New System.Drawing.Size(120, 16)
        Me.lblVotePassBasisID.TabIndex = 11
        Me.lblVotePassBasisID.Text = "Vote Pass Basis"
        '
        'cboVotePassBasisID
        '
        Me.cboVotePassBasisID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboVotePassBasisID.LimitToList = True
        Me.cboVotePassBasisID.Location = New System.Drawing.Point(136, 172)
        Me.cboVotePassBasisID.MaxDropDownItems = 20
        Me.cboVotePassBasisID.Name = "cboVotePassBasisID"
        Me.cboVotePassBasisID.Size = New System.Drawing.Size(264, 21)
        Me.cboVotePassBasisID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboVotePassBasisID.TabIndex = 12
        '
        'lblPhone
        '
        Me.lblPhone.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(12, 204)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(120, 16)
        Me.lblPhone.TabIndex = 13
        Me.lblPhone.Text = "Phone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(136, 200)
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(264, 21)
        Me.txtPhone.TabIndex = 14
        '
        'lblFax
        '
        Me.lblFax.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFax.Location = New System.Drawing.Point(12, 232)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(120, 16)
        Me.lblFax.TabIndex = 15
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(136, 228)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(264, 21)
        Me.txtFax.TabIndex = 16
        '
        'lblAddress1
        '
        Me.lblAddress1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress1.Location = New System.Drawing.Point(12, 260)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(120, 16)
        Me.lblAddress1.TabIndex = 17
        Me.lblAddress1.Text = "Address"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(136, 256)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(264, 21)
        Me.txtAddress1.TabIndex = 18
        '
        'lblAddress2
        '
        Me.lblAddress2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress2.Location = New System.Drawing.Point(12, 288)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(120, 16)
        Me.lblAddress2.TabIndex = 19
        Me.lblAddress2.Text = ""
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(136, 284)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(264, 21)
        Me.txtAddress2.TabIndex = 20
        '
        'lblAddressCity
        '
        Me.lblAddressCity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressCity.Location = New System.Drawing.Point(12, 316)
        Me.lblAddressCity.Name = "lblAddressCity"
        Me.lblAddressCity.Size = New System.Drawing.Size(120, 16)
        Me.lblAddressCity.TabIndex = 21
        Me.lblAddressCity.Text = "City"
        '
        'txtAddressCity
        '
        Me.txtAddressCity.Location = New System.Drawing.Point(136, 312)
        Me.txtAddressCity.MaxLength = 50
        Me.txtAddressCity.Name = "txtAddressCity"
        Me.txtAddressCity.Size = New System.Drawing.Size(264, 21)
        Me.txtAddressCity.TabIndex = 22
        '
        'lblAddressState
        '
        Me.lblAddressState.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressState.Location = New System.Drawing.Point(12, 344)
        Me.lblAddressState.Name = "lblAddressState"
        Me.lblAddressState.Size = New System.Drawing.Size(120, 16)
        Me.lblAddressState.TabIndex = 23
        Me.lblAddressState.Text = "State"
        '
        'txtAddressState
        '
        Me.txtAddressState.Location = New System.Drawing.Point(136, 340)
        Me.txtAddressState.MaxLength = 50
        Me.txtAddressState.Name = "txtAddressState"
        Me.txtAddressState.Size = New System.Drawing.Size(264, 21)
        Me.txtAddressState.TabIndex = 24
        '
        'lblAddressPostal
        '
        Me.lblAddressPostal.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddressPostal.Location = New System.Drawing.Point(12, 372)
        Me.lblAddressPostal.Name = "lblAddressPostal"
        Me.lblAddressPostal.Size = New System.Drawing.Size(120, 16)
        Me.lblAddressPostal.TabIndex = 25
        Me.lblAddressPostal.Text = "Postal Code"
        '
        'txtAddressPostal
        '
        Me.txtAddressPostal.Location = New System.Drawing.Point(136, 368)
        Me.txtAddressPostal.MaxLength = 20
        Me.txtAddressPostal.Name = "txtAddressPostal"
        Me.txtAddressPostal.Size = New System.Drawing.Size(264, 21)
        Me.txtAddressPostal.TabIndex = 26
        '
        'chkMeetingGroup
        '
        Me.chkMeetingGroup.BackColor = System.Drawing.Color.Transparent
        Me.chkMeetingGroup.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMeetingGroup.Location = New System.Drawing.Point(136, 396)
        Me.chkMeetingGroup.Name = "chkMeetingGroup"
        Me.chkMeetingGroup.Size = New System.Drawing.Size(264, 20)
        Me.chkMeetingGroup.TabIndex = 27
        Me.chkMeetingGroup.Text = "Meeting Group (board, council or commission)"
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
        Me.lblTitle.Text = " Edit Department"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 428)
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
        ButtonTool3.SharedProps.Caption = "&Save Department"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmDepartment_Fill_Panel
        '
        Me.frmDepartment_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.chkMeetingGroup)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtAddressPostal)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblAddressPostal)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtAddressState)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblAddressState)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtAddressCity)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblAddressCity)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtAddress2)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblAddress2)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtAddress1)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblAddress1)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtFax)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblFax)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtPhone)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblPhone)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.cboVotePassBasisID)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblVotePassBasisID)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.cboOrgGroupTypeID)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblOrgGroupTypeID)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.cboParentDepartmentID)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblParentDepartmentID)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtInitials)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblInitials)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtDepartmentFormalName)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblDepartmentFormalName)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.txtDepartmentName)
        Me.frmDepartment_Fill_Panel.Controls.Add(Me.lblDepartmentName)
        Me.frmDepartment_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmDepartment_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmDepartment_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmDepartment_Fill_Panel.Name = "frmDepartment_Fill_Panel"
        Me.frmDepartment_Fill_Panel.Size = New System.Drawing.Size(540, 452)
        Me.frmDepartment_Fill_Panel.TabIndex = 0
        '
        '_frmDepartment_Toolbars_Dock_Area_Left
        '
        Me._frmDepartment_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDepartment_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmDepartment_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmDepartment_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDepartment_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmDepartment_Toolbars_Dock_Area_Left.Name = "_frmDepartment_Toolbars_Dock_Area_Left"
        Me._frmDepartment_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 452)
        Me._frmDepartment_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmDepartment_Toolbars_Dock_Area_Right
        '
        Me._frmDepartment_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDepartment_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmDepartment_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmDepartment_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDepartment_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmDepartment_Toolbars_Dock_Area_Right.Name = "_frmDepartment_Toolbars_Dock_Area_Right"
        Me._frmDepartment_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 452)
        Me._frmDepartment_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmDepartment_Toolbars_Dock_Area_Top
        '
        Me._frmDepartment_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDepartment_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmDepartment_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmDepartment_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDepartment_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmDepartment_Toolbars_Dock_Area_Top.Name = "_frmDepartment_Toolbars_Dock_Area_Top"
        Me._frmDepartment_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmDepartment_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmDepartment_Toolbars_Dock_Area_Bottom
        '
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 500)
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.Name = "_frmDepartment_Toolbars_Dock_Area_Bottom"
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmDepartment_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmDepartment
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 500)
        Me.Controls.Add(Me.frmDepartment_Fill_Panel)
        Me.Controls.Add(Me._frmDepartment_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmDepartment_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmDepartment_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmDepartment_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmDepartment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Department"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepartmentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepartmentFormalName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInitials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboParentDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOrgGroupTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboVotePassBasisID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressPostal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDepartment_Fill_Panel.ResumeLayout(False)
        Me.frmDepartment_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
