Namespace GarnoDor.Controls
Partial Class SpellCheckTextBox
    Inherits TextBox

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)

        If Not moSpellType Is Nothing Then
            Main.App.UnregisterSpellChecker(moSpellType)
            moSpellType.Dispose()
            moSpellType = Nothing
        End If
        If disposing Then
            If Me.components IsNot Nothing Then
                Me.components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ctxMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ctxCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctxSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ctxMenu.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ctxMenu
        '
        Me.ctxMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ctxCut, Me.ctxCopy, Me.ctxPaste, Me.ctxDelete, Me.ToolStripSeparator1, Me.ctxSelectAll})
        Me.ctxMenu.Name = "ctxMenu"
        Me.ctxMenu.Size = New System.Drawing.Size(165, 114)
        '
        'ctxCut
        '
        Me.ctxCut.Name = "ctxCut"
        Me.ctxCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.ctxCut.Size = New System.Drawing.Size(164, 22)
        Me.ctxCut.Text = "Cut"
        '
        'ctxCopy
        '
        Me.ctxCopy.Name = "ctxCopy"
        Me.ctxCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ctxCopy.Size = New System.Drawing.Size(164, 22)
        Me.ctxCopy.Text = "Copy"
        '
        'ctxPaste
        '
        Me.ctxPaste.Name = "ctxPaste"
        Me.ctxPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ctxPaste.Size = New System.Drawing.Size(164, 22)
        Me.ctxPaste.Text = "Paste"
        '
        'ctxDelete
        '
        Me.ctxDelete.Name = "ctxDelete"
        Me.ctxDelete.Size = New System.Drawing.Size(164, 22)
        Me.ctxDelete.Text = "Delete"
        '
        'ctxSelectAll
        '
        Me.ctxSelectAll.Name = "ctxSelectAll"
        Me.ctxSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ctxSelectAll.Size = New System.Drawing.Size(164, 22)
        Me.ctxSelectAll.Text = "Select All"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(161, 6)
        '
        'SpellCheckTextBox
        '
        Me.ctxMenu.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ctxCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctxSelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctxMenu As System.Windows.Forms.ContextMenuStrip

End Class
End Namespace
