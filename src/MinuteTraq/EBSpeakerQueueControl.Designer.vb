<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EBSpeakerQueueControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lstSpeakers = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(220, 22)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "Speaker Queue"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstSpeakers
        '
        Me.lstSpeakers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstSpeakers.IntegralHeight = False
        Me.lstSpeakers.Location = New System.Drawing.Point(0, 22)
        Me.lstSpeakers.Name = "lstSpeakers"
        Me.lstSpeakers.Size = New System.Drawing.Size(220, 178)
        Me.lstSpeakers.TabIndex = 1
        '
        'EBSpeakerQueueControl
        '
        Me.Controls.Add(Me.lstSpeakers)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "EBSpeakerQueueControl"
        Me.Size = New System.Drawing.Size(220, 200)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lstSpeakers As System.Windows.Forms.ListBox
End Class
