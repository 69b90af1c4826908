' Chooses which PDF viewer control file to register and registers it with regsvr32 after a load
' failure. UseFoxit reads the command line once and caches the answer. ShouldTryToRegisterViewer
' matches the exception message against known load errors. RegisterViewer runs an elevated
' regsvr32 and sets the flag that makes ShouldTryToRegisterViewer return False from then on.
Imports Microsoft.Win32
Imports System.IO

Module PDFViewerRegistration

#Region "Member variables"
    Private mUseFoxit As Boolean?
    Private mTriedToRegisterPDFViewer As Boolean
    Private Const _FoxitActiveXGuid As String = "{B0B1B6D4-2556-4F48-B324-9A3C989E6296}"
#End Region


    Property TriedToRegisterPDFViewer As Boolean
        Get
            Return mTriedToRegisterPDFViewer
        End Get
        Private Set(value As Boolean)
            mTriedToRegisterPDFViewer = value
        End Set
    End Property


    ReadOnly Property UseFoxit As Boolean
        Get
            ' Cached after the first read. Upper-casing makes the switch match in any case,
            ' anywhere on the command line.
            If Not mUseFoxit.HasValue Then
                Dim commandLine As String = Environment.CommandLine.ToUpper()
                mUseFoxit = commandLine.Contains("-ENABLEANNOTATIONS")
            End If

            Return CBool(mUseFoxit)

        End Get
    End Property

    ReadOnly Property IsFoxitRegistered
        Get
            Try
                ' Any registry error counts as not registered.
                Return (IsAlreadyRegistered(_FoxitActiveXGuid))
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property


    Public Function ShouldTryToRegisterViewer(ex As Exception) As Boolean
        ' Once a registration has been attempted, no error triggers another.
        If TriedToRegisterPDFViewer Then Return False

        Return (ex.Message.Contains("PDF Viewer failed to load") _
                    Or ex.Message.Contains("Class not registered") _
                    Or ex.Message.Contains("HRESULT: 0x8007007E"))
    End Function


    Public Sub RegisterViewer(Optional useFoxitOverride As Boolean = False)
        Dim registerPath As String

        ' The override picks the FoxitPDFViewer file even when the command-line switch is absent.
        If useFoxitOverride OrElse UseFoxit Then
            registerPath = Path.Combine(Application.StartupPath, FoxitPDFViewer.OCXName)
        Else
            registerPath = Path.Combine(Application.StartupPath, PDFViewer.OCXName)
        End If

        ' A missing file leaves TriedToRegisterPDFViewer False, so a later failure can try again.
        If Not File.Exists(registerPath) Then
            MsgBox("The PDF Viewer control file could not be found." & vbCrLf & vbCrLf & registerPath, MsgBoxStyle.Exclamation, "Unable to Register PDF Viewer")
        Else
            Dim dllName As String = "regsvr32.exe"
            Dim arguments As String = "/s " & Chr(34) & registerPath & Chr(34)
            frmDiagnosticConsole.AddLine("Registering dll: " & dllName & " " & arguments)


            Dim info As New ProcessStartInfo
            info.UseShellExecute = True
            ' With UseShellExecute, the runas verb asks Windows to elevate regsvr32; /s suppresses
            ' its dialogs.
            info.Verb = "runas"
            info.FileName = dllName
            info.Arguments = arguments

            Using proc As Process = Process.Start(info)

                ' Waiting up to one second for the thing to exit
                proc.WaitForExit(1000)
            End Using

            ' Set after at most a one-second wait, whatever the exit code.
            TriedToRegisterPDFViewer = True
        End If
    End Sub

    Private Function IsAlreadyRegistered(clsid As String) As Boolean
        Using rootKey As RegistryKey = Registry.ClassesRoot
            ' The control counts as registered when a TypeLib subkey named by the id exists under
            ' HKEY_CLASSES_ROOT.
            Using subKey As RegistryKey = rootKey.OpenSubKey("TypeLib\" & clsid)
                If subKey IsNot Nothing Then
                    Return True
                End If
            End Using
            Return False
        End Using
    End Function

End Module
