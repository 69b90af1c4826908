<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEBTester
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
        Me.lblVoters = New System.Windows.Forms.Label()
        Me.numVoters = New System.Windows.Forms.NumericUpDown()
        Me.cmdStartVoters = New System.Windows.Forms.Button()
        Me.lstLog = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblVoters
        '
        Me.lblVoters.Location = New System.Drawing.Point(12, 15)
        Me.lblVoters.Size = New System.Drawing.Size(160, 20)
        Me.lblVoters.Text = "Voters to start"
        Me.lblVoters.TabIndex = 0
        Me.lblVoters.Name = "lblVoters"
        '
        'numVoters
        '
        Me.numVoters.Location = New System.Drawing.Point(180, 12)
        Me.numVoters.Size = New System.Drawing.Size(70, 22)
        Me.numVoters.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVoters.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.numVoters.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVoters.TabIndex = 1
        Me.numVoters.Name = "numVoters"
        '
        'cmdStartVoters
        '
        Me.cmdStartVoters.Location = New System.Drawing.Point(260, 10)
        Me.cmdStartVoters.Size = New System.Drawing.Size(110, 28)
        Me.cmdStartVoters.Text = "Start Voters"
        Me.cmdStartVoters.TabIndex = 2
        Me.cmdStartVoters.Name = "cmdStartVoters"
        '
        'lstLog
        '
        Me.lstLog.Location = New System.Drawing.Point(12, 48)
        Me.lstLog.Size = New System.Drawing.Size(358, 200)
        Me.lstLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLog.IntegralHeight = False
        Me.lstLog.TabIndex = 3
        Me.lstLog.Name = "lstLog"
        '
        'frmEBTester
        '
        Me.ClientSize = New System.Drawing.Size(382, 260)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "e-Boardroom Tester"
        Me.Controls.Add(Me.lblVoters)
        Me.Controls.Add(Me.numVoters)
        Me.Controls.Add(Me.cmdStartVoters)
        Me.Controls.Add(Me.lstLog)
        Me.Name = "frmEBTester"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblVoters As System.Windows.Forms.Label
    Friend WithEvents numVoters As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdStartVoters As System.Windows.Forms.Button
    Friend WithEvents lstLog As System.Windows.Forms.ListBox
End Class
