<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScrollableTree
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
        Me.treeInner = New Infragistics.Win.UltraWinTree.UltraTree()
        Me.scrollVertical = New System.Windows.Forms.VScrollBar()
        CType(Me.treeInner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'treeInner
        '
        Me.treeInner.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.treeInner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.treeInner.Location = New System.Drawing.Point(0, 0)
        Me.treeInner.Name = "treeInner"
        Me.treeInner.Size = New System.Drawing.Size(233, 390)
        Me.treeInner.TabIndex = 0
        '
        'scrollVertical
        '
        Me.scrollVertical.Dock = System.Windows.Forms.DockStyle.Right
        Me.scrollVertical.Location = New System.Drawing.Point(233, 0)
        Me.scrollVertical.Name = "scrollVertical"
        Me.scrollVertical.Size = New System.Drawing.Size(31, 390)
        Me.scrollVertical.TabIndex = 1
        '
        'ScrollableTree
        '
        Me.Controls.Add(Me.treeInner)
        Me.Controls.Add(Me.scrollVertical)
        Me.Name = "ScrollableTree"
        Me.Size = New System.Drawing.Size(264, 390)
        CType(Me.treeInner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents treeInner As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents scrollVertical As System.Windows.Forms.VScrollBar
End Class
