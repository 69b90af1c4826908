' Commands mostly step by ten from None at zero. ForcedStop (21) and RefreshWebDashboardData (85)
' fall between tens, and RefreshDevices stands apart at 1000.
Namespace Enums
    Public Enum RemoteCommandType
        None = 0
        Start = 10
        [Stop] = 20
        ForcedStop = 21
        Pause = 30
        ChangeState = 40
        GetStatus = 50
        ManualUpload = 70
        GetWebDashboardData = 80
        RefreshWebDashboardData = 85
        Diagnostic = 90
        CheckForUpdates = 100
        GetUpdateInfo = 110
        InstallDownloadedUpdate = 120
        Start24x7 = 130
        Stop24x7 = 140
        RefreshDevices = 1000
    End Enum
End Namespace
