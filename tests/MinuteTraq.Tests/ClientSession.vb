''' <summary>
''' Test helper: the program as Main's default path runs it (the main window, connected to the stand-in server
''' as admin of agency master; MINUTETRAQ_SERVER gives another host:port than 127.0.0.1:8002), for the tests
''' that open forms from the main window's commands. Connects once and stays connected until a test disconnects.
''' </summary>
Public Module ClientSession

    Public ReadOnly Property Server As String
        Get
            Return Util.Ne(Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER"), "127.0.0.1:8002")
        End Get
    End Property

    Public Sub Connect()
        If Main.App IsNot Nothing AndAlso Main.App.MainForm IsNot Nothing AndAlso Not Main.App.MainForm.IsDisposed AndAlso Main.Data IsNot Nothing AndAlso Main.Data.Connected Then Exit Sub
        Dim oMaster As New M2Common.ClientMasterData("MinuteTraq", M2Common.Util.M2CommonVersion, Function() Main.Data.Cache, Function(t, id, f) Main.Data.GetCachedFilePath(t, id, f))
        M2Common.Main.Initialize(Function() oMaster)
        Main.Data = New MinuteTraqData
        Main.App = New MinuteTraqApp
        Main.App.Load()
        Main.App.OpenMainForm()
        Main.App.ConnectTo(False, Server, "master", 100000, "admin", "admin")
    End Sub

    ''' <summary>
    ''' Runs the action on the first modal form of type T that opens (a dialog or message box that the code
    ''' under test shows modally), from a timer of this thread, which the dialog's own message loop runs.
    ''' </summary>
    Public Sub OnShown(Of T As Form)(action As Action(Of T))
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick, Sub()
                                    Dim oForm = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible AndAlso f.Modal)
                                    If oForm Is Nothing Then Exit Sub
                                    oTimer.Stop()
                                    oTimer.Dispose()
                                    action(oForm)
                                End Sub
        oTimer.Start()
    End Sub

    ''' <summary>Lets the forms handle their pending messages (there is no message loop in a test).</summary>
    Public Sub DoEvents()
        For i = 1 To 5
            Application.DoEvents()
        Next
    End Sub
End Module
