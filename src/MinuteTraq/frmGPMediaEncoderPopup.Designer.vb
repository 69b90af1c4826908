<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGPMediaEncoderPopup
    Inherits MinuteTraq.GarnoDor.Controls.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            TryDisposeGPClients()
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGPMediaEncoderPopup))
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Me.lblEvent = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblEventTitle = New MinuteTraq.GarnoDor.Controls.Label()
        Me.lblTitle = New Infragistics.Win.Misc.UltraLabel()
        Me.grpDetails = New System.Windows.Forms.GroupBox()
        Me.cboEvent = New MinuteTraq.GarnoDor.Controls.ComboTextBox()
        Me.statusStripMain = New System.Windows.Forms.StatusStrip()
        Me.lblProgress = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlMain = New MinuteTraq.GarnoDor.Controls.Panel()
        Me.lblMessage = New MinuteTraq.GarnoDor.Controls.Label()
        Me.btnStop = New Infragistics.Win.Misc.UltraButton()
        Me.btnStart = New Infragistics.Win.Misc.UltraButton()
        Me.grpDetails.SuspendLayout()
        CType(Me.cboEvent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusStripMain.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblEvent
        '
        Appearance1.TextVAlignAsString = "Middle"
        Me.lblEvent.Appearance = Appearance1
        Me.lblEvent.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEvent.Location = New System.Drawing.Point(16, 9)
        Me.lblEvent.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.Size = New System.Drawing.Size(121, 28)
        Me.lblEvent.TabIndex = 10
        Me.lblEvent.Text = "Event"
        '
        'lblEventTitle
        '
        Appearance3.TextVAlignAsString = "Middle"
        Me.lblEventTitle.Appearance = Appearance3
        Me.lblEventTitle.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblEventTitle.Location = New System.Drawing.Point(12, 26)
        Me.lblEventTitle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lblEventTitle.Name = "lblEventTitle"
        Me.lblEventTitle.Size = New System.Drawing.Size(723, 28)
        Me.lblEventTitle.TabIndex = 13
        Me.lblEventTitle.Text = "Event Title"
        '
        'lblTitle
        '
        Appearance4.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(45, Byte), Integer))
        Appearance4.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(27, Byte), Integer), CType(CType(45, Byte), Integer))
        Appearance4.BackGradientStyle = Infragistics.Win.GradientStyle.HorizontalReverseBump
        Appearance4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(236, Byte), Integer))
        Appearance4.TextVAlignAsString = "Middle"
        Me.lblTitle.Appearance = Appearance4
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(772, 36)
        Me.lblTitle.TabIndex = 26
        Me.lblTitle.Text = "Encoder - Loading ..."
        '
        'grpDetails
        '
        Me.grpDetails.Controls.Add(Me.lblEventTitle)
        Me.grpDetails.Location = New System.Drawing.Point(16, 90)
        Me.grpDetails.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetails.Name = "grpDetails"
        Me.grpDetails.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetails.Size = New System.Drawing.Size(743, 80)
        Me.grpDetails.TabIndex = 30
        Me.grpDetails.TabStop = False
        Me.grpDetails.Text = "Details"
        '
        'cboEvent
        '
        Me.cboEvent.DropDownStyle = Infragistics.Win.DropDownStyle.DropDownList
        Me.cboEvent.Location = New System.Drawing.Point(16, 44)
        Me.cboEvent.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboEvent.Name = "cboEvent"
        Me.cboEvent.SelectedValue = Nothing
        Me.cboEvent.Size = New System.Drawing.Size(743, 24)
        Me.cboEvent.TabIndex = 31
        '
        'statusStripMain
        '
        Me.statusStripMain.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.statusStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblProgress})
        Me.statusStripMain.Location = New System.Drawing.Point(0, 430)
        Me.statusStripMain.Name = "statusStripMain"
        Me.statusStripMain.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.statusStripMain.Size = New System.Drawing.Size(772, 25)
        Me.statusStripMain.TabIndex = 37
        Me.statusStripMain.Text = "StatusStrip1"
        '
        'lblProgress
        '
        Me.lblProgress.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(76, 20)
        Me.lblProgress.Text = "Loading ..."
        '
        'pnlMain
        '
        Me.pnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.Controls.Add(Me.lblMessage)
        Me.pnlMain.Controls.Add(Me.btnStop)
        Me.pnlMain.Controls.Add(Me.btnStart)
        Me.pnlMain.Controls.Add(Me.grpDetails)
        Me.pnlMain.Controls.Add(Me.cboEvent)
        Me.pnlMain.Controls.Add(Me.lblEvent)
        Me.pnlMain.Location = New System.Drawing.Point(0, 43)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(772, 382)
        Me.pnlMain.TabIndex = 38
        '
        'lblMessage
        '
        Appearance8.Image = Global.MinuteTraq.My.Resources.Resources.forbidden
        Appearance8.ImageVAlign = Infragistics.Win.VAlign.Top
        Appearance8.TextVAlignAsString = "Top"
        Me.lblMessage.Appearance = Appearance8
        Me.lblMessage.BackColorInternal = System.Drawing.Color.Transparent
        Me.lblMessage.Location = New System.Drawing.Point(20, 177)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(731, 85)
        Me.lblMessage.TabIndex = 15
        Me.lblMessage.Text = "Message"
        '
        'btnStop
        '
        Appearance10.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        Appearance10.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnStop.Appearance = Appearance10
        Me.btnStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStop.Location = New System.Drawing.Point(164, 299)
        Me.btnStop.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Padding = New System.Drawing.Size(4, 0)
        Me.btnStop.Size = New System.Drawing.Size(140, 46)
        Me.btnStop.TabIndex = 33
        Me.btnStop.Text = "Stop"
        Me.btnStop.Visible = False
        '
        'btnStart
        '
        Appearance2.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        Appearance2.ImageHAlign = Infragistics.Win.HAlign.Left
        Me.btnStart.Appearance = Appearance2
        Me.btnStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStart.Location = New System.Drawing.Point(16, 299)
        Me.btnStart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Padding = New System.Drawing.Size(4, 0)
        Me.btnStart.Size = New System.Drawing.Size(140, 46)
        Me.btnStart.TabIndex = 32
        Me.btnStart.Text = "Start"
        Me.btnStart.Visible = False
        '
        'frmGPMediaEncoderPopup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 455)
        Me.Controls.Add(Me.statusStripMain)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGPMediaEncoderPopup"
        Me.Text = "Encoder Control (Tallerio Platform)"
        Me.grpDetails.ResumeLayout(False)
        CType(Me.cboEvent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusStripMain.ResumeLayout(False)
        Me.statusStripMain.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblEvent As GarnoDor.Controls.Label
    Friend WithEvents lblEventTitle As GarnoDor.Controls.Label
    Friend WithEvents lblTitle As Infragistics.Win.Misc.UltraLabel
    Friend WithEvents grpDetails As System.Windows.Forms.GroupBox
    Friend WithEvents cboEvent As GarnoDor.Controls.ComboTextBox
    Friend WithEvents statusStripMain As System.Windows.Forms.StatusStrip
    Friend WithEvents lblProgress As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlMain As MinuteTraq.GarnoDor.Controls.Panel
    Friend WithEvents btnStart As Infragistics.Win.Misc.UltraButton
    Friend WithEvents lblMessage As GarnoDor.Controls.Label
    Friend WithEvents btnStop As Infragistics.Win.Misc.UltraButton
End Class
