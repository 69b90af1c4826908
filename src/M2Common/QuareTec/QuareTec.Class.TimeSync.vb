' Exposes TimeSync.TimeSyncManager through a module in the M2Common namespace, where each member
' forwards its call unchanged and returns the result as is. Nothing is cached or adjusted here, so
' initialization and clock behaviour come entirely from TimeSync.
Imports M2Common
Imports TimeSync

#Region "Module Time Sync"
Namespace Global.M2Common

Public Module TimeSyncManager
    Public Sub InitializeTimeSync()
        TimeSync.TimeSyncManager.Initialize()
    End Sub

    Public Function GetCurrentUTCTime() As DateTime
        Return TimeSync.TimeSyncManager.GetCurrentUTCTime()
    End Function

    Public Function GetCurrentLocalTime() As DateTime
        Return TimeSync.TimeSyncManager.GetCurrentLocalTime()
    End Function

    Public Function GetOffset() As TimeSpan
        Return TimeSync.TimeSyncManager.GetOffset()
    End Function

    Public Function GetDiagnosticString() As Object
        Return TimeSync.TimeSyncManager.GetDiagnosticString()

    End Function
End Module
End Namespace
#End Region
