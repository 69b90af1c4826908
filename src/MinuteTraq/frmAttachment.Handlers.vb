Option Compare Text

Partial Public Class frmAttachment

    ''' <summary>
    ''' The link in the comment and audit log does what the toolbar's Add Comment does.
    ''' </summary>
    Private Sub lnkAddComment_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkAddComment.LinkClicked
        AddComment()
    End Sub

End Class
