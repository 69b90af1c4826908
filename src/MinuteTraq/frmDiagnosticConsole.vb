''' <summary>
''' The diagnostic console of expert mode (Help > Debug Mode, MinuteTraqApp.OpenDiagnosticConsole,
''' the LaunchConsole script command). Shows the lines that any part of the program adds with
''' AddLine, from any thread, and runs diagnostic script commands typed into it
''' (DiagnosticScriptManager, commands separated by ";").
''' </summary>
Public Class frmDiagnosticConsole

    Private Const CMaxLines As Integer = 1000

    ' The lines added so far, shown again when a console opens; the open console, if any.
    Private Shared moLines As New List(Of String)
    Private Shared moOpenConsole As frmDiagnosticConsole
    Private Shared ReadOnly moLock As New Object

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Adds a line made of the values, separated by tabs, with the time it was added.
    ''' </summary>
    Public Shared Sub AddLine(ByVal ParamArray Values() As String)
        Dim sLine As String = Now.ToString("HH:mm:ss.fff") & vbTab & String.Join(vbTab, If(Values, New String() {}))
        Dim oConsole As frmDiagnosticConsole
        SyncLock moLock
            moLines.Add(sLine)
            If moLines.Count > CMaxLines Then moLines.RemoveRange(0, moLines.Count - CMaxLines)
            oConsole = moOpenConsole
        End SyncLock
        If oConsole IsNot Nothing AndAlso oConsole.IsHandleCreated AndAlso Not oConsole.IsDisposed Then
            Try
                oConsole.BeginInvoke(New Action(Of String)(AddressOf oConsole.ShowLine), sLine)
            Catch ex As InvalidOperationException
                ' The console closed meanwhile.
            End Try
        End If
    End Sub

    Private Sub ShowLine(ByVal sLine As String)
        txtOutput.AppendText(sLine & vbCrLf)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        SyncLock moLock
            txtOutput.Text = String.Join(vbCrLf, moLines.ToArray) & If(moLines.Count > 0, vbCrLf, "")
            moOpenConsole = Me
        End SyncLock
        txtOutput.SelectionStart = txtOutput.TextLength
        txtOutput.ScrollToCaret()
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        SyncLock moLock
            If moOpenConsole Is Me Then moOpenConsole = Nothing
        End SyncLock
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub cmdRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRun.Click
        Dim sScript As String = txtCommand.Text.Trim
        If sScript.Length = 0 Then Return
        AddLine("> " & sScript)
        DiagnosticScriptManager.ExecuteScript(sScript)
        txtCommand.Clear()
    End Sub

    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClear.Click
        SyncLock moLock
            moLines.Clear()
        End SyncLock
        txtOutput.Clear()
    End Sub

End Class
