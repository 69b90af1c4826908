<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentType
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
    Friend WithEvents lblDocumentTypeName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDocumentTypeName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblPluralName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPluralName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblFileFormat As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFileFormat As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkMultipleFileFormats As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkPrivate As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkReadOnly As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefText1Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefText1Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefText1Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefText2Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefText2Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefText2Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefText3Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefText3Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefText3Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefLookup1Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefLookup1Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefLookup1Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefLookup2Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefLookup2Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefLookup2Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefNum1Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefNum1Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefNum1Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefNum2Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefNum2Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefNum2Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefDate1Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefDate1Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefDate1Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefDate1Time As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefDate2Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefDate2Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefDate2Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefDate2Time As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefMemo1Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefMemo1Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefMemo1Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkRefMemo2Use As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents txtRefMemo2Name As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents chkRefMemo2Require As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents frmDocumentType_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents _frmDocumentType_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDocumentType_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDocumentType_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmDocumentType_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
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
        Me.lblDocumentTypeName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDocumentTypeName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblPluralName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPluralName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblFileFormat = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtFileFormat = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkMultipleFileFormats = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkPrivate = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkReadOnly = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefText1Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefText1Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefText1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefText2Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefText2Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefText2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefText3Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefText3Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefText3Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefLookup1Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefLookup1Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefLookup1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefLookup2Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefLookup2Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefLookup2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefNum1Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefNum1Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefNum1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefNum2Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefNum2Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefNum2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefDate1Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefDate1Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefDate1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefDate1Time = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefDate2Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefDate2Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefDate2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefDate2Time = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefMemo1Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefMemo1Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefMemo1Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkRefMemo2Use = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.txtRefMemo2Name = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.chkRefMemo2Require = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.frmDocumentType_Fill_Panel = New System.Windows.Forms.Panel()
        Me._frmDocumentType_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDocumentType_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDocumentType_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.tbForm = New MinuteTraq.GarnoDor.Controls.ToolBarsManager(Me.components)
        Me.lblReadOnly = New Infragistics.Win.Misc.UltraLabel()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentTypeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPluralName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText2Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefText3Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefLookup1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefLookup2Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefNum1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefNum2Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefDate1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefDate2Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefMemo1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRefMemo2Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmDocumentType_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblDocumentTypeName
        '
        Me.lblDocumentTypeName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDocumentTypeName.Location = New System.Drawing.Point(12, 36)
        Me.lblDocumentTypeName.Name = "lblDocumentTypeName"
        Me.lblDocumentTypeName.Size = New System.Drawing.Size(120, 16)
        Me.lblDocumentTypeName.TabIndex = 1
        Me.lblDocumentTypeName.Text = "Name"
        '
        'txtDocumentTypeName
        '
        Me.txtDocumentTypeName.Location = New System.Drawing.Point(136, 32)
        Me.txtDocumentTypeName.MaxLength = 50
        Me.txtDocumentTypeName.Name = "txtDocumentTypeName"
        Me.txtDocumentTypeName.RequiredField = True
        Me.txtDocumentTypeName.Size = New System.Drawing.Size(264, 21)
        Me.txtDocumentTypeName.TabIndex = 2
        '
        'lblPluralName
        '
        Me.lblPluralName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPluralName.Location = New System.Drawing.Point(12, 64)
        Me.lblPluralName.Name = "lblPluralName"
        Me.lblPluralName.Size = New System.Drawing.Size(120, 16)
        Me.lblPluralName.TabIndex = 3
        Me.lblPluralName.Text = "Plural Name"
        '
        'txtPluralName
        '
        Me.txtPluralName.Location = New System.Drawing.Point(136, 60)
        Me.txtPluralName.MaxLength = 50
        Me.txtPluralName.Name = "txtPluralName"
        Me.txtPluralName.RequiredField = True
        Me.txtPluralName.Size = New System.Drawing.Size(264, 21)
        Me.txtPluralName.TabIndex = 4
        '
        'lblFileFormat
        '
        Me.lblFileFormat.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFileFormat.Location = New System.Drawing.Point(12, 92)
        Me.lblFileFormat.Name = "lblFileFormat"
        Me.lblFileFormat.Size = New System.Drawing.Size(120, 16)
        Me.lblFileFormat.TabIndex = 5
        Me.lblFileFormat.Text = "File Format"
        '
        'txtFileFormat
        '
        Me.txtFileFormat.Location = New System.Drawing.Point(136, 88)
        Me.txtFileFormat.MaxLength = 10
        Me.txtFileFormat.Name = "txtFileFormat"
        Me.txtFileFormat.RequiredField = True
        Me.txtFileFormat.Size = New System.Drawing.Size(100, 21)
        Me.txtFileFormat.TabIndex = 6
        '
        'chkMultipleFileFormats
        '
        Me.chkMultipleFileFormats.BackColor = System.Drawing.Color.Transparent
        Me.chkMultipleFileFormats.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkMultipleFileFormats.Location = New System.Drawing.Point(136, 118)
        Me.chkMultipleFileFormats.Name = "chkMultipleFileFormats"
        Me.chkMultipleFileFormats.Size = New System.Drawing.Size(264, 16)
        Me.chkMultipleFileFormats.TabIndex = 7
        Me.chkMultipleFileFormats.Text = "Documents may have other file formats"
        '
        'chkPrivate
        '
        Me.chkPrivate.BackColor = System.Drawing.Color.Transparent
        Me.chkPrivate.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkPrivate.Location = New System.Drawing.Point(136, 146)
        Me.chkPrivate.Name = "chkPrivate"
        Me.chkPrivate.Size = New System.Drawing.Size(380, 16)
        Me.chkPrivate.TabIndex = 8
        Me.chkPrivate.Text = "Private (hidden from users outside the owning department)"
        '
        'chkReadOnly
        '
        Me.chkReadOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkReadOnly.Location = New System.Drawing.Point(136, 174)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(380, 16)
        Me.chkReadOnly.TabIndex = 9
        Me.chkReadOnly.Text = "Read-only (documents are not created from the File menu)"
        '
        'chkRefText1Use
        '
        Me.chkRefText1Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefText1Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefText1Use.Location = New System.Drawing.Point(12, 202)
        Me.chkRefText1Use.Name = "chkRefText1Use"
        Me.chkRefText1Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefText1Use.TabIndex = 10
        Me.chkRefText1Use.Text = "Text 1"
        '
        'txtRefText1Name
        '
        Me.txtRefText1Name.Location = New System.Drawing.Point(136, 200)
        Me.txtRefText1Name.MaxLength = 50
        Me.txtRefText1Name.Name = "txtRefText1Name"
        Me.txtRefText1Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefText1Name.TabIndex = 11
        '
        'chkRefText1Require
        '
        Me.chkRefText1Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefText1Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefText1Require.Location = New System.Drawing.Point(344, 202)
        Me.chkRefText1Require.Name = "chkRefText1Require"
        Me.chkRefText1Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefText1Require.TabIndex = 12
        Me.chkRefText1Require.Text = "Required"
        '
        'chkRefText2Use
        '
        Me.chkRefText2Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefText2Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefText2Use.Location = New System.Drawing.Point(12, 230)
        Me.chkRefText2Use.Name = "chkRefText2Use"
        Me.chkRefText2Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefText2Use.TabIndex = 13
        Me.chkRefText2Use.Text = "Text 2"
        '
        'txtRefText2Name
        '
        Me.txtRefText2Name.Location = New System.Drawing.Point(136, 228)
        Me.txtRefText2Name.MaxLength = 50
        Me.txtRefText2Name.Name = "txtRefText2Name"
        Me.txtRefText2Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefText2Name.TabIndex = 14
        '
        'chkRefText2Require
        '
        Me.chkRefText2Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefText2Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefText2Require.Location = New System.Drawing.Point(344, 230)
        Me.chkRefText2Require.Name = "chkRefText2Require"
        Me.chkRefText2Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefText2Require.TabIndex = 15
        Me.chkRefText2Require.Text = "Required"
        '
        'chkRefText3Use
        '
        Me.chkRefText3Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefText3Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefText3Use.Location = New System.Drawing.Point(12, 258)
        Me.chkRefText3Use.Name = "chkRefText3Use"
        Me.chkRefText3Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefText3Use.TabIndex = 16
        Me.chkRefText3Use.Text = "Text 3"
        '
        'txtRefText3Name
        '
        Me.txtRefText3Name.Location = New System.Drawing.Point(136, 256)
        Me.txtRefText3Name.MaxLength = 50
        Me.txtRefText3Name.Name = "txtRefText3Name"
        Me.txtRefText3Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefText3Name.TabIndex = 17
        '
        'chkRefText3Require
        '
        Me.chkRefText3Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefText3Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefText3Require.Location = New System.Drawing.Point(344, 258)
        Me.chkRefText3Require.Name = "chkRefText3Require"
        Me.chkRefText3Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefText3Require.TabIndex = 18
        Me.chkRefText3Require.Text = "Required"
        '
        'chkRefLookup1Use
        '
        Me.chkRefLookup1Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefLookup1Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefLookup1Use.Location = New System.Drawing.Point(12, 286)
        Me.chkRefLookup1Use.Name = "chkRefLookup1Use"
        Me.chkRefLookup1Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefLookup1Use.TabIndex = 19
        Me.chkRefLookup1Use.Text = "Lookup 1"
        '
        'txtRefLookup1Name
        '
        Me.txtRefLookup1Name.Location = New System.Drawing.Point(136, 284)
        Me.txtRefLookup1Name.MaxLength = 50
        Me.txtRefLookup1Name.Name = "txtRefLookup1Name"
        Me.txtRefLookup1Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefLookup1Name.TabIndex = 20
        '
        'chkRefLookup1Require
        '
        Me.chkRefLookup1Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefLookup1Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefLookup1Require.Location = New System.Drawing.Point(344, 286)
        Me.chkRefLookup1Require.Name = "chkRefLookup1Require"
        Me.chkRefLookup1Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefLookup1Require.TabIndex = 21
        Me.chkRefLookup1Require.Text = "Required"
        '
        'chkRefLookup2Use
        '
        Me.chkRefLookup2Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefLookup2Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefLookup2Use.Location = New System.Drawing.Point(12, 314)
        Me.chkRefLookup2Use.Name = "chkRefLookup2Use"
        Me.chkRefLookup2Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefLookup2Use.TabIndex = 22
        Me.chkRefLookup2Use.Text = "Lookup 2"
        '
        'txtRefLookup2Name
        '
        Me.txtRefLookup2Name.Location = New System.Drawing.Point(136, 312)
        Me.txtRefLookup2Name.MaxLength = 50
        Me.txtRefLookup2Name.Name = "txtRefLookup2Name"
        Me.txtRefLookup2Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefLookup2Name.TabIndex = 23
        '
        'chkRefLookup2Require
        '
        Me.chkRefLookup2Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefLookup2Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefLookup2Require.Location = New System.Drawing.Point(344, 314)
        Me.chkRefLookup2Require.Name = "chkRefLookup2Require"
        Me.chkRefLookup2Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefLookup2Require.TabIndex = 24
        Me.chkRefLookup2Require.Text = "Required"
        '
        'chkRefNum1Use
        '
        Me.chkRefNum1Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefNum1Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefNum1Use.Location = New System.Drawing.Point(12, 342)
        Me.chkRefNum1Use.Name = "chkRefNum1Use"
        Me.chkRefNum1Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefNum1Use.TabIndex = 25
        Me.chkRefNum1Use.Text = "Numeric 1"
        '
        'txtRefNum1Name
        '
        Me.txtRefNum1Name.Location = New System.Drawing.Point(136, 340)
        Me.txtRefNum1Name.MaxLength = 50
        Me.txtRefNum1Name.Name = "txtRefNum1Name"
        Me.txtRefNum1Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefNum1Name.TabIndex = 26
        '
        'chkRefNum1Require
        '
        Me.chkRefNum1Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefNum1Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefNum1Require.Location = New System.Drawing.Point(344, 342)
        Me.chkRefNum1Require.Name = "chkRefNum1Require"
        Me.chkRefNum1Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefNum1Require.TabIndex = 27
        Me.chkRefNum1Require.Text = "Required"
        '
        'chkRefNum2Use
        '
        Me.chkRefNum2Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefNum2Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefNum2Use.Location = New System.Drawing.Point(12, 370)
        Me.chkRefNum2Use.Name = "chkRefNum2Use"
        Me.chkRefNum2Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefNum2Use.TabIndex = 28
        Me.chkRefNum2Use.Text = "Numeric 2"
        '
        'txtRefNum2Name
        '
        Me.txtRefNum2Name.Location = New System.Drawing.Point(136, 368)
        Me.txtRefNum2Name.MaxLength = 50
        Me.txtRefNum2Name.Name = "txtRefNum2Name"
        Me.txtRefNum2Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefNum2Name.TabIndex = 29
        '
        'chkRefNum2Require
        '
        Me.chkRefNum2Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefNum2Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefNum2Require.Location = New System.Drawing.Point(344, 370)
        Me.chkRefNum2Require.Name = "chkRefNum2Require"
        Me.chkRefNum2Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefNum2Require.TabIndex = 30
        Me.chkRefNum2Require.Text = "Required"
        '
        'chkRefDate1Use
        '
        Me.chkRefDate1Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefDate1Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefDate1Use.Location = New System.Drawing.Point(12, 398)
        Me.chkRefDate1Use.Name = "chkRefDate1Use"
        Me.chkRefDate1Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefDate1Use.TabIndex = 31
        Me.chkRefDate1Use.Text = "Date 1"
        '
        'txtRefDate1Name
        '
        Me.txtRefDate1Name.Location = New System.Drawing.Point(136, 396)
        Me.txtRefDate1Name.MaxLength = 50
        Me.txtRefDate1Name.Name = "txtRefDate1Name"
        Me.txtRefDate1Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefDate1Name.TabIndex = 32
        '
        'chkRefDate1Require
        '
        Me.chkRefDate1Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefDate1Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefDate1Require.Location = New System.Drawing.Point(344, 398)
        Me.chkRefDate1Require.Name = "chkRefDate1Require"
        Me.chkRefDate1Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefDate1Require.TabIndex = 33
        Me.chkRefDate1Require.Text = "Required"
        '
        'chkRefDate1Time
        '
        Me.chkRefDate1Time.BackColor = System.Drawing.Color.Transparent
        Me.chkRefDate1Time.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefDate1Time.Location = New System.Drawing.Point(428, 398)
        Me.chkRefDate1Time.Name = "chkRefDate1Time"
        Me.chkRefDate1Time.Size = New System.Drawing.Size(60, 16)
        Me.chkRefDate1Time.TabIndex = 34
        Me.chkRefDate1Time.Text = "Time"
        '
        'chkRefDate2Use
        '
        Me.chkRefDate2Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefDate2Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefDate2Use.Location = New System.Drawing.Point(12, 426)
        Me.chkRefDate2Use.Name = "chkRefDate2Use"
        Me.chkRefDate2Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefDate2Use.TabIndex = 35
        Me.chkRefDate2Use.Text = "Date 2"
        '
        'txtRefDate2Name
        '
        Me.txtRefDate2Name.Location = New System.Drawing.Point(136, 424)
        Me.txtRefDate2Name.MaxLength = 50
        Me.txtRefDate2Name.Name = "txtRefDate2Name"
        Me.txtRefDate2Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefDate2Name.TabIndex = 36
        '
        'chkRefDate2Require
        '
        Me.chkRefDate2Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefDate2Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefDate2Require.Location = New System.Drawing.Point(344, 426)
        Me.chkRefDate2Require.Name = "chkRefDate2Require"
        Me.chkRefDate2Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefDate2Require.TabIndex = 37
        Me.chkRefDate2Require.Text = "Required"
        '
        'chkRefDate2Time
        '
        Me.chkRefDate2Time.BackColor = System.Drawing.Color.Transparent
        Me.chkRefDate2Time.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefDate2Time.Location = New System.Drawing.Point(428, 426)
        Me.chkRefDate2Time.Name = "chkRefDate2Time"
        Me.chkRefDate2Time.Size = New System.Drawing.Size(60, 16)
        Me.chkRefDate2Time.TabIndex = 38
        Me.chkRefDate2Time.Text = "Time"
        '
        'chkRefMemo1Use
        '
        Me.chkRefMemo1Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefMemo1Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefMemo1Use.Location = New System.Drawing.Point(12, 454)
        Me.chkRefMemo1Use.Name = "chkRefMemo1Use"
        Me.chkRefMemo1Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefMemo1Use.TabIndex = 39
        Me.chkRefMemo1Use.Text = "Memo 1"
        '
        'txtRefMemo1Name
        '
        Me.txtRefMemo1Name.Location = New System.Drawing.Point(136, 452)
        Me.txtRefMemo1Name.MaxLength = 50
        Me.txtRefMemo1Name.Name = "txtRefMemo1Name"
        Me.txtRefMemo1Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefMemo1Name.TabIndex = 40
        '
        'chkRefMemo1Require
        '
        Me.chkRefMemo1Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefMemo1Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefMemo1Require.Location = New System.Drawing.Point(344, 454)
        Me.chkRefMemo1Require.Name = "chkRefMemo1Require"
        Me.chkRefMemo1Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefMemo1Require.TabIndex = 41
        Me.chkRefMemo1Require.Text = "Required"
        '
        'chkRefMemo2Use
        '
        Me.chkRefMemo2Use.BackColor = System.Drawing.Color.Transparent
        Me.chkRefMemo2Use.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefMemo2Use.Location = New System.Drawing.Point(12, 482)
        Me.chkRefMemo2Use.Name = "chkRefMemo2Use"
        Me.chkRefMemo2Use.Size = New System.Drawing.Size(120, 16)
        Me.chkRefMemo2Use.TabIndex = 42
        Me.chkRefMemo2Use.Text = "Memo 2"
        '
        'txtRefMemo2Name
        '
        Me.txtRefMemo2Name.Location = New System.Drawing.Point(136, 480)
        Me.txtRefMemo2Name.MaxLength = 50
        Me.txtRefMemo2Name.Name = "txtRefMemo2Name"
        Me.txtRefMemo2Name.Size = New System.Drawing.Size(200, 21)
        Me.txtRefMemo2Name.TabIndex = 43
        '
        'chkRefMemo2Require
        '
        Me.chkRefMemo2Require.BackColor = System.Drawing.Color.Transparent
        Me.chkRefMemo2Require.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkRefMemo2Require.Location = New System.Drawing.Point(344, 482)
        Me.chkRefMemo2Require.Name = "chkRefMemo2Require"
        Me.chkRefMemo2Require.Size = New System.Drawing.Size(80, 16)
        Me.chkRefMemo2Require.TabIndex = 44
        Me.chkRefMemo2Require.Text = "Required"
        '
        'cmdOK
        '
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Location = New System.Drawing.Point(548, 32)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(548, 60)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(548, 88)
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
        Me.chkInactive.Location = New System.Drawing.Point(552, 120)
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
        Me.lblTitle.Size = New System.Drawing.Size(660, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Edit Document Type"
        '
        'lblReadOnly
        '
        Appearance2.ForeColor = System.Drawing.Color.DarkOliveGreen
        Appearance2.ImageVAlign = Infragistics.Win.VAlign.Top
        Me.lblReadOnly.Appearance = Appearance2
        Me.lblReadOnly.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblReadOnly.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReadOnly.Location = New System.Drawing.Point(0, 516)
        Me.lblReadOnly.Name = "lblReadOnly"
        Me.lblReadOnly.Size = New System.Drawing.Size(660, 24)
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
        ButtonTool3.SharedProps.Caption = "&Save Document Type"
        ButtonTool3.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.tbForm.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool2, ButtonTool3})
        '
        'frmDocumentType_Fill_Panel
        '
        Me.frmDocumentType_Fill_Panel.BackColor = System.Drawing.Color.Transparent
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.lblReadOnly)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.lblTitle)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkInactive)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.cmdNext)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.cmdCancel)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.cmdOK)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefMemo2Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefMemo2Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefMemo2Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefMemo1Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefMemo1Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefMemo1Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefDate2Time)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefDate2Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefDate2Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefDate2Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefDate1Time)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefDate1Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefDate1Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefDate1Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefNum2Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefNum2Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefNum2Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefNum1Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefNum1Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefNum1Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefLookup2Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefLookup2Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefLookup2Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefLookup1Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefLookup1Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefLookup1Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefText3Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefText3Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefText3Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefText2Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefText2Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefText2Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefText1Require)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtRefText1Name)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkRefText1Use)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkReadOnly)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkPrivate)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.chkMultipleFileFormats)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtFileFormat)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.lblFileFormat)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtPluralName)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.lblPluralName)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.txtDocumentTypeName)
        Me.frmDocumentType_Fill_Panel.Controls.Add(Me.lblDocumentTypeName)
        Me.frmDocumentType_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmDocumentType_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmDocumentType_Fill_Panel.Location = New System.Drawing.Point(0, 48)
        Me.frmDocumentType_Fill_Panel.Name = "frmDocumentType_Fill_Panel"
        Me.frmDocumentType_Fill_Panel.Size = New System.Drawing.Size(660, 540)
        Me.frmDocumentType_Fill_Panel.TabIndex = 0
        '
        '_frmDocumentType_Toolbars_Dock_Area_Left
        '
        Me._frmDocumentType_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocumentType_Toolbars_Dock_Area_Left.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocumentType_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmDocumentType_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocumentType_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 48)
        Me._frmDocumentType_Toolbars_Dock_Area_Left.Name = "_frmDocumentType_Toolbars_Dock_Area_Left"
        Me._frmDocumentType_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 540)
        Me._frmDocumentType_Toolbars_Dock_Area_Left.ToolbarsManager = Me.tbForm
        '
        '_frmDocumentType_Toolbars_Dock_Area_Right
        '
        Me._frmDocumentType_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocumentType_Toolbars_Dock_Area_Right.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocumentType_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmDocumentType_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocumentType_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(660, 48)
        Me._frmDocumentType_Toolbars_Dock_Area_Right.Name = "_frmDocumentType_Toolbars_Dock_Area_Right"
        Me._frmDocumentType_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 540)
        Me._frmDocumentType_Toolbars_Dock_Area_Right.ToolbarsManager = Me.tbForm
        '
        '_frmDocumentType_Toolbars_Dock_Area_Top
        '
        Me._frmDocumentType_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocumentType_Toolbars_Dock_Area_Top.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocumentType_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmDocumentType_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocumentType_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmDocumentType_Toolbars_Dock_Area_Top.Name = "_frmDocumentType_Toolbars_Dock_Area_Top"
        Me._frmDocumentType_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(660, 48)
        Me._frmDocumentType_Toolbars_Dock_Area_Top.ToolbarsManager = Me.tbForm
        '
        '_frmDocumentType_Toolbars_Dock_Area_Bottom
        '
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.SystemColors.Control
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 588)
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.Name = "_frmDocumentType_Toolbars_Dock_Area_Bottom"
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(660, 0)
        Me._frmDocumentType_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.tbForm
        '
        'frmDocumentType
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(660, 588)
        Me.Controls.Add(Me.frmDocumentType_Fill_Panel)
        Me.Controls.Add(Me._frmDocumentType_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmDocumentType_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmDocumentType_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmDocumentType_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmDocumentType"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document Type"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentTypeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPluralName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFileFormat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefText3Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefLookup1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefLookup2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefNum1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefNum2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefDate1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefDate2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefMemo1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRefMemo2Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbForm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmDocumentType_Fill_Panel.ResumeLayout(False)
        Me.frmDocumentType_Fill_Panel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
