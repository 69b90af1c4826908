<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMediaUpload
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
    Friend WithEvents lblFile As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtFile As MinuteTraq.GarnoDor.Controls.TextBox
    Friend WithEvents cmdBrowse As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMeetingID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblMediaEventID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMediaEventID As MinuteTraq.GarnoDor.Controls.ComboTextBox
    Friend WithEvents lblStarted As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtStarted As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents prgUpload As Infragistics.Win.UltraWinProgressBar.UltraProgressBar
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
        Me.lblFile = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtFile = New MinuteTraq.GarnoDor.Controls.TextBox()
        Me.cmdBrowse = New Infragistics.Win.Misc.UltraButton()
        Me.lblMeetingID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblMediaEventID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMediaEventID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.lblStarted = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtStarted = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.prgUpload = New Infragistics.Win.UltraWinProgressBar.UltraProgressBar()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMediaEventID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStarted, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = " Upload Media"
        '
        'lblFile
        '
        Me.lblFile.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblFile.Location = New System.Drawing.Point(12, 36)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(150, 16)
        Me.lblFile.TabIndex = 1
        Me.lblFile.Text = "File"
        '
        'txtFile
        '
        Me.txtFile.MaxLength = 260
        Me.txtFile.ReadOnly = True
        Me.txtFile.Location = New System.Drawing.Point(166, 32)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(200, 21)
        Me.txtFile.TabIndex = 2
        '
        'cmdBrowse
        '
        Me.cmdBrowse.Location = New System.Drawing.Point(372, 32)
        Me.cmdBrowse.Name = "cmdBrowse"
        Me.cmdBrowse.Size = New System.Drawing.Size(76, 23)
        Me.cmdBrowse.TabIndex = 3
        Me.cmdBrowse.Text = "&Browse..."
        '
        'lblMeetingID
        '
        Me.lblMeetingID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingID.Location = New System.Drawing.Point(12, 64)
        Me.lblMeetingID.Name = "lblMeetingID"
        Me.lblMeetingID.Size = New System.Drawing.Size(150, 16)
        Me.lblMeetingID.TabIndex = 4
        Me.lblMeetingID.Text = "Meeting"
        '
        'cboMeetingID
        '
        Me.cboMeetingID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingID.LimitToList = True
        Me.cboMeetingID.MaxDropDownItems = 20
        Me.cboMeetingID.Location = New System.Drawing.Point(166, 60)
        Me.cboMeetingID.Name = "cboMeetingID"
        Me.cboMeetingID.Size = New System.Drawing.Size(280, 21)
        Me.cboMeetingID.TabIndex = 5
        '
        'lblMediaEventID
        '
        Me.lblMediaEventID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMediaEventID.Location = New System.Drawing.Point(12, 92)
        Me.lblMediaEventID.Name = "lblMediaEventID"
        Me.lblMediaEventID.Size = New System.Drawing.Size(150, 16)
        Me.lblMediaEventID.TabIndex = 6
        Me.lblMediaEventID.Text = "Media Event"
        '
        'cboMediaEventID
        '
        Me.cboMediaEventID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMediaEventID.LimitToList = True
        Me.cboMediaEventID.MaxDropDownItems = 20
        Me.cboMediaEventID.Location = New System.Drawing.Point(166, 88)
        Me.cboMediaEventID.Name = "cboMediaEventID"
        Me.cboMediaEventID.Size = New System.Drawing.Size(280, 21)
        Me.cboMediaEventID.TabIndex = 7
        '
        'lblStarted
        '
        Me.lblStarted.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblStarted.Location = New System.Drawing.Point(12, 120)
        Me.lblStarted.Name = "lblStarted"
        Me.lblStarted.Size = New System.Drawing.Size(150, 16)
        Me.lblStarted.TabIndex = 8
        Me.lblStarted.Text = "Recording Started"
        '
        'txtStarted
        '
        Me.txtStarted.DateFormat = "M/d/yyyy h:mm tt"
        Me.txtStarted.Location = New System.Drawing.Point(166, 116)
        Me.txtStarted.Name = "txtStarted"
        Me.txtStarted.RequiredField = True
        Me.txtStarted.Size = New System.Drawing.Size(160, 21)
        Me.txtStarted.TabIndex = 9
        '
        'prgUpload
        '
        Me.prgUpload.Location = New System.Drawing.Point(12, 144)
        Me.prgUpload.Name = "prgUpload"
        Me.prgUpload.Size = New System.Drawing.Size(436, 21)
        Me.prgUpload.TabIndex = 10
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(252, 180)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "&Upload"
        Me.cmdOK.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(356, 180)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 23)
        Me.cmdCancel.TabIndex = 101
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseHotTracking = Infragistics.Win.DefaultableBoolean.[True]
        '
        'frmMediaUpload
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 215)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.prgUpload)
        Me.Controls.Add(Me.txtStarted)
        Me.Controls.Add(Me.lblStarted)
        Me.Controls.Add(Me.cboMediaEventID)
        Me.Controls.Add(Me.lblMediaEventID)
        Me.Controls.Add(Me.cboMeetingID)
        Me.Controls.Add(Me.lblMeetingID)
        Me.Controls.Add(Me.cmdBrowse)
        Me.Controls.Add(Me.txtFile)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMediaUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upload Media"
        CType(Me.txtFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMediaEventID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStarted, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
