<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocument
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
    Friend WithEvents lblDocumentTypeID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDocumentTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblDocumentTitle As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTitle As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRefText1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefText1 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRefText2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefText2 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRefText3 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefText3 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRefLookup1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboRefLookup1 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblRefLookup2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboRefLookup2 As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblRefNum1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefNum1 As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblRefNum2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefNum2 As MinuteTraq.GarnoDor.Controls.NumberBox
    Friend WithEvents lblRefDate1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefDate1 As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblRefDate2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefDate2 As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblRefMemo1 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefMemo1 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblRefMemo2 As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtRefMemo2 As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFile As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblFileName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lnkFileBrowse As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkFileOpen As System.Windows.Forms.LinkLabel
    Friend WithEvents ofdBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents frmDocument_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmDocument_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDocument_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDocument_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDocument_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblDocumentTypeID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDocumentTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblDocumentTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTitle = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefText1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefText1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefText2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefText2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefText3 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefText3 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefLookup1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboRefLookup1 = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblRefLookup2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboRefLookup2 = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblRefNum1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefNum1 = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblRefNum2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefNum2 = New MinuteTraq.GarnoDor.Controls.NumberBox()
        Me.lblRefDate1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefDate1 = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblRefDate2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefDate2 = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblRefMemo1 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefMemo1 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblRefMemo2 = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtRefMemo2 = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFile = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFileName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lnkFileBrowse = New System.Windows.Forms.LinkLabel()
        Me.lnkFileOpen = New System.Windows.Forms.LinkLabel()
        Me.ofdBrowse = New System.Windows.Forms.OpenFileDialog()
        Me.frmDocument_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmDocument_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDocument_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDocument_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDocument_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDocumentTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRefLookup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRefLookup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefDate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefMemo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefMemo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDocument_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDocumentTypeID
        '
        Me.lblDocumentTypeID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDocumentTypeID.Location = New System.Drawing.Point(12, 36)
        Me.lblDocumentTypeID.Name = "lblDocumentTypeID"
        Me.lblDocumentTypeID.Size = New System.Drawing.Size(120, 16)
        Me.lblDocumentTypeID.TabIndex = 1
        Me.lblDocumentTypeID.Text = "Document Type"
        '
        'cboDocumentTypeID
        '
        Me.cboDocumentTypeID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDocumentTypeID.LimitToList = True
        Me.cboDocumentTypeID.Location = New System.Drawing.Point(136, 32)
        Me.cboDocumentTypeID.MaxDropDownItems = 20
        Me.cboDocumentTypeID.Name = "cboDocumentTypeID"
        Me.cboDocumentTypeID.RequiredField = True
        Me.cboDocumentTypeID.Size = New System.Drawing.Size(264, 21)
        Me.cboDocumentTypeID.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboDocumentTypeID.TabIndex = 2
        '
        'lblDocumentTitle
        '
        Me.lblDocumentTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDocumentTitle.Location = New System.Drawing.Point(12, 64)
        Me.lblDocumentTitle.Name = "lblDocumentTitle"
        Me.lblDocumentTitle.Size = New System.Drawing.Size(120, 16)
        Me.lblDocumentTitle.TabIndex = 3
        Me.lblDocumentTitle.Text = "Title"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(136, 60)
        Me.txtTitle.MaxLength = 255
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.RequiredField = True
        Me.txtTitle.Size = New System.Drawing.Size(264, 21)
        Me.txtTitle.TabIndex = 4
        '
        'lblRefText1
        '
        Me.lblRefText1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText1.Location = New System.Drawing.Point(12, 92)
        Me.lblRefText1.Name = "lblRefText1"
        Me.lblRefText1.Size = New System.Drawing.Size(120, 16)
        Me.lblRefText1.TabIndex = 5
        Me.lblRefText1.Text = "Text 1"
        '
        'txtRefText1
        '
        Me.txtRefText1.Location = New System.Drawing.Point(136, 88)
        Me.txtRefText1.MaxLength = 255
        Me.txtRefText1.Name = "txtRefText1"
        Me.txtRefText1.Size = New System.Drawing.Size(264, 21)
        Me.txtRefText1.TabIndex = 6
        '
        'lblRefText2
        '
        Me.lblRefText2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText2.Location = New System.Drawing.Point(12, 120)
        Me.lblRefText2.Name = "lblRefText2"
        Me.lblRefText2.Size = New System.Drawing.Size(120, 16)
        Me.lblRefText2.TabIndex = 7
        Me.lblRefText2.Text = "Text 2"
        '
        'txtRefText2
        '
        Me.txtRefText2.Location = New System.Drawing.Point(136, 116)
        Me.txtRefText2.MaxLength = 255
        Me.txtRefText2.Name = "txtRefText2"
        Me.txtRefText2.Size = New System.Drawing.Size(264, 21)
        Me.txtRefText2.TabIndex = 8
        '
        'lblRefText3
        '
        Me.lblRefText3.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefText3.Location = New System.Drawing.Point(12, 148)
        Me.lblRefText3.Name = "lblRefText3"
        Me.lblRefText3.Size = New System.Drawing.Size(120, 16)
        Me.lblRefText3.TabIndex = 9
        Me.lblRefText3.Text = "Text 3"
        '
        'txtRefText3
        '
        Me.txtRefText3.Location = New System.Drawing.Point(136, 144)
        Me.txtRefText3.MaxLength = 255
        Me.txtRefText3.Name = "txtRefText3"
        Me.txtRefText3.Size = New System.Drawing.Size(264, 21)
        Me.txtRefText3.TabIndex = 10
        '
        'lblRefLookup1
        '
        Me.lblRefLookup1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefLookup1.Location = New System.Drawing.Point(12, 176)
        Me.lblRefLookup1.Name = "lblRefLookup1"
        Me.lblRefLookup1.Size = New System.Drawing.Size(120, 16)
        Me.lblRefLookup1.TabIndex = 11
        Me.lblRefLookup1.Text = "Lookup 1"
        '
        'cboRefLookup1
        '
        Me.cboRefLookup1.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboRefLookup1.LimitToList = True
        Me.cboRefLookup1.Location = New System.Drawing.Point(136, 172)
        Me.cboRefLookup1.MaxDropDownItems = 20
        Me.cboRefLookup1.Name = "cboRefLookup1"
        Me.cboRefLookup1.Size = New System.Drawing.Size(264, 21)
        Me.cboRefLookup1.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboRefLookup1.TabIndex = 12
        '
        'lblRefLookup2
        '
        Me.lblRefLookup2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefLookup2.Location = New System.Drawing.Point(12, 204)
        Me.lblRefLookup2.Name = "lblRefLookup2"
        Me.lblRefLookup2.Size = New System.Drawing.Size(120, 16)
        Me.lblRefLookup2.TabIndex = 13
        Me.lblRefLookup2.Text = "Lookup 2"
        '
        'cboRefLookup2
        '
        Me.cboRefLookup2.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboRefLookup2.LimitToList = True
        Me.cboRefLookup2.Location = New System.Drawing.Point(136, 200)
        Me.cboRefLookup2.MaxDropDownItems = 20
        Me.cboRefLookup2.Name = "cboRefLookup2"
        Me.cboRefLookup2.Size = New System.Drawing.Size(264, 21)
        Me.cboRefLookup2.SortStyle = Infragistics.Win.ValueListSortStyle.Ascending
        Me.cboRefLookup2.TabIndex = 14
        '
        'lblRefNum1
        '
        Me.lblRefNum1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefNum1.Location = New System.Drawing.Point(12, 232)
        Me.lblRefNum1.Name = "lblRefNum1"
        Me.lblRefNum1.Size = New System.Drawing.Size(120, 16)
        Me.lblRefNum1.TabIndex = 15
        Me.lblRefNum1.Text = "Numeric 1"
        '
        'txtRefNum1
        '
        Me.txtRefNum1.Location = New System.Drawing.Point(136, 228)
        Me.txtRefNum1.Name = "txtRefNum1"
        Me.txtRefNum1.Size = New System.Drawing.Size(140, 21)
        Me.txtRefNum1.TabIndex = 16
        '
        'lblRefNum2
        '
        Me.lblRefNum2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefNum2.Location = New System.Drawing.Point(12, 260)
        Me.lblRefNum2.Name = "lblRefNum2"
        Me.lblRefNum2.Size = New System.Drawing.Size(120, 16)
        Me.lblRefNum2.TabIndex = 17
        Me.lblRefNum2.Text = "Numeric 2"
        '
        'txtRefNum2
        '
        Me.txtRefNum2.Location = New System.Drawing.Point(136, 256)
        Me.txtRefNum2.Name = "txtRefNum2"
        Me.txtRefNum2.Size = New System.Drawing.Size(140, 21)
        Me.txtRefNum2.TabIndex = 18
        '
        'lblRefDate1
        '
        Me.lblRefDate1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefDate1.Location = New System.Drawing.Point(12, 288)
        Me.lblRefDate1.Name = "lblRefDate1"
        Me.lblRefDate1.Size = New System.Drawing.Size(120, 16)
        Me.lblRefDate1.TabIndex = 19
        Me.lblRefDate1.Text = "Date 1"
        '
        'txtRefDate1
        '
        Me.txtRefDate1.DateFormat = "M/d/yyyy"
        Me.txtRefDate1.Location = New System.Drawing.Point(136, 284)
        Me.txtRefDate1.Name = "txtRefDate1"
        Me.txtRefDate1.Size = New System.Drawing.Size(160, 21)
        Me.txtRefDate1.TabIndex = 20
        '
        'lblRefDate2
        '
        Me.lblRefDate2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefDate2.Location = New System.Drawing.Point(12, 316)
        Me.lblRefDate2.Name = "lblRefDate2"
        Me.lblRefDate2.Size = New System.Drawing.Size(120, 16)
        Me.lblRefDate2.TabIndex = 21
        Me.lblRefDate2.Text = "Date 2"
        '
        'txtRefDate2
        '
        Me.txtRefDate2.DateFormat = "M/d/yyyy"
        Me.txtRefDate2.Location = New System.Drawing.Point(136, 312)
        Me.txtRefDate2.Name = "txtRefDate2"
        Me.txtRefDate2.Size = New System.Drawing.Size(160, 21)
        Me.txtRefDate2.TabIndex = 22
        '
        'lblRefMemo1
        '
        Me.lblRefMemo1.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefMemo1.Location = New System.Drawing.Point(12, 344)
        Me.lblRefMemo1.Name = "lblRefMemo1"
        Me.lblRefMemo1.Size = New System.Drawing.Size(120, 16)
        Me.lblRefMemo1.TabIndex = 23
        Me.lblRefMemo1.Text = "Memo 1"
        '
        'txtRefMemo1
        '
        Me.txtRefMemo1.Location = New System.Drawing.Point(136, 340)
        Me.txtRefMemo1.MaxLength = 4000
        Me.txtRefMemo1.Multiline = True
        Me.txtRefMemo1.Name = "txtRefMemo1"
        Me.txtRefMemo1.Size = New System.Drawing.Size(264, 60)
        Me.txtRefMemo1.TabIndex = 24
        '
        'lblRefMemo2
        '
        Me.lblRefMemo2.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblRefMemo2.Location = New System.Drawing.Point(12, 411)
        Me.lblRefMemo2.Name = "lblRefMemo2"
        Me.lblRefMemo2.Size = New System.Drawing.Size(120, 16)
        Me.lblRefMemo2.TabIndex = 25
        Me.lblRefMemo2.Text = "Memo 2"
        '
        'txtRefMemo2
        '
        Me.txtRefMemo2.Location = New System.Drawing.Point(136, 407)
        Me.txtRefMemo2.MaxLength = 4000
        Me.txtRefMemo2.Multiline = True
        Me.txtRefMemo2.Name = "txtRefMemo2"
        Me.txtRefMemo2.Size = New System.Drawing.Size(264, 60)
        Me.txtRefMemo2.TabIndex = 26
        '
        'lblFile
        '
        Me.lblFile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFile.Location = New System.Drawing.Point(12, 478)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(120, 16)
        Me.lblFile.TabIndex = 40
        Me.lblFile.Text = "File"
        '
        'lblFileName
        '
        Me.lblFileName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFileName.Location = New System.Drawing.Point(136, 478)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(200, 16)
        Me.lblFileName.TabIndex = 41
        Me.lblFileName.Text = "(no file)"
        '
        'lnkFileBrowse
        '
        Me.lnkFileBrowse.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileBrowse.Location = New System.Drawing.Point(340, 478)
        Me.lnkFileBrowse.Name = "lnkFileBrowse"
        Me.lnkFileBrowse.Size = New System.Drawing.Size(60, 16)
        Me.lnkFileBrowse.TabIndex = 42
        Me.lnkFileBrowse.TabStop = True
        Me.lnkFileBrowse.Text = "Attach..."
        '
        'lnkFileOpen
        '
        Me.lnkFileOpen.BackColor = System.Drawing.Color.Transparent
        Me.lnkFileOpen.Location = New System.Drawing.Point(404, 478)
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
        Me.lblTitle.Text = " Edit Document"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 510)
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
        ButtonTool3.SharedProps.Caption = "&Save Document"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmDocument_Fill_Panel
        '
        Me.frmDocument_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lnkFileOpen)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lnkFileBrowse)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblFileName)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblFile)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefMemo2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefMemo2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefMemo1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefMemo1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefDate2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefDate2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefDate1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefDate1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefNum2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefNum2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefNum1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefNum1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.cboRefLookup2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefLookup2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.cboRefLookup1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefLookup1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefText3)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefText3)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefText2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefText2)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtRefText1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblRefText1)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.txtTitle)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblDocumentTitle)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.cboDocumentTypeID)
        Me.frmDocument_Fill_Panel.Controls.Add(Me.lblDocumentTypeID)
        Me.frmDocument_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmDocument_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmDocument_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmDocument_Fill_Panel.Name = "frmDocument_Fill_Panel"
        Me.frmDocument_Fill_Panel.Size = New System.Drawing.Size(540, 534)
        Me.frmDocument_Fill_Panel.TabIndex = 0
        '
        '_frmDocument_Toolbars_Dock_Area_Left
        '
        Me._frmDocument_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocument_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocument_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmDocument_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocument_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmDocument_Toolbars_Dock_Area_Left.Name = "_frmDocument_Toolbars_Dock_Area_Left"
        Me._frmDocument_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 534)
        Me._frmDocument_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmDocument_Toolbars_Dock_Area_Right
        '
        Me._frmDocument_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocument_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocument_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmDocument_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocument_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(540, 48)
        Me._frmDocument_Toolbars_Dock_Area_Right.Name = "_frmDocument_Toolbars_Dock_Area_Right"
        Me._frmDocument_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 534)
        Me._frmDocument_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmDocument_Toolbars_Dock_Area_Top
        '
        Me._frmDocument_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocument_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocument_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmDocument_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocument_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmDocument_Toolbars_Dock_Area_Top.Name = "_frmDocument_Toolbars_Dock_Area_Top"
        Me._frmDocument_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(540, 48)
        Me._frmDocument_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmDocument_Toolbars_Dock_Area_Bottom
        '
        Me._frmDocument_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocument_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocument_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmDocument_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocument_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 582)
        Me._frmDocument_Toolbars_Dock_Area_Bottom.Name = "_frmDocument_Toolbars_Dock_Area_Bottom"
        Me._frmDocument_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(540, 0)
        Me._frmDocument_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmDocument
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(540, 582)
        Me.Controls.Add(Me.frmDocument_Fill_Panel)
        Me.Controls.Add(Me._frmDocument_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmDocument_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmDocument_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmDocument_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmDocument"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDocumentTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRefLookup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRefLookup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefNum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefDate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefMemo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefMemo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDocument_Fill_Panel.ResumeLayout(False)
        Me.frmDocument_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
