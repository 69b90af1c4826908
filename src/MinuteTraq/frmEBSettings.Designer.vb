<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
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
        Me.lblAgency = New System.Windows.Forms.Label()
        Me.txtAgency = New System.Windows.Forms.TextBox()
        Me.lblRequestUrl = New System.Windows.Forms.Label()
        Me.txtRequestUrl = New System.Windows.Forms.TextBox()
        Me.lblRunTimes = New System.Windows.Forms.Label()
        Me.txtRunTimes = New System.Windows.Forms.TextBox()
        Me.lblLookAheadDays = New System.Windows.Forms.Label()
        Me.numLookAheadDays = New System.Windows.Forms.NumericUpDown()
        Me.lblLookBackDays = New System.Windows.Forms.Label()
        Me.numLookBackDays = New System.Windows.Forms.NumericUpDown()
        Me.lblWebTimeout = New System.Windows.Forms.Label()
        Me.numWebTimeout = New System.Windows.Forms.NumericUpDown()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblAgency
        '
        Me.lblAgency.Location = New System.Drawing.Point(12, 18)
        Me.lblAgency.Size = New System.Drawing.Size(150, 20)
        Me.lblAgency.Text = "Agency"
        Me.lblAgency.TabIndex = 0
        Me.lblAgency.Name = "lblAgency"
        '
        'txtAgency
        '
        Me.txtAgency.Location = New System.Drawing.Point(170, 15)
        Me.txtAgency.Size = New System.Drawing.Size(330, 22)
        Me.txtAgency.TabIndex = 1
        Me.txtAgency.Name = "txtAgency"
        '
        'lblRequestUrl
        '
        Me.lblRequestUrl.Location = New System.Drawing.Point(12, 50)
        Me.lblRequestUrl.Size = New System.Drawing.Size(150, 20)
        Me.lblRequestUrl.Text = "Meetings address"
        Me.lblRequestUrl.TabIndex = 2
        Me.lblRequestUrl.Name = "lblRequestUrl"
        '
        'txtRequestUrl
        '
        Me.txtRequestUrl.Location = New System.Drawing.Point(170, 47)
        Me.txtRequestUrl.Size = New System.Drawing.Size(330, 22)
        Me.txtRequestUrl.TabIndex = 3
        Me.txtRequestUrl.Name = "txtRequestUrl"
        '
        'lblRunTimes
        '
        Me.lblRunTimes.Location = New System.Drawing.Point(12, 82)
        Me.lblRunTimes.Size = New System.Drawing.Size(150, 20)
        Me.lblRunTimes.Text = "Run times (h:mm:ss, ...)"
        Me.lblRunTimes.TabIndex = 4
        Me.lblRunTimes.Name = "lblRunTimes"
        '
        'txtRunTimes
        '
        Me.txtRunTimes.Location = New System.Drawing.Point(170, 79)
        Me.txtRunTimes.Size = New System.Drawing.Size(330, 22)
        Me.txtRunTimes.TabIndex = 5
        Me.txtRunTimes.Name = "txtRunTimes"
        '
        'lblLookAheadDays
        '
        Me.lblLookAheadDays.Location = New System.Drawing.Point(12, 114)
        Me.lblLookAheadDays.Size = New System.Drawing.Size(150, 20)
        Me.lblLookAheadDays.Text = "Days ahead"
        Me.lblLookAheadDays.TabIndex = 10
        Me.lblLookAheadDays.Name = "lblLookAheadDays"
        '
        'numLookAheadDays
        '
        Me.numLookAheadDays.Location = New System.Drawing.Point(170, 111)
        Me.numLookAheadDays.Size = New System.Drawing.Size(80, 22)
        Me.numLookAheadDays.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.numLookAheadDays.TabIndex = 11
        Me.numLookAheadDays.Name = "numLookAheadDays"
        '
        'lblLookBackDays
        '
        Me.lblLookBackDays.Location = New System.Drawing.Point(12, 146)
        Me.lblLookBackDays.Size = New System.Drawing.Size(150, 20)
        Me.lblLookBackDays.Text = "Days kept back"
        Me.lblLookBackDays.TabIndex = 12
        Me.lblLookBackDays.Name = "lblLookBackDays"
        '
        'numLookBackDays
        '
        Me.numLookBackDays.Location = New System.Drawing.Point(170, 143)
        Me.numLookBackDays.Size = New System.Drawing.Size(80, 22)
        Me.numLookBackDays.Maximum = New Decimal(New Integer() {365, 0, 0, 0})
        Me.numLookBackDays.TabIndex = 13
        Me.numLookBackDays.Name = "numLookBackDays"
        '
        'lblWebTimeout
        '
        Me.lblWebTimeout.Location = New System.Drawing.Point(12, 178)
        Me.lblWebTimeout.Size = New System.Drawing.Size(150, 20)
        Me.lblWebTimeout.Text = "Web timeout (s)"
        Me.lblWebTimeout.TabIndex = 14
        Me.lblWebTimeout.Name = "lblWebTimeout"
        '
        'numWebTimeout
        '
        Me.numWebTimeout.Location = New System.Drawing.Point(170, 175)
        Me.numWebTimeout.Size = New System.Drawing.Size(80, 22)
        Me.numWebTimeout.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.numWebTimeout.TabIndex = 15
        Me.numWebTimeout.Name = "numWebTimeout"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(344, 215)
        Me.cmdOK.Size = New System.Drawing.Size(75, 28)
        Me.cmdOK.Text = "OK"
        Me.cmdOK.TabIndex = 20
        Me.cmdOK.Name = "cmdOK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(425, 215)
        Me.cmdCancel.Size = New System.Drawing.Size(75, 28)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.TabIndex = 21
        Me.cmdCancel.Name = "cmdCancel"
        '
        'frmEBSettings
        '
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(515, 255)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "e-Boardroom Settings"
        Me.Controls.Add(Me.lblAgency)
        Me.Controls.Add(Me.txtAgency)
        Me.Controls.Add(Me.lblRequestUrl)
        Me.Controls.Add(Me.txtRequestUrl)
        Me.Controls.Add(Me.lblRunTimes)
        Me.Controls.Add(Me.txtRunTimes)
        Me.Controls.Add(Me.lblLookAheadDays)
        Me.Controls.Add(Me.numLookAheadDays)
        Me.Controls.Add(Me.lblLookBackDays)
        Me.Controls.Add(Me.numLookBackDays)
        Me.Controls.Add(Me.lblWebTimeout)
        Me.Controls.Add(Me.numWebTimeout)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "frmEBSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAgency As System.Windows.Forms.Label
    Friend WithEvents txtAgency As System.Windows.Forms.TextBox
    Friend WithEvents lblRequestUrl As System.Windows.Forms.Label
    Friend WithEvents txtRequestUrl As System.Windows.Forms.TextBox
    Friend WithEvents lblRunTimes As System.Windows.Forms.Label
    Friend WithEvents txtRunTimes As System.Windows.Forms.TextBox
    Friend WithEvents lblLookAheadDays As System.Windows.Forms.Label
    Friend WithEvents numLookAheadDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLookBackDays As System.Windows.Forms.Label
    Friend WithEvents numLookBackDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWebTimeout As System.Windows.Forms.Label
    Friend WithEvents numWebTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
