' Handles tbMain's task pane tool resize event with a handler that performs no action.
Partial Public Class frmMain
    Inherits Form

    Private Sub tbMain_TaskPaneToolResize(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.TaskPaneToolResizeEventArgs) Handles tbMain.TaskPaneToolResize

    End Sub
End Class
