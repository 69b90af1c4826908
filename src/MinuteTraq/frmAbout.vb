''' <summary>
''' Help > About: the program's name and version and the connection in use. Built with a
''' timeout it is the start's splash: no button, and it closes itself once the time is up.
''' </summary>
Public Class frmAbout

    Public Sub New()
        InitializeComponent()
        lblProduct.Text = ProgramName
        Text = "About " & ProgramName
        lblVersion.Text = "Version " & MinuteTraqApp.ClientVersion.ToString()
        lblCopyright.Text = "M2Common " & Util.M2CommonVersion.ToString()
        If Main.Data IsNot Nothing AndAlso Main.Data.Connected Then
            Dim oInfo = M2Common.Main.Master.ConnectionInfo
            lblConnection.Text = "Connected to " & oInfo.ConnectServer & " (" & oInfo.ConnectAgency & ") as " & oInfo.ConnectUserLogin
        Else
            lblConnection.Text = "Not connected"
        End If
    End Sub

    ''' <summary>
    ''' The splash: closes itself after TimeoutMilliseconds.
    ''' </summary>
    Public Sub New(ByVal TimeoutMilliseconds As Integer)
        Me.New()
        cmdOK.Visible = False
        ControlBox = False
        timClose.Interval = Math.Max(1, TimeoutMilliseconds)
        timClose.Start()
    End Sub

    Private Sub timClose_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timClose.Tick
        timClose.Stop()
        ' While a modal dialog (the start's connect dialog) is up, the other windows are disabled
        ' and Mono does not close a disabled form.
        Enabled = True
        Close()
    End Sub
End Class
