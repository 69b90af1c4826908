' Runs diagnostic commands from a script separated by semicolons. The script is either passed to
' ExecuteScript or taken from the text after "-Script=" on the process command line. Each step is
' a DiagnosticScriptCommand name, optionally followed by one space and arguments separated by
' commas. Most commands are handled here by opening forms or calling App. Any other command is
' offered to each open form that implements IDiagnosticScriptHandler, until one of them accepts
' it. The shared DiagnosticFlags list lets other code force a socket failure through
' TryThrowDiagnosticException.
Option Compare Text

Imports ElteVia
Imports ElteVia.RemoteClient

Public Class DiagnosticScriptManager
    ''' <summary>
    ''' This is a shared, mutable list. List.Contains uses ordinal string equality, so flags must
    ''' match exactly, including case.
    ''' </summary>
    Public Shared Property DiagnosticFlags As New List(Of String)

    Public Class FlagConstants
        Public Const Sockets As String = "Sockets"
    End Class

    ''' <summary>
    ''' Only the Sockets flag throws. Any other flag in the list is ignored here.
    ''' </summary>
    Public Shared Sub TryThrowDiagnosticException(flag As String)
        If DiagnosticFlags.Contains(flag) Then
            Select Case flag
                Case FlagConstants.Sockets
                    Throw New System.Net.Sockets.SocketException
            End Select
        End If
    End Sub

    Public Shared Sub ExecuteStartupScript()
        Dim sAllArgs As String = Environment.CommandLine
        If sAllArgs.Contains("-Script=") Then
            ' Everything after "-Script=" up to the end of the command line becomes the script,
            ' including any later arguments. For example, "app.exe -Script=LaunchConsole" yields
            ' "LaunchConsole". The 8 is the length of "-Script=".
            sAllArgs = sAllArgs.Substring(sAllArgs.IndexOf("-Script=") + 8)
            ExecuteScript(sAllArgs)
        End If
    End Sub

    ''' <summary>
    ''' For example, "OpenMinutes 5,7;LaunchConsole" runs OpenMinutes with arguments "5" and "7",
    ''' then runs LaunchConsole with sArgs set to Nothing. Enum.Parse is case-sensitive. An unknown
    ''' name, or a step like " B" after "; " whose command becomes empty, throws and quietly ends
    ''' the rest of the script.
    ''' </summary>
    Public Shared Sub ExecuteScript(sScript As String)
        Try
            Dim sCommands As String() = sScript.Split(";"c)
            For Each sLine As String In sCommands
                Dim sCommand As String
                Dim sArgs As String() = Nothing
                If sLine.Contains(" ") Then
                    sCommand = sLine.Substring(0, sLine.IndexOf(" "))
                    sArgs = sLine.Substring(sLine.IndexOf(" ") + 1).Split(","c)
                Else
                    sCommand = sLine
                End If

                ExecuteCommand(CType([Enum].Parse(GetType(DiagnosticScriptCommand), sCommand), DiagnosticScriptCommand), sArgs)
            Next
        Catch e As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A command that needs arguments but gets none indexes a Nothing array. The resulting
    ''' exception is shown and rethrown, which stops ExecuteScript.
    ''' </summary>
    Private Shared Sub ExecuteCommand(iCommand As DiagnosticScriptCommand, sArgs As String())
        Try
            Select Case iCommand
                Case DiagnosticScriptCommand.GetAllCommands
                    For Each sCommand In [Enum].GetNames(GetType(DiagnosticScriptCommand))
                        frmDiagnosticConsole.AddLine(sCommand)
                    Next
                Case DiagnosticScriptCommand.OpenMinutes
                    ' A missing second argument throws an index error. A non-numeric value falls
                    ' back to 0.
                    App.OpenMinutes(M2Common.Util.TryParseInteger(sArgs(0), 0), M2Common.Util.TryParseInteger(sArgs(1), 0))
                Case DiagnosticScriptCommand.OpenAgenda
                    App.OpenAgenda(M2Common.Util.TryParseInteger(sArgs(0), 0), M2Common.Util.TryParseInteger(sArgs(1), 0))
                Case DiagnosticScriptCommand.SearchToday
                    App.OpenMeetingList()
                    ' The search runs from today to tomorrow, in the MM/d/yyyy format the meeting
                    ' list text boxes are given.
                    App.MeetingList.txtDateFrom.Text = DateTime.Now.ToString("MM/d/yyyy")
                    App.MeetingList.txtDateTo.Text = DateTime.Now.AddDays(1).ToString("MM/d/yyyy")
                Case DiagnosticScriptCommand.LaunchConsole
                    App.OpenDiagnosticConsole()
                Case DiagnosticScriptCommand.AutoFillFromAgenda, DiagnosticScriptCommand.StartEB
                    App.Minutes.ExecuteCommand(iCommand, sArgs)
                Case DiagnosticScriptCommand.SeekFast
                    CType(App.MediaViewer, IDiagnosticScriptHandler).ExecuteCommand(iCommand, sArgs)
                Case DiagnosticScriptCommand.StressLoadCache
                    ' StressLoadCache runs on a thread-pool thread, so the script continues
                    ' without waiting for it.
                    System.Threading.ThreadPool.QueueUserWorkItem(AddressOf StressLoadCache)
                Case DiagnosticScriptCommand.LaunchEBTester
                    Dim oForm As New frmEBTester()
                    oForm.Show()
                Case DiagnosticScriptCommand.StartEBClient
                    ' If the count can't be parsed, 1 client is started. Clients are numbered from
                    ' 0 to the count minus 1.
                    Dim iNum As Integer = M2Common.Util.TryParseInteger(sArgs(0), 1)
                    For x As Integer = 0 To iNum - 1
                        frmEBVoter.DiagnosticStart(x)
                    Next
                Case DiagnosticScriptCommand.StartEBKiosk
                    Dim oForm As New frmEBKiosk()
                    oForm.Show()
                Case DiagnosticScriptCommand.EBStats
                    ' Option Compare Text makes these subcommand matches case-insensitive. Any
                    ' other subcommand does nothing.
                    Select Case sArgs(0)
                        Case "SetThreshold"
                            Global.EBoardroom.EBStatistics.SetSnapshotThreshold(M2Common.Util.TryParseInteger(sArgs(1), 0))
                        Case "Output"
                            frmDiagnosticConsole.AddLine(Global.EBoardroom.EBStatistics.Output(M2Common.Util.TryParseInteger(sArgs(1), 0)))
                    End Select
                Case DiagnosticScriptCommand.TestRestAPI
                    ' The second argument is compared to "async" without regard to case. Any other
                    ' value runs the blocking check.
                    TestEncoderStatus(M2Common.Util.TryParseInteger(sArgs(0), 0), sArgs(1) = "async")
                Case DiagnosticScriptCommand.TestIntegration
                    App.IntegrationHelper.DoTest()
                Case DiagnosticScriptCommand.OpenOtherDocumentType
                    ' Integer.Parse throws on a non-numeric argument, unlike TryParseInteger, and
                    ' so ends the script.
                    Dim index As Integer = Integer.Parse(sArgs(0))
                    App.OpenDocumentType(index)
                Case DiagnosticScriptCommand.OpenDocument
                    Dim index As Integer = Integer.Parse(sArgs(0))
                    App.OpenDocument(index, 0)
                Case DiagnosticScriptCommand.OpenDocumentImport
                    App.OpenDocumentImport()
                Case Else
                    For Each oCurrentForm As Form In System.Windows.Forms.Application.OpenForms
                        Dim oHandler As IDiagnosticScriptHandler = TryCast(oCurrentForm, IDiagnosticScriptHandler)
                        If oHandler IsNot Nothing Then
                            ' The first form that accepts the command ends the search. The Return
                            ' also skips the two-second pause below.
                            If oHandler.ExecuteCommand(iCommand, sArgs) Then
                                Return
                            End If
                        End If
                    Next
            End Select
            ' Each handled command, and each command no form accepted, waits two seconds before
            ' the next script step.
            System.Threading.Thread.Sleep(2000)
        Catch e As Exception
            MsgBox("ScriptError " & e.Message & vbNewLine & e.StackTrace)
            ' Rethrowing lets ExecuteScript's catch stop the remaining steps after the message box
            ' is shown.
            Throw e
        End Try
    End Sub

    ''' <summary>
    ''' In sync mode the status is fetched with a blocking call. In async mode the callbacks write
    ''' either the status or the error message to the diagnostic console.
    ''' </summary>
    Private Shared Sub TestEncoderStatus(encoderid As Integer, async As Boolean)

        Dim remote As New EncoderPresentationServiceRemote(Data.Master.ConnectionInfo, Function() Data.Connected)

        If Not async Then
            Dim status As PresentationModels.MediaEncoderModels.EncoderStatusView
            status = remote.GetStatus(encoderid)

            frmDiagnosticConsole.AddLine(status.Status.ToString())
        Else
            remote.GetStatusAsync(encoderid,
                                  Sub(x As PresentationModels.MediaEncoderModels.EncoderStatusView) frmDiagnosticConsole.AddLine(x.Status.ToString()),
                                  Sub(x As Exception) frmDiagnosticConsole.AddLine(x.Message))
        End If

    End Sub

    ''' <summary>
    ''' Each lookup holds the lock on Data.Cache, and the loop sleeps 5 ms between lookups to keep
    ''' contending for it. The loop repeats while the looked-up UserID stays above 0.
    ''' </summary>
    Private Shared Sub StressLoadCache(state As [Object])
        Dim iUserID As Integer = Data.Master.CurrentUser.UserID
        Dim iRowID As Integer = iUserID
        While iRowID > 0
            SyncLock Data.Cache
                iRowID = 2
                iRowID = Data.Cache.UserAccount.FindByUserID(iUserID).UserID
            End SyncLock
            System.Threading.Thread.Sleep(5)
        End While
    End Sub

End Class
