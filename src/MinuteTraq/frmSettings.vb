#Region "Imports"
Imports MinuteTraqMisc
#End Region

#Region "Region"
Public Partial Class frmSettings
    ' (the base class is the designer's: MinuteTraq.GarnoDor.Controls.Form)
    ' Inherits System.Windows.Forms.Form

    ' (the constructor is the designer's, frmSettings.Designer.vb, which does the same)
    ' Public Sub New()
    '
    '     ' This call is required by the Windows Form Designer.
    '     InitializeComponent()
    '
    '     ' Add any initialization after the InitializeComponent() call.
    '
    ' End Sub

#End Region

#Region "Click"
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
    End Sub

#End Region

    ''' <summary>
    ''' Hides rather than closes, unlike Cancel, so this form instance can be shown again.
    ''' </summary>
    ' (cmdOK_Click is frmSettings.Events.vb's, which saves the settings; this second one is left as a comment)
    ' Private Sub cmdOK_Click(sender As Object, e As EventArgs)
    '     Me.Hide()
    ' End Sub
End Class
