<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EBSpeakerQueueEntry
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
        Me.pbDragHandle = New System.Windows.Forms.PictureBox()
        Me.lblPlace = New System.Windows.Forms.Label()
        Me.pbPortrait = New System.Windows.Forms.PictureBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        CType(Me.pbDragHandle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPortrait, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbDragHandle
        '
        Me.pbDragHandle.BackColor = System.Drawing.Color.Gainsboro
        Me.pbDragHandle.Cursor = System.Windows.Forms.Cursors.SizeNS
        Me.pbDragHandle.Location = New System.Drawing.Point(0, 0)
        Me.pbDragHandle.Name = "pbDragHandle"
        Me.pbDragHandle.Size = New System.Drawing.Size(20, 60)
        Me.pbDragHandle.TabIndex = 0
        Me.pbDragHandle.TabStop = False
        '
        'lblPlace
        '
        Me.lblPlace.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblPlace.Location = New System.Drawing.Point(24, 0)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(40, 60)
        Me.lblPlace.TabIndex = 1
        Me.lblPlace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pbPortrait
        '
        Me.pbPortrait.Location = New System.Drawing.Point(68, 5)
        Me.pbPortrait.Name = "pbPortrait"
        Me.pbPortrait.Size = New System.Drawing.Size(50, 50)
        Me.pbPortrait.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPortrait.TabIndex = 2
        Me.pbPortrait.TabStop = False
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.lblName.Location = New System.Drawing.Point(124, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(270, 28)
        Me.lblName.TabIndex = 3
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblStatus.ForeColor = System.Drawing.Color.DimGray
        Me.lblStatus.Location = New System.Drawing.Point(124, 33)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(270, 22)
        Me.lblStatus.TabIndex = 4
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EBSpeakerQueueEntry
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pbDragHandle)
        Me.Controls.Add(Me.lblPlace)
        Me.Controls.Add(Me.pbPortrait)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.lblStatus)
        Me.Name = "EBSpeakerQueueEntry"
        Me.Size = New System.Drawing.Size(400, 60)
        CType(Me.pbDragHandle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPortrait, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbDragHandle As System.Windows.Forms.PictureBox
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents pbPortrait As System.Windows.Forms.PictureBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
End Class
