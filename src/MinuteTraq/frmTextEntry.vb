''' <summary>
''' Asks for a line or a few lines of text (a comment with an approval, for example).
''' ShowTextEntry returns what was entered; Cancel throws CancelledException.
''' </summary>
Public Class frmTextEntry

    Private mfRequired As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the prompt with the default text; with fRequired blank text is not accepted, with
    ''' fMultiline the box takes several lines.
    ''' </summary>
    Public Shared Function ShowTextEntry(ByVal sTitle As String, ByVal sPrompt As String, ByVal sDefault As String, ByVal fRequired As Boolean, ByVal fMultiline As Boolean) As String
        Using f As New frmTextEntry
            f.Text = sTitle
            f.lblPrompt.Text = sPrompt
            f.txtEntry.Multiline = fMultiline
            If fMultiline Then
                f.txtEntry.Height = 80
                f.txtEntry.ScrollBars = ScrollBars.Vertical
                f.AcceptButton = Nothing
            End If
            f.txtEntry.Text = sDefault
            f.mfRequired = fRequired
            If f.ShowDialog() <> DialogResult.OK Then Throw New CancelledException()
            Return f.txtEntry.Text
        End Using
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        If mfRequired AndAlso txtEntry.Text.Trim().Length = 0 Then
            MsgBox("Please enter the text.", MsgBoxStyle.Exclamation, Text)
            Return
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
