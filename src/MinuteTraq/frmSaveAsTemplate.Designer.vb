<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveAsTemplate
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
    Friend WithEvents lblTemplateName As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtTemplateName As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblDescription As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDescription As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents lblDepartmentID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDepartmentID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents chkReplace As Infragistics.Win.UltraWinEditors.UltraCheckEditor
    Friend WithEvents chkInactive As Infragistics.Win.UltraWinEditors.UltraCheckEditor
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
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblTemplateName = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtTemplateName = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblDescription = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDescription = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.lblDepartmentID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDepartmentID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.chkReplace = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.chkInactive = New Infragistics.Win.UltraWinEditors.UltraCheckEditor()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        Me.dsMain = New M2Common.DB()
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Size = New System.Drawing.Size(460, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = " Save as Template"
        '
        'lblTemplateName
        '
        Me.lblTemplateName.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblTemplateName.Location = New System.Drawing.Point(12, 36)
        Me.lblTemplateName.Name = "lblTemplateName"
        Me.lblTemplateName.Size = New System.Drawing.Size(150, 16)
        Me.lblTemplateName.TabIndex = 1
        Me.lblTemplateName.Text = "Template Name"
        '
        'txtTemplateName
        '
        Me.txtTemplateName.MaxLength = 100
        Me.txtTemplateName.Location = New System.Drawing.Point(166, 32)
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.RequiredField = True
        Me.txtTemplateName.Size = New System.Drawing.Size(282, 21)
        Me.txtTemplateName.TabIndex = 2
        '
        'lblDescription
        '
        Me.lblDescription.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDescription.Location = New System.Drawing.Point(12, 64)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(150, 16)
        Me.lblDescription.TabIndex = 3
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.MaxLength = 500
        Me.txtDescription.Multiline = True
        Me.txtDescription.Location = New System.Drawing.Point(166, 60)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(282, 60)
        Me.txtDescription.TabIndex = 4
        '
        'lblDepartmentID
        '
        Me.lblDepartmentID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDepartmentID.Location = New System.Drawing.Point(12, 131)
        Me.lblDepartmentID.Name = "lblDepartmentID"
        Me.lblDepartmentID.Size = New System.Drawing.Size(150, 16)
        Me.lblDepartmentID.TabIndex = 5
        Me.lblDepartmentID.Text = "Department"
        '
        'cboDepartmentID
        '
        Me.cboDepartmentID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboDepartmentID.LimitToList = True
        Me.cboDepartmentID.MaxDropDownItems = 20
        Me.cboDepartmentID.Location = New System.Drawing.Point(166, 127)
        Me.cboDepartmentID.Name = "cboDepartmentID"
        Me.cboDepartmentID.Size = New System.Drawing.Size(282, 21)
        Me.cboDepartmentID.TabIndex = 6
        '
        'chkReplace
        '
        Me.chkReplace.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkReplace.Location = New System.Drawing.Point(166, 157)
        Me.chkReplace.Name = "chkReplace"
        Me.chkReplace.Size = New System.Drawing.Size(282, 16)
        Me.chkReplace.TabIndex = 7
        Me.chkReplace.Text = "Replace the template this item was started from"
        '
        'chkInactive
        '
        Me.chkInactive.BackColorInternal = System.Drawing.Color.Transparent
        Me.chkInactive.Location = New System.Drawing.Point(166, 185)
        Me.chkInactive.Name = "chkInactive"
        Me.chkInactive.Size = New System.Drawing.Size(282, 16)
        Me.chkInactive.TabIndex = 8
        Me.chkInactive.Text = "Inactive"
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
        Me.cmdOK.Location = New System.Drawing.Point(252, 219)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(356, 219)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmSaveAsTemplate
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 254)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkInactive)
        Me.Controls.Add(Me.chkReplace)
        Me.Controls.Add(Me.cboDepartmentID)
        Me.Controls.Add(Me.lblDepartmentID)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtTemplateName)
        Me.Controls.Add(Me.lblTemplateName)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaveAsTemplate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save as Template"
        CType(Me.dsMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDepartmentID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
