<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentImport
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

    Friend WithEvents lblDocumentType As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboDocumentTypeID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents cmdAddFiles As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdRemove As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents lblStatus As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents cmdImport As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdClose As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblDocumentType = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboDocumentTypeID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdAddFiles = New Infragistics.Win.Misc.UltraButton()
        Me.cmdRemove = New Infragistics.Win.Misc.UltraButton()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.lblStatus = New Infragistics.Win.Misc.UltraLabel()
        Me.cmdImport = New Infragistics.Win.Misc.UltraButton()
        Me.cmdClose = New Infragistics.Win.Misc.UltraButton()
        CType(Me.cboDocumentTypeID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblDocumentType
        '
        Me.lblDocumentType.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDocumentType.Location = New System.Drawing.Point(12, 16)
        Me.lblDocumentType.Name = "lblDocumentType"
        Me.lblDocumentType.Size = New System.Drawing.Size(100, 16)
        Me.lblDocumentType.TabIndex = 0
        Me.lblDocumentType.Text = "Document Type"
        '
        'cboDocumentTypeID
        '
        Me.cboDocumentTypeID.Location = New System.Drawing.Point(116, 12)
        Me.cboDocumentTypeID.LimitToList = True
        Me.cboDocumentTypeID.RequiredField = True
        Me.cboDocumentTypeID.Name = "cboDocumentTypeID"
        Me.cboDocumentTypeID.Size = New System.Drawing.Size(260, 21)
        Me.cboDocumentTypeID.TabIndex = 1
        '
        'cmdAddFiles
        '
        Me.cmdAddFiles.Location = New System.Drawing.Point(384, 11)
        Me.cmdAddFiles.Name = "cmdAddFiles"
        Me.cmdAddFiles.Size = New System.Drawing.Size(80, 23)
        Me.cmdAddFiles.TabIndex = 2
        Me.cmdAddFiles.Text = "&Add Files..."
        Me.cmdAddFiles.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(468, 11)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(80, 23)
        Me.cmdRemove.TabIndex = 3
        Me.cmdRemove.Text = "&Remove"
        Me.cmdRemove.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'lstFiles
        '
        Me.lstFiles.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstFiles.Location = New System.Drawing.Point(12, 44)
        Me.lstFiles.IntegralHeight = False
        Me.lstFiles.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstFiles.HorizontalScrollbar = True
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(536, 276)
        Me.lstFiles.TabIndex = 4
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblStatus.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStatus.Location = New System.Drawing.Point(12, 328)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(536, 32)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Each file becomes a document titled with its file name."
        '
        'cmdImport
        '
        Me.cmdImport.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdImport.Location = New System.Drawing.Point(356, 368)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(92, 23)
        Me.cmdImport.TabIndex = 6
        Me.cmdImport.Text = "&Import"
        Me.cmdImport.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdClose
        '
        Me.cmdClose.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(456, 368)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(92, 23)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmDocumentImport
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.cmdAddFiles)
        Me.Controls.Add(Me.cboDocumentTypeID)
        Me.Controls.Add(Me.lblDocumentType)
        Me.Name = "frmDocumentImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Document Import"
        CType(Me.cboDocumentTypeID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
