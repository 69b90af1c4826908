' Holds a shared data object and reports whether the process was launched for unattended sync.
' Data calls CheckData, which takes Main.Data on first use and runs the startup loads once that
' object is connected. A shared flag ensures this runs only once. AuthenticateFromMinuteTraq sets
' the flag before reading Data, so that path skips those loads.
Option Explicit On

Public Class ActiveDirectoryHelper

    Private Shared moSettings As UtilSettings
    Private Shared moData As MinuteTraqData
    Private Shared mfDidStartup As Boolean
    Private Shared msCommandArgs As String

    Public Shared ReadOnly Property RunningAsTask As Boolean
        Get
            ' Arguments are joined once and cached, and matching is by substring, so "-automatic"
            ' also counts.
            If msCommandArgs Is Nothing Then msCommandArgs = String.Join(",", System.Environment.GetCommandLineArgs())
            Return (msCommandArgs.Contains("-auto")) Or (msCommandArgs.Contains("-ActiveDirectorySync"))
        End Get
    End Property

    Friend Shared ReadOnly Property Settings() As UtilSettings
        Get
            If moSettings Is Nothing Then
                moSettings = New UtilSettings
            End If
            Return moSettings
        End Get
    End Property

    Public Shared ReadOnly Property Data() As MinuteTraqData
        Get
            CheckData()
            Return moData
        End Get
    End Property

    Public Shared Sub CheckData()
        If (moData Is Nothing) Then
            moData = Main.Data
        End If
        ' While disconnected, the flag stays False, so a later call retries the startup.
        If (moData.Connected And Not mfDidStartup) Then
            mfDidStartup = True
            moData.StartupDataGet()
            'Get an actual user account
            moData.UserAccountGet(0)
            M2Common.ExUtil.ExUtilInitialize("ActiveDirectorySync", CType(moData.Cache, M2Common.DB_1_0).ErrorTranslation, M2Common.Main.Master.CurrentAgency, M2Common.Main.Master.CurrentUserAccount, Nothing, Nothing, "https://admin.portal.example")
        End If
    End Sub

    Public Shared Function ShowMessageBox(ByVal sMessage As String) As DialogResult
        If RunningAsTask Then
            ' As a task, no dialog is shown and OK is returned as if acknowledged.
            Return DialogResult.OK
        Else
            Return CType(MsgBox(sMessage, MsgBoxStyle.Exclamation, Main.ProgramName), DialogResult)
        End If
    End Function

    Public Shared Sub AuthenticateFromMinuteTraq(ByVal oData As MinuteTraqData)
        mfDidStartup = True
        oData.ConnectOther(Data)
    End Sub

End Class
