<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMinutesIndex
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
    Friend WithEvents lblDateFrom As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDateFrom As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblDateTo As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents txtDateTo As MinuteTraq.GarnoDor.Controls.DateBox
    Friend WithEvents lblMeetingGroupID As MinuteTraq.GarnoDor.Controls.Label
    Friend WithEvents cboMeetingGroupID As MinuteTraq.GarnoDor.Controls.ComboTextBox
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
        Me.lblDateFrom = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDateFrom = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblDateTo = New MinuteTraq.GarnoDor.Controls.Label()
        Me.txtDateTo = New MinuteTraq.GarnoDor.Controls.DateBox()
        Me.lblMeetingGroupID = New MinuteTraq.GarnoDor.Controls.Label()
        Me.cboMeetingGroupID = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.cmdOK = New Infragistics.Win.Misc.UltraButton()
        Me.cmdCancel = New Infragistics.Win.Misc.UltraButton()
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitle.Text = " Minutes Index"
        '
        'lblDateFrom
        '
        Me.lblDateFrom.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateFrom.Location = New System.Drawing.Point(12, 36)
        Me.lblDateFrom.Name = "lblDateFrom"
        Me.lblDateFrom.Size = New System.Drawing.Size(150, 16)
        Me.lblDateFrom.TabIndex = 1
        Me.lblDateFrom.Text = "From"
        '
        'txtDateFrom
        '
        Me.txtDateFrom.DateFormat = "M/d/yyyy"
        Me.txtDateFrom.Location = New System.Drawing.Point(166, 32)
        Me.txtDateFrom.Name = "txtDateFrom"
        Me.txtDateFrom.RequiredField = True
        Me.txtDateFrom.Size = New System.Drawing.Size(160, 21)
        Me.txtDateFrom.TabIndex = 2
        '
        'lblDateTo
        '
        Me.lblDateTo.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblDateTo.Location = New System.Drawing.Point(12, 64)
        Me.lblDateTo.Name = "lblDateTo"
        Me.lblDateTo.Size = New System.Drawing.Size(150, 16)
        Me.lblDateTo.TabIndex = 3
        Me.lblDateTo.Text = "To"
        '
        'txtDateTo
        '
        Me.txtDateTo.DateFormat = "M/d/yyyy"
        Me.txtDateTo.Location = New System.Drawing.Point(166, 60)
        Me.txtDateTo.Name = "txtDateTo"
        Me.txtDateTo.RequiredField = True
        Me.txtDateTo.Size = New System.Drawing.Size(160, 21)
        Me.txtDateTo.TabIndex = 4
        '
        'lblMeetingGroupID
        '
        Me.lblMeetingGroupID.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMeetingGroupID.Location = New System.Drawing.Point(12, 92)
        Me.lblMeetingGroupID.Name = "lblMeetingGroupID"
        Me.lblMeetingGroupID.Size = New System.Drawing.Size(150, 16)
        Me.lblMeetingGroupID.TabIndex = 5
        Me.lblMeetingGroupID.Text = "Meeting Group"
        '
        'cboMeetingGroupID
        '
        Me.cboMeetingGroupID.AutoCompleteMode = Infragistics.Win.AutoCompleteMode.Append
        Me.cboMeetingGroupID.LimitToList = True
        Me.cboMeetingGroupID.MaxDropDownItems = 20
        Me.cboMeetingGroupID.Location = New System.Drawing.Point(166, 88)
        Me.cboMeetingGroupID.Name = "cboMeetingGroupID"
        Me.cboMeetingGroupID.Size = New System.Drawing.Size(260, 21)
        Me.cboMeetingGroupID.TabIndex = 6
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(252, 124)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(92, 23)
        Me.cmdOK.TabIndex = 100
        Me.cmdOK.Text = "&Build Index"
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
        'frmMinutesIndex
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(460, 159)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cboMeetingGroupID)
        Me.Controls.Add(Me.lblMeetingGroupID)
        Me.Controls.Add(Me.txtDateTo)
        Me.Controls.Add(Me.lblDateTo)
        Me.Controls.Add(Me.txtDateFrom)
        Me.Controls.Add(Me.lblDateFrom)
        Me.Controls.Add(Me.lblTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMinutesIndex"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Minutes Index"
        CType(Me.txtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMeetingGroupID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
