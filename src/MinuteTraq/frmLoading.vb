''' <summary>
''' The wait dialog of MinuteTraqApp.OpenLoading: shows its text and, once shown, runs the given
''' action from its own message loop (on the UI thread: under Mono a window opened in the main window
''' has no thread of its own while its OnLoad runs, so InvokeRequired was False on a worker and the
''' callers' controls were changed from it); the action ends it through MinuteTraqApp.CloseLoading.
''' </summary>
Public Class frmLoading
    Public AsyncAction As System.Threading.WaitCallback
    Public AsyncArgs As Object

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub frmLoading_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If AsyncAction IsNot Nothing Then BeginInvoke(New MethodInvoker(AddressOf RunAsyncAction))
    End Sub

    ''' <summary>
    ''' An action that fails ends the box, and its error goes where the program's other window errors
    ''' go (Mono keeps the exception of a BeginInvoke to itself, which left the box open for good).
    ''' </summary>
    Private Sub RunAsyncAction()
        Try
            AsyncAction(AsyncArgs)
        Catch ex As Exception
            Close()
            Application.OnThreadException(ex)
        End Try
    End Sub
End Class
