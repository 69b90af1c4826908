<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTemplateSelect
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

    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents lblLegiFileType As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboLegiFileType As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents gridMain As Infragistics.Win.UltraWinGrid.UltraGrid
    Friend WithEvents chkOverwriteAllText As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    Friend WithEvents dsMain As M2Common.DB
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim UltraGridBand1 As Infragistics.Win.UltraWinGrid.UltraGridBand = New Infragistics.Win.UltraWinGrid.UltraGridBand("Template", -1)
        Dim UltraGridColumn1 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("TemplateName")
        Dim UltraGridColumn2 As Infragistics.Win.UltraWinGrid.UltraGridColumn = New Infragistics.Win.UltraWinGrid.UltraGridColumn("Description")
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblLegiFileType = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboLegiFileType = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.dsMain = New M2Common.DB()
        Me.gridMain = New Infragistics.Win.UltraWinGrid.UltraGrid()
        Me.chkOverwriteAllText = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboLegiFileType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.lblTitle.Size = New System.Drawing.Size(520, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Select a Template"
        '
        'lblLegiFileType
        '
        Me.lblLegiFileType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblLegiFileType.Location = New System.Drawing.Point(12, 36)
        Me.lblLegiFileType.Name = "lblLegiFileType"
        Me.lblLegiFileType.Size = New System.Drawing.Size(150, 16)
        Me.lblLegiFileType.TabIndex = 1
        Me.lblLegiFileType.Text = "Legislative File Type"
        '
        'cboLegiFileType
        '
        Me.cboLegiFileType.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboLegiFileType.LimitToList = True
        Me.cboLegiFileType.MaxDropDownItems = 20
        Me.cboLegiFileType.Location = New System.Drawing.Point(166, 32)
        Me.cboLegiFileType.Name = "cboLegiFileType"
        Me.cboLegiFileType.Size = New System.Drawing.Size(260, 21)
        Me.cboLegiFileType.TabIndex = 2
        '
        'gridMain
        '
        Me.gridMain.DataSource = Me.dsMain.Template
        UltraGridColumn1.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn1.Header.Caption = "Template"
        UltraGridColumn1.Header.VisiblePosition = 0
        UltraGridColumn1.Width = 200
        UltraGridColumn2.CellActivation = Infragistics.Win.UltraWinGrid.Activation.NoEdit
        UltraGridColumn2.Header.Caption = "Description"
        UltraGridColumn2.Header.VisiblePosition = 1
        UltraGridColumn2.Width = 260
        UltraGridBand1.Columns.AddRange(New Object() {UltraGridColumn1, UltraGridColumn2})
        UltraGridBand1.Header.Caption = ""
        Me.gridMain.DisplayLayout.BandsSerializer.Add(UltraGridBand1)
        Me.gridMain.DisplayLayout.AutoFitStyle = Infragistics.Win.UltraWinGrid.AutoFitStyle.ResizeAllColumns
        Me.gridMain.DisplayLayout.GroupByBox.Hidden = True
        Me.gridMain.DisplayLayout.MaxBandDepth = 1
        Me.gridMain.DisplayLayout.NewBandLoadStyle = Infragistics.Win.UltraWinGrid.NewBandLoadStyle.Hide
        Me.gridMain.DisplayLayout.NewColumnLoadStyle = Infragistics.Win.UltraWinGrid.NewColumnLoadStyle.Hide
        Me.gridMain.DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.RowSelect
        Me.gridMain.DisplayLayout.Override.RowSelectors = Infragistics.Win.DefaultableBoolean.[False]
        Me.gridMain.DisplayLayout.Override.SelectTypeRow = Infragistics.Win.UltraWinGrid.SelectType.Single
        Me.gridMain.DisplayLayout.ViewStyle = Infragistics.Win.UltraWinGrid.ViewStyle.SingleBand
        Me.gridMain.Location = New System.Drawing.Point(12, 60)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.Size = New System.Drawing.Size(496, 260)
        Me.gridMain.TabIndex = 10
        '
        'chkOverwriteAllText
        '
        Me.chkOverwriteAllText.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkOverwriteAllText.Location = New System.Drawing.Point(12, 330)
        Me.chkOverwriteAllText.Name = "chkOverwriteAllText"
        Me.chkOverwriteAllText.Size = New System.Drawing.Size(260, 16)
        Me.chkOverwriteAllText.TabIndex = 11
        Me.chkOverwriteAllText.Text = "Replace all of the text with the template"
        '
        'dsMain
        '
        Me.dsMain.DataSetName = "DB_1_0"
        Me.dsMain.EnforceConstraints = False
        Me.dsMain.Locale = New System.Globalization.CultureInfo("en-US")
        Me.dsMain.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(312, 336)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(416, 336)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmTemplateSelect
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(520, 371)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkOverwriteAllText)
        Me.Controls.Add(Me.gridMain)
        Me.Controls.Add(Me.cboLegiFileType)
        Me.Controls.Add(Me.lblLegiFileType)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTemplateSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select a Template"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboLegiFileType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
