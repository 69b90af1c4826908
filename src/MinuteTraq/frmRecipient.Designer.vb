<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipient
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
    Friend WithEvents lblRecipientName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRecipientName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblSalutation As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtSalutation As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFirstName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFirstName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblMiddleName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtMiddleName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblLastName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtLastName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRecipientTitle As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTitle As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblCompany As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtCompany As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblEmail As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtEmail As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblPhone As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPhone As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFax As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFax As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddress1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddress1 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblAddress2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtAddress2 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblCity As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtCity As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblState As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtState As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblZip As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtZip As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkSendMail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSendEmail As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkSignOff As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents lblNotes As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtNotes As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents frmRecipient_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmRecipient_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRecipient_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRecipient_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmRecipient_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblRecipientName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRecipientName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblSalutation = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtSalutation = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFirstName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtFirstName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblMiddleName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtMiddleName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblLastName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtLastName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRecipientTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCompany = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCompany = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblEmail = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtEmail = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblPhone = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPhone = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFax = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtFax = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddress1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddress1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblAddress2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtAddress2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblCity = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtCity = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblState = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtState = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblZip = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtZip = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkSendMail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSendEmail = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkSignOff = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.lblNotes = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtNotes = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.frmRecipient_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmRecipient_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmRecipient_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmRecipient_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmRecipient_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecipientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalutation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmRecipient_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblRecipientName
        '
        Me.lblRecipientName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRecipientName.Location = New System.Drawing.Point(12, 36)
        Me.lblRecipientName.Name = "lblRecipientName"
        Me.lblRecipientName.Size = New System.Drawing.Size(120, 16)
        Me.lblRecipientName.TabIndex = 1
        Me.lblRecipientName.Text = "Display Name"
        '
        'txtRecipientName
        '
        Me.txtRecipientName.Location = New System.Drawing.Point(136, 32)
        Me.txtRecipientName.MaxLength = 100
        Me.txtRecipientName.Name = "txtRecipientName"
        Me.txtRecipientName.RequiredField = True
        Me.txtRecipientName.Size = New System.Drawing.Size(264, 21)
        Me.txtRecipientName.TabIndex = 2
        '
        'lblSalutation
        '
        Me.lblSalutation.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblSalutation.Location = New System.Drawing.Point(12, 64)
        Me.lblSalutation.Name = "lblSalutation"
        Me.lblSalutation.Size = New System.Drawing.Size(120, 16)
        Me.lblSalutation.TabIndex = 3
        Me.lblSalutation.Text = "Salutation"
        '
        'txtSalutation
        '
        Me.txtSalutation.Location = New System.Drawing.Point(136, 60)
        Me.txtSalutation.MaxLength = 50
        Me.txtSalutation.Name = "txtSalutation"
        Me.txtSalutation.Size = New System.Drawing.Size(100, 21)
        Me.txtSalutation.TabIndex = 4
        '
        'lblFirstName
        '
        Me.lblFirstName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFirstName.Location = New System.Drawing.Point(12, 92)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(120, 16)
        Me.lblFirstName.TabIndex = 5
        Me.lblFirstName.Text = "First Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(136, 88)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(264, 21)
        Me.txtFirstName.TabIndex = 6
        '
        'lblMiddleName
        '
        Me.lblMiddleName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMiddleName.Location = New System.Drawing.Point(12, 120)
        Me.lblMiddleName.Name = "lblMiddleName"
        Me.lblMiddleName.Size = New System.Drawing.Size(120, 16)
        Me.lblMiddleName.TabIndex = 7
        Me.lblMiddleName.Text = "Middle Name"
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Location = New System.Drawing.Point(136, 116)
        Me.txtMiddleName.MaxLength = 50
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(264, 21)
        Me.txtMiddleName.TabIndex = 8
        '
        'lblLastName
        '
        Me.lblLastName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLastName.Location = New System.Drawing.Point(12, 148)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(120, 16)
        Me.lblLastName.TabIndex = 9
        Me.lblLastName.Text = "Last Name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(136, 144)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(264, 21)
        Me.txtLastName.TabIndex = 10
        '
        'lblRecipientTitle
        '
        Me.lblRecipientTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRecipientTitle.Location = New System.Drawing.Point(12, 176)
        Me.lblRecipientTitle.Name = "lblRecipientTitle"
        Me.lblRecipientTitle.Size = New System.Drawing.Size(120, 16)
        Me.lblRecipientTitle.TabIndex = 11
        Me.lblRecipientTitle.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(136, 172)
        Me.txtTitle.MaxLength = 100
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(264, 21)
        Me.txtTitle.TabIndex = 12
        '
        'lblCompany
        '
        Me.lblCompany.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCompany.Location = New System.Drawing.Point(12, 204)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(120, 16)
        Me.lblCompany.TabIndex = 13
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(136, 200)
        Me.txtCompany.MaxLength = 100
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(264, 21)
        Me.txtCompany.TabIndex = 14
        '
        'lblDepartmentID
        '
        Me.lblDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentID.Location = New System.Drawing.Point(12, 232)
        Me.lblDepartmentID.Name = "lblDepartmentID"
        Me.lblDepartmentID.Size = New System.Drawing.Size(120, 16)
        Me.lblDepartmentID.TabIndex = 15
        Me.lblDepartmentID.Text = "Department"
        '
        'cboDepartmentID
        '
        Me.cboDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartmentID.LimitToList = True
        Me.cboDepartmentID.Location = New System.Drawing.Point(136, 228)
        Me.cboDepartmentID.MaxDropDownItems = 20
        Me.cboDepartmentID.Name = "cboDepartmentID"
        Me.cboDepartmentID.Size = New System.Drawing.Size(264, 21)
        Me.cboDepartmentID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboDepartmentID.TabIndex = 16
        '
        'lblEmail
        '
        Me.lblEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEmail.Location = New System.Drawing.Point(12, 260)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(120, 16)
        Me.lblEmail.TabIndex = 17
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(136, 256)
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(264, 21)
        Me.txtEmail.TabIndex = 18
        '
        'lblPhone
        '
        Me.lblPhone.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPhone.Location = New System.Drawing.Point(12, 288)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(120, 16)
        Me.lblPhone.TabIndex = 19
        Me.lblPhone.Text = "Phone"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(136, 284)
        Me.txtPhone.MaxLength = 50
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(264, 21)
        Me.txtPhone.TabIndex = 20
        '
        'lblFax
        '
        Me.lblFax.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFax.Location = New System.Drawing.Point(12, 316)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(120, 16)
        Me.lblFax.TabIndex = 21
        Me.lblFax.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(136, 312)
        Me.txtFax.MaxLength = 50
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(264, 21)
        Me.txtFax.TabIndex = 22
        '
        'lblAddress1
        '
        Me.lblAddress1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress1.Location = New System.Drawing.Point(12, 344)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(120, 16)
        Me.lblAddress1.TabIndex = 23
        Me.lblAddress1.Text = "Address"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(136, 340)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(264, 21)
        Me.txtAddress1.TabIndex = 24
        '
        'lblAddress2
        '
        Me.lblAddress2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblAddress2.Location = New System.Drawing.Point(12, 372)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(120, 16)
        Me.lblAddress2.TabIndex = 25
        Me.lblAddress2.Text = ""
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(136, 368)
        Me.txtAddress2.MaxLength = 100
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(264, 21)
        Me.txtAddress2.TabIndex = 26
        '
        'lblCity
        '
        Me.lblCity.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblCity.Location = New System.Drawing.Point(12, 400)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(120, 16)
        Me.lblCity.TabIndex = 27
        Me.lblCity.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(136, 396)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(264, 21)
        Me.txtCity.TabIndex = 28
        '
        'lblState
        '
        Me.lblState.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblState.Location = New System.Drawing.Point(12, 428)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(120, 16)
        Me.lblState.TabIndex = 29
        Me.lblState.Text = "State"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(136, 424)
        Me.txtState.MaxLength = 50
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(100, 21)
        Me.txtState.TabIndex = 30
        '
        'lblZip
        '
        Me.lblZip.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblZip.Location = New System.Drawing.Point(12, 456)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(120, 16)
        Me.lblZip.TabIndex = 31
        Me.lblZip.Text = "Zip"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(136, 452)
        Me.txtZip.MaxLength = 20
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(100, 21)
        Me.txtZip.TabIndex = 32
        '
        'chkSendMail
        '
        Me.chkSendMail.BackColor = System.Drawing.Color.Transparent
        Me.chkSendMail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSendMail.Location = New System.Drawing.Point(136, 482)
        Me.chkSendMail.Name = "chkSendMail"
        Me.chkSendMail.Size = New System.Drawing.Size(264, 16)
        Me.chkSendMail.TabIndex = 33
        Me.chkSendMail.Text = "Send letters by mail"
        '
        'chkSendEmail
        '
        Me.chkSendEmail.BackColor = System.Drawing.Color.Transparent
        Me.chkSendEmail.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSendEmail.Location = New System.Drawing.Point(136, 510)
        Me.chkSendEmail.Name = "chkSendEmail"
        Me.chkSendEmail.Size = New System.Drawing.Size(264, 16)
        Me.chkSendEmail.TabIndex = 34
        Me.chkSendEmail.Text = "Send letters by e-mail"
        '
        'chkSignOff
        '
        Me.chkSignOff.BackColor = System.Drawing.Color.Transparent
        Me.chkSignOff.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkSignOff.Location = New System.Drawing.Point(136, 538)
        Me.chkSignOff.Name = "chkSignOff"
        Me.chkSignOff.Size = New System.Drawing.Size(264, 16)
        Me.chkSignOff.TabIndex = 35
        Me.chkSignOff.Text = "Signs off on letters"
        '
        'lblNotes
        '
        Me.lblNotes.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblNotes.Location = New System.Drawing.Point(12, 568)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(120, 16)
        Me.lblNotes.TabIndex = 36
        Me.lblNotes.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(136, 564)
        Me.txtNotes.MaxLength = 2000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(264, 60)
        Me.txtNotes.TabIndex = 37
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(528, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(528, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(528, 88)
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
        Me.chkInactive.Location = New System.Drawing.Point(532, 120)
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
        Me.lblTitle.Size = New System.Drawing.Size(640, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Recipient"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 639)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Size = New System.Drawing.Size(640, 24)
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
        ButtonTool3.SharedProps.Caption = "&Save Recipient"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmRecipient_Fill_Panel
        '
        Me.frmRecipient_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtNotes)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblNotes)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.chkSignOff)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.chkSendEmail)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.chkSendMail)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtZip)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblZip)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtState)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblState)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtCity)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblCity)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtAddress2)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblAddress2)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtAddress1)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblAddress1)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtFax)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblFax)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtPhone)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblPhone)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtEmail)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblEmail)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.cboDepartmentID)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblDepartmentID)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtCompany)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblCompany)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtTitle)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblRecipientTitle)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtLastName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblLastName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtMiddleName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblMiddleName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtFirstName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblFirstName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtSalutation)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblSalutation)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.txtRecipientName)
        Me.frmRecipient_Fill_Panel.Controls.Add(Me.lblRecipientName)
        Me.frmRecipient_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmRecipient_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmRecipient_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmRecipient_Fill_Panel.Name = "frmRecipient_Fill_Panel"
        Me.frmRecipient_Fill_Panel.Size = New System.Drawing.Size(640, 663)
        Me.frmRecipient_Fill_Panel.TabIndex = 0
        '
        '_frmRecipient_Toolbars_Dock_Area_Left
        '
        Me._frmRecipient_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRecipient_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmRecipient_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmRecipient_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRecipient_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmRecipient_Toolbars_Dock_Area_Left.Name = "_frmRecipient_Toolbars_Dock_Area_Left"
        Me._frmRecipient_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 663)
        Me._frmRecipient_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmRecipient_Toolbars_Dock_Area_Right
        '
        Me._frmRecipient_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRecipient_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmRecipient_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmRecipient_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRecipient_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(640, 48)
        Me._frmRecipient_Toolbars_Dock_Area_Right.Name = "_frmRecipient_Toolbars_Dock_Area_Right"
        Me._frmRecipient_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 663)
        Me._frmRecipient_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmRecipient_Toolbars_Dock_Area_Top
        '
        Me._frmRecipient_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRecipient_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmRecipient_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmRecipient_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRecipient_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmRecipient_Toolbars_Dock_Area_Top.Name = "_frmRecipient_Toolbars_Dock_Area_Top"
        Me._frmRecipient_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(640, 48)
        Me._frmRecipient_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmRecipient_Toolbars_Dock_Area_Bottom
        '
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 711)
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.Name = "_frmRecipient_Toolbars_Dock_Area_Bottom"
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(640, 0)
        Me._frmRecipient_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmRecipient
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(640, 711)
        Me.Controls.Add(Me.frmRecipient_Fill_Panel)
        Me.Controls.Add(Me._frmRecipient_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmRecipient_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmRecipient_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmRecipient_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmRecipient"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recipient"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecipientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalutation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmRecipient_Fill_Panel.ResumeLayout(False)
        Me.frmRecipient_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
