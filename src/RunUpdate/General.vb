' Holds shared state for the updater: Main runs the frmUpdate form, settings objects are created
' once and cached in module fields, and LogMessage writes timestamped trace lines tagged with the
' identity the process runs under. With "debugmode" on the command line, each message also appears
' in a dialog.
Imports M2Common.Util
Imports M2Common.Config

Module General
    Private moMediaTraqSettings As MediaTraqSettings
    Private moMinuteTraqSetting As MinuteTraqSettings
    Private mfSuppressDebugMessages As Boolean = False

    Public ReadOnly Property MediaTraqSettings() As MediaTraqSettings
        Get
            ' Created on first access and reused afterwards, with no locking.
            If moMediaTraqSettings Is Nothing Then moMediaTraqSettings = New MediaTraqSettings
            Return moMediaTraqSettings
        End Get
    End Property

    Public ReadOnly Property MinuteTraqSettings() As MinuteTraqSettings
        Get
            If moMinuteTraqSetting Is Nothing Then moMinuteTraqSetting = New MinuteTraqSettings
            Return moMinuteTraqSetting
        End Get
    End Property

    Public ReadOnly Property DebugMode() As Boolean
        Get
            Return CommandLineContains("debugmode")
        End Get
    End Property

    Public Sub Main()
        Application.Run(New frmUpdate)
    End Sub

    Public Function GetProcessesByPath(ByVal sPath As String) As Process()
        ' Matches on file name without extension only, so same-named processes from any folder are
        ' returned.
        Return Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(sPath))
    End Function

    Public Sub LogMessage(ByVal sMessage As String)
        Try
            If mfSuppressDebugMessages = False AndAlso DebugMode Then
                ' Choosing Cancel sets the flag, stopping dialogs for the rest of the run while
                ' trace logging continues.
                mfSuppressDebugMessages = MsgBox(sMessage, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel
            End If

            ' construct
            Dim sRunningUserLine As String = ""
            If IsLaunchingProcessAsUser = False AndAlso IsAttemptingRunAs = False Then
                sRunningUserLine = "RUNAS " & "CURRENTUSER"
            End If
            If IsLaunchingProcessAsUser Then
                sRunningUserLine = "RUNAS " & "SAVEDUSER"
            End If
            ' Checked last, so ADMINISTRATOR overrides SAVEDUSER when both flags are set.
            If IsAttemptingRunAs Then
                sRunningUserLine = "RUNAS " & "ADMINISTRATOR"
            End If

            System.Diagnostics.Trace.WriteLine(DateTime.Now.ToString & vbTab & sRunningUserLine & vbTab & Ne(sMessage, ""))
            System.Diagnostics.Trace.Flush()
        Catch ex As Exception

        End Try
    End Sub

End Module
