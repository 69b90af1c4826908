Imports M2Common.DB_1_0

''' <summary>
''' Before a legislative file is saved (frmResolution): a file that is super-locked (final; its
''' workflow can no longer move) is saved only after the user confirms. Other files pass without
''' a prompt.
''' </summary>
Public Class frmSuperLockPrompt

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' OK when the save may go on (no prompt was needed, or the user confirmed); Cancel otherwise.
    ''' </summary>
    Public Shared Function ShowPromptIfNeeded(ByVal oResolution As ResolutionRow) As DialogResult
        If oResolution Is Nothing OrElse oResolution.IsSuperLockedNull OrElse Not oResolution.SuperLocked Then Return DialogResult.OK
        Using f As New frmSuperLockPrompt
            f.lblMessage.Text = "This file is locked as final." & vbNewLine & vbNewLine &
                "Saving it changes the final record. Do you want to save your changes?"
            Return If(f.ShowDialog() = DialogResult.OK, DialogResult.OK, DialogResult.Cancel)
        End Using
    End Function
End Class
