<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTranscriptUpload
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
    Friend WithEvents lblMedia As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents lblFile As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFile As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblPublished As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtPublished As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents cmdOK As Infragistics.Win.Misc.UltraButton
    Friend WithEvents cmdCancel As Infragistics.Win.Misc.UltraButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.lblMedia = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblFile = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtFile = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.lblPublished = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtPublished = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPublished, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = " Upload Transcript"
        '
        'lblMedia
        '
        Me.lblMedia.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMedia.Location = New System.Drawing.Point(12, 32)
        Me.lblMedia.Name = "lblMedia"
        Me.lblMedia.Size = New System.Drawing.Size(436, 21)
        Me.lblMedia.TabIndex = 1
        Me.lblMedia.Text = ""
        '
        'lblFile
        '
        Me.lblFile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFile.Location = New System.Drawing.Point(12, 64)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(150, 16)
        Me.lblFile.TabIndex = 2
        Me.lblFile.Text = "Transcript File"
        '
        'txtFile
        '
        Me.txtFile.MaxLength = 260
        Me.txtFile.ReadOnly = True
        Me.txtFile.Location = New System.Drawing.Point(166, 60)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(200, 21)
        Me.txtFile.TabIndex = 3
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(372, 60)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(76, 23)
        Me.cmdBrowse.TabIndex = 4
        Me.cmdBrowse.Text = "&Browse..."
        '
        'lblPublished
        '
        Me.lblPublished.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblPublished.Location = New System.Drawing.Point(12, 92)
        Me.lblPublished.Name = "lblPublished"
        Me.lblPublished.Size = New System.Drawing.Size(150, 16)
        Me.lblPublished.TabIndex = 5
        Me.lblPublished.Text = "Publish On"
        '
        'txtPublished
        '
        Me.txtPublished.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtPublished.Location = New System.Drawing.Point(166, 88)
        Me.txtPublished.Name = "txtPublished"
        Me.txtPublished.RequiredField = True
        Me.txtPublished.Size = New System.Drawing.Size(160, 21)
        Me.txtPublished.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(252, 124)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "&Upload"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(356, 124)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmTranscriptUpload
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 159)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtPublished)
        Me.Controls.Add(Me.lblPublished)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lblMedia)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTranscriptUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload Transcript"
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPublished, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
