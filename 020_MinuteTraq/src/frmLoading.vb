''' <summary>
''' The wait dialog of MinuteTraqApp.OpenLoading: shows its text and, once shown, runs the given
''' action on a worker thread; the action ends it through MinuteTraqApp.CloseLoading.
''' </summary>
Public Class frmLoading
    Public AsyncAction As System.Threading.WaitCallback
    Public AsyncArgs As Object

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmLoading_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If AsyncAction IsNot Nothing Then System.Threading.ThreadPool.QueueUserWorkItem(AsyncAction, AsyncArgs)
    End Sub
End Class
