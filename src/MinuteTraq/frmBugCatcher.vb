''' <summary>
''' Reports an exception that reached the top of the program (StandardUtil.ShowBugCatcher): its
''' message, and its details to read or copy. The exception goes to the error log as well.
''' </summary>
Public Class frmBugCatcher

    Public Sub New(ByVal BugEx As Exception)
        InitializeComponent()
        Text = ProgramName & " - Unhandled Exception"
        lblMessage.Text = "An unhandled exception has occured." & ControlChars.CrLf & BugEx.Message
        txtDetails.Text = BugEx.ToString()
        M2Common.ExUtil.ExLog(BugEx)
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCopy.Click
        Clipboard.SetText(txtDetails.Text)
    End Sub
End Class
