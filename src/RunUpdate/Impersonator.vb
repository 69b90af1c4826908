' Runs work under another Windows account and supplies the helpers around it. Impersonator logs on
' with LogonUser, turns the logon token into an impersonation token with DuplicateToken, wraps it
' in a WindowsIdentity and impersonates it. UndoImpersonate reverts the thread and releases those
' objects in reverse order, so Impersonate must succeed before anything runs as the other user.
' The shared helpers test credentials, retry an operation under the configured auto-update
' account, or start a separate process with a logon. The Util module provides login splitting, OS
' and file-permission checks, blank tests, the download folder and decryption of stored strings.
Imports System.Security.Permissions
Public Class Impersonator
    Implements IDisposable
    ''' <summary>
    ''' Inside this class, Func(Of Boolean) refers to this nested parameterless delegate, which is
    ''' the type ImpersonateIfNeeded takes.
    ''' </summary>
    Delegate Function Func(Of T)() As T

    'use the unmanaged LogonUser function... reviewed the risks of using P/Invade... and acknowlede the risks lie in the user writing this changing the code keeping the interface
    ' 3rd Party 
    Private Declare Auto Function LogonUser Lib "advapi32.dll" (ByVal lpszUsername As String, _
                                                        ByVal lpszDomain As String, _
                                                        ByVal lpszPassword As String, _
                                                        ByVal dwLogonType As Integer, _
                                                       ByVal dwLogonProvider As Integer, _
                                                       ByRef phToken As IntPtr) As Boolean

    ''' <summary>
    ''' The ANSI entry point. It turns a Win32 error code into readable text for the logon failure
    ''' message.
    ''' </summary>
    Private Declare Function FormatMessage Lib "kernel32.dll" Alias "FormatMessageA" (ByVal dwFlags As Integer, _
                                                                             ByRef lpSource As IntPtr, _
                                                                             ByVal dwMessageId As Integer, _
                                                                             ByVal dwLanguageId As Integer, _
                                                                             ByRef lpBuffer As String, _
                                                                             ByVal nSize As Integer, _
                                                                             ByRef Arguments As IntPtr) As Integer

    Private Declare Auto Function CloseHandle Lib "kernel32.dll" (ByVal handle As IntPtr) As Boolean
    ''' <summary>
    ''' Makes an impersonation-level copy of the primary token from LogonUser, because
    ''' WindowsIdentity.Impersonate is given that copy.
    ''' </summary>
    Private Declare Auto Function DuplicateToken Lib "advapi32.dll" (ByVal ExistingTokenHandle As IntPtr, _
                                                                    ByVal SECURITY_IMPERSONATION_LEVEL As Integer, _
                                                                    ByRef DuplicateTokenHandle As IntPtr) As Boolean


    'Function to get error msg from DWORD
    Private Shared Function GetErrorMessage(ByVal errorCode As Integer) As String
        ' With this flag, the system allocates the message buffer itself instead of filling a
        ' caller buffer.
        Dim FORMAT_MESSAGE_ALLOCATE_BUFFER As Int32 = &H100
        Dim FORMAT_MESSAGE_IGNORE_INSERTS As Int32 = &H200
        ' This flag takes the text from the system message table for the given code.
        ' IGNORE_INSERTS leaves any placeholders in it unexpanded.
        Dim FORMAT_MESSAGE_FROM_SYSTEM As Int32 = &H1000

        ' With ALLOCATE_BUFFER, this size is the minimum number of characters to allocate, not a
        ' limit.
        Dim messageSize As Int32 = 255
        Dim lpMsgBuf As String
        Dim dwFlags As Int32 = FORMAT_MESSAGE_ALLOCATE_BUFFER Or FORMAT_MESSAGE_FROM_SYSTEM Or FORMAT_MESSAGE_IGNORE_INSERTS

        Dim ptrlpSource As IntPtr = IntPtr.Zero
        Dim prtArguments As IntPtr = IntPtr.Zero

        ' A language ID of 0 lets the system choose the message language.
        Dim retVal As Int32 = FormatMessage(dwFlags, ptrlpSource, errorCode, 0, lpMsgBuf, messageSize, prtArguments)
        ' FormatMessage returns the number of characters written. A result of zero means no text
        ' was produced.
        If 0 = retVal Then
            Throw New Exception("Failed to format message for error code " + errorCode.ToString() + ". ")
        End If

        Return lpMsgBuf
    End Function

    Private Const LOGON32_PROVIDER_DEFAULT As Integer = 0         ' This parameter causes LogonUser to create a primary token.
    ''' <summary>
    ''' LogonUser logon type 2 (interactive), used both for impersonation and for the CanLogon
    ''' checks.
    ''' </summary>
    Private Const LOGON32_LOGON_INTERACTIVE As Integer = 2
    ''' <summary>
    ''' Impersonation level 2, passed to DuplicateToken so the copy can be used for impersonation.
    ''' </summary>
    Private Const SecurityImpersonation As Integer = 2

    ''' <summary>
    ''' msFullLogin is used only in the logon failure message.
    ''' </summary>
    Private msFullLogin As String
    Private msDomain As String
    Private msUserName As String
    Private msPassword As String
    ''' <summary>
    ''' This instance owns both token handles from Impersonate until UndoImpersonate closes them.
    ''' </summary>
    Private moTokenHandle As IntPtr
    Private moDupTokenHandle As IntPtr
    Private moWinIdentity As System.Security.Principal.WindowsIdentity
    Private moImpContext As System.Security.Principal.WindowsImpersonationContext

    Public Sub New(ByVal DomainAndUserName As String, ByVal Password As String)
        msFullLogin = DomainAndUserName
        Util.SplitLogin(DomainAndUserName, msDomain, msUserName)
        msPassword = Password
    End Sub

    Public Sub New(ByVal Domain As String, ByVal UserName As String, ByVal Password As String)
        msFullLogin = Domain & "\" & UserName
        msDomain = Domain
        msUserName = UserName
        msPassword = Password
    End Sub

    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' The flag is ignored. Each call reverts any impersonation and then clears the stored
    ''' credentials, so Impersonate on a disposed instance passes Nothing to LogonUser.
    ''' </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        UndoImpersonate()
        msPassword = Nothing
        msUserName = Nothing
        msDomain = Nothing
        msFullLogin = Nothing
    End Sub

    Public ReadOnly Property Domain() As String
        Get
            Return msDomain
        End Get
    End Property

    Public ReadOnly Property UserName() As String
        Get
            Return msUserName
        End Get
    End Property

    Public ReadOnly Property Password() As String
        Get
            Return msPassword
        End Get
    End Property

    ''' <summary>
    ''' True from a successful Impersonate until UndoImpersonate clears the context.
    ''' </summary>
    Public ReadOnly Property IsImpersonating() As Boolean
        Get
            Return moImpContext IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property WinIdentity() As System.Security.Principal.WindowsIdentity
        Get
            Return moWinIdentity
        End Get
    End Property

    Public ReadOnly Property ImpersontingContext() As System.Security.Principal.WindowsImpersonationContext
        Get
            Return moImpContext
        End Get
    End Property

    ''' <summary>
    ''' Checks credentials by really impersonating. It returns False on any exception, and the
    ''' Finally block always reverts, so the caller never stays impersonated. A message box appears
    ''' only when fShowMessage is set.
    ''' </summary>
    Public Shared Function Test(ByVal sUsername As String, ByVal sPassword As String, ByVal fShowMessage As Boolean) As Boolean
        Dim oImpersonator As Impersonator = Nothing
        Try
            oImpersonator = New Impersonator(sUsername, sPassword)
            oImpersonator.Impersonate()
            If fShowMessage Then
                MsgBox("Username and Password Properly Authenticated.", MsgBoxStyle.Information, "Successful Authentication")
            End If
            Return True
        Catch ex As Exception
            If fShowMessage Then
                MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Invalid Credentials")
            End If
            Return False
        Finally
            If oImpersonator IsNot Nothing Then
                oImpersonator.UndoImpersonate()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs oMethod under the current identity first. Only a False result or an exception (which is
    ''' swallowed) leads to a second run under the configured account. With fAlwaysImpersonate set,
    ''' oMethod runs once and only impersonated.
    ''' </summary>
    Public Shared Function ImpersonateIfNeeded(ByVal oMethod As Func(Of Boolean), Optional ByVal fAlwaysImpersonate As Boolean = False) As Boolean
        Try
            If fAlwaysImpersonate = False Then
                If oMethod() Then Return True
            End If
        Catch ex As Exception
        End Try

        ' Couldn't perform the function without... Impersonating!
        Dim oImpersonator As Impersonator = Nothing
        ' On Windows versions before XP, no impersonated retry is attempted and the result is
        ' False.
        If Util.IsXPOrHigher = False Then
            Return False
        End If
        Try
            ' No configured run-as user name means no retry, and the result is False.
            If Util.Empty(MinuteTraqSettings.AutoUpdateRunAsUserName(True)) Then
                Return False
            End If
            oImpersonator = New Impersonator(MinuteTraqSettings.AutoUpdateRunAsUserName(True), MinuteTraqSettings.AutoUpdateRunAsPassword)
            ' usernames and passwords provided from M2's AES encryption should be compatible cross-platform (All of .Net and lower)
            oImpersonator.Impersonate()
            Return oMethod()
        Catch ex As Exception
            ' "Unable to Logon" is the start of the message Impersonate throws on a rejected
            ' logon. That case and a bad-password message become a message pointing to the agency
            ' settings. Every other exception is rethrown.
            If ex.Message.Contains("bad password") Or ex.Message.Contains("Unable to Logon") Then
                Throw New Exception("Unable to impersonate using the credentials supplied in the Agency Settings. Please contact your administrator for assistance.")
            End If
            Throw ex
        Finally
            ' Impersonation is reverted whether oMethod returned, threw or the logon failed.
            If oImpersonator IsNot Nothing Then
                oImpersonator.UndoImpersonate()
            End If
        End Try
    End Function

    Public Shared Function CanLogon(ByVal DomainAndUserName As String, ByVal Password As String) As Boolean
        Dim sDomain As String = Nothing
        Dim sUserName As String = Nothing

        ' A blank login or password gives False at once, so no Win32 logon is tried.
        If Empty(DomainAndUserName) Then Return False
        If Empty(Password) Then Return False

        SplitLogin(DomainAndUserName, sDomain, sUserName)
        Return CanLogon(sDomain, sUserName, Password)
    End Function

    Public Shared Function CanLogon(ByVal Domain As String, ByVal UserName As String, ByVal Password As String) As Boolean
        ' Logon to network
        Dim TokenHandle As New IntPtr(0)
        ' The logon only tests whether the credentials are accepted. Its token is closed straight
        ' away and never used.
        Dim fLoggedOn As Boolean = LogonUser(UserName, Domain, Password, LOGON32_LOGON_INTERACTIVE, LOGON32_PROVIDER_DEFAULT, TokenHandle)

        ' Close any newly-opened handle
        If TokenHandle <> IntPtr.Zero Then
            CloseHandle(TokenHandle)
        End If

        Return fLoggedOn
    End Function

    Public Function CanLogon() As Boolean
        ' While impersonating, the credentials are already proven, so no second logon is made.
        If IsImpersonating Then
            Return True
        End If
        Return CanLogon(msDomain, msUserName, msPassword)
    End Function

    <PermissionSetAttribute(SecurityAction.Demand, Name:="FullTrust")> _
    Public Sub Impersonate()
        'Set token to its minimum state
        moTokenHandle = New IntPtr(0)
        ' Both handles start at zero, so a failed LogonUser or DuplicateToken leaves nothing for
        ' UndoImpersonate to close.
        moTokenHandle = IntPtr.Zero
        'Set duptoken to its minimum state
        moDupTokenHandle = New IntPtr(0)
        moDupTokenHandle = IntPtr.Zero

        ' The message carries the full login and the system text for the last Win32 error, which
        ' ImpersonateIfNeeded recognises by its opening words.
        If Not LogonUser(msUserName, msDomain, msPassword, LOGON32_LOGON_INTERACTIVE, LOGON32_PROVIDER_DEFAULT, moTokenHandle) Then
            Throw New System.Exception("Unable to Logon as User : " & _
                                        msFullLogin & vbCrLf & GetErrorMessage(System.Runtime.InteropServices.Marshal.GetLastWin32Error()))
        End If

        ' On failure the logon token is closed here, because the exception stops UndoImpersonate
        ' from being reached through this path. On success, both handles stay open until
        ' UndoImpersonate.
        If Not DuplicateToken(moTokenHandle, SecurityImpersonation, moDupTokenHandle) Then
            CloseHandle(moTokenHandle)
            moTokenHandle = IntPtr.Zero
            Throw New System.Exception("Unable to duplicate Security Impersonation token.")
        End If

        ' Create New WindowsIdentity
        moWinIdentity = New System.Security.Principal.WindowsIdentity(moDupTokenHandle)

        ' Turn Token into valid Context.
        moImpContext = moWinIdentity.Impersonate()
    End Sub

    ''' <summary>
    ''' Can be called when not impersonating, or more than once, because each step checks before
    ''' releasing and then resets its field. The thread identity is reverted before the identity and
    ''' tokens behind it are released.
    ''' </summary>
    Public Sub UndoImpersonate()
        If moImpContext IsNot Nothing Then
            moImpContext.Undo()
        End If

        moImpContext = Nothing
        If moWinIdentity IsNot Nothing Then
            moWinIdentity.Dispose()
        End If
        moWinIdentity = Nothing

        'Free Duplicate Token Handle
        If moDupTokenHandle <> IntPtr.Zero Then
            CloseHandle(moDupTokenHandle)
        End If
        ' New IntPtr is zero, so a second call will not close the handle again.
        moDupTokenHandle = New IntPtr

        'Free Token Handle
        If moTokenHandle <> IntPtr.Zero Then
            CloseHandle(moTokenHandle)
        End If
        moTokenHandle = New IntPtr
    End Sub

#Region " Run As Someone Else "

    ''' <summary>
    ''' Filled by CreateProcessWithLogonW with the new process and thread handles, which the caller
    ''' must close.
    ''' </summary>
    Friend Structure ProcessInformation
        Public process As IntPtr
        Public thread As IntPtr
        Public processId As Integer
        Public threadId As Integer
    End Structure

    ' this can run with access less than admin.
    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential, CharSet:=Runtime.InteropServices.CharSet.Auto)> _
    Public Structure StartupInfo
        ''' <summary>
        ''' LaunchProcessAsUser passes Nothing for this structure, so every field arrives as zero or
        ''' Nothing.
        ''' </summary>
        Public cb As Integer
        Public reserved As String
        Public desktop As String
        Public title As String
        Public x As Integer
        Public y As Integer
        Public xSize As Integer
        Public ySize As Integer
        Public xCountChars As Integer
        Public yCountChars As Integer
        Public fillAttribute As Integer
        Public flags As Integer
        Public showWindow As UInt16
        Public reserved2 As UInt16
        Public reserved3 As Byte
        Public stdInput As IntPtr
        Public stdOutput As IntPtr
        Public stdError As IntPtr
    End Structure

    ''' <summary>
    ''' The Unicode entry point with SetLastError, so a failing call leaves the error code for
    ''' Win32Exception to read.
    ''' </summary>
    <Runtime.InteropServices.DllImport("advapi32.dll", EntryPoint:="CreateProcessWithLogonW", CharSet:=Runtime.InteropServices.CharSet.Unicode, SetLastError:=True)> _
    Private Shared Function CreateProcessWithLogonW( _
                                 ByVal userName As String, _
                                 ByVal domain As String, _
                                 ByVal password As String, _
                                 ByVal logonFlags As UInteger, _
                                 ByVal applicationName As String, _
                                 ByVal commandLine As String, _
                                 ByVal creationFlags As UInteger, _
                                 ByVal environment As UInteger, _
                                 ByVal currentDirectory As String, _
                                 ByRef startupInfo As StartupInfo, _
                                 ByRef processInformation As ProcessInformation) As Boolean
    End Function

    Public Shared Sub LaunchProcessAsUser(ByVal sUsername As String, ByVal sPassword As String, ByVal sProgram As String, ByVal sCommandLine As String)
        Dim sDomain As String = ""
        Util.SplitLogin(sUsername, sDomain, sUsername)
        Dim poProcInfo As ProcessInformation
        Try
            'http://www.codeproject.com/KB/system/RunAsUser.aspx
            'https://msdn.microsoft.com/en-us/library/windows/desktop/ms682434(v=vs.85).aspx
            ' CreateProcessWithLogonW
            If CreateProcessWithLogonW(sUsername, sDomain, sPassword, 1, sProgram, sCommandLine, 0, 0, Nothing, Nothing, poProcInfo) Then
                ' The handles are closed at once, and the new process keeps running; it is not
                ' waited on.
                CloseHandle(poProcInfo.thread)
                CloseHandle(poProcInfo.process)
            Else
                ' The parameterless Win32Exception takes the last Win32 error code and its system
                ' message.
                Throw New System.ComponentModel.Win32Exception()
            End If
        Catch ex As Exception
            Throw New System.Exception("Unable to launch process as " & sUsername & vbCr & ex.Message)
        End Try
    End Sub
#End Region

End Class

Module Util
    Public ReadOnly Property IsAttemptingRunAs As Boolean
        Get
            ' This match is case-sensitive and runs on the whole command line, program path
            ' included.
            Return System.Environment.CommandLine.Contains("runas")
        End Get
    End Property

    Public ReadOnly Property IsLaunchingProcessAsUser As Boolean
        Get
            ' Lowercased first, so this match is case-insensitive.
            Return System.Environment.CommandLine.ToLower.Contains("cpwlw")
        End Get
    End Property

    Public Function IsInRole(ByVal role As System.Security.Principal.WindowsBuiltInRole) As Boolean
        ' Checks the identity of the current thread or process, which is the impersonated user
        ' while impersonating.
        Dim identity = System.Security.Principal.WindowsIdentity.GetCurrent()
        Dim principal As System.Security.Principal.WindowsPrincipal = New System.Security.Principal.WindowsPrincipal(identity)
        Return principal.IsInRole(role)
    End Function

    Public Sub SplitLogin(ByVal FullLogin As String, ByRef Domain As String, ByRef UserName As String)
        Dim iPos As Integer
        If FullLogin.IndexOf("@") > 0 Then
            iPos = FullLogin.LastIndexOf("@")
            UserName = FullLogin.Substring(0, iPos)
            Domain = FullLogin.Substring(iPos + 1)
        ElseIf FullLogin.IndexOf("\") > 0 Then
            iPos = FullLogin.LastIndexOf("\")
            UserName = FullLogin.Substring(iPos + 1)
            Domain = FullLogin.Substring(0, iPos)
        Else
            UserName = FullLogin
            Domain = System.Environment.MachineName
        End If
    End Sub

    Public Function IsXPOrHigher() As Boolean
        Dim oInfo As OperatingSystem = Environment.OSVersion
        ' True for NT-family Windows at version 5.1 or later.
        Return oInfo.Platform = PlatformID.Win32NT AndAlso oInfo.Version.CompareTo(New Version(5, 1)) >= 0
    End Function

    Public Function HasWritePermissions(ByVal sPath As String) As Boolean
        Try
            If Empty(sPath) Then Return False
            ' FileMode.Open never creates the file, so a missing file gives False instead of a new
            ' empty file. Sharing ReadWrite lets the open succeed beside other readers and
            ' writers.
            Dim oStream As New System.IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.ReadWrite)
            oStream.Close()
            Return True
        Catch e As System.UnauthorizedAccessException
            Return False
        Catch es As System.IO.FileNotFoundException
            Return False
        Catch esd As System.IO.DirectoryNotFoundException
            Return False
        Catch ess As System.IO.IOException ' if file is locked, an exception is raised, but permissions are fine. 
            Return True
        Catch exxx As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Nothing, an empty string or whitespace only all count as empty. For example, "  " gives
    ''' True.
    ''' </summary>
    Public Function Empty(ByVal Val As String) As Boolean
        If Val Is Nothing Then
            Return True
        ElseIf Val.Trim().Length = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function Empty(ByVal Val As Array) As Boolean
        If Val Is Nothing Then
            Return True
        ElseIf Val.Length = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Public ReadOnly Property DownloadedUpdateFolderPath() As String
        Get
            ' A fixed two-level folder under the roaming application data folder. It is created on
            ' first use, and the startup folder is used if creation fails.
            Dim sFolder As String = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "MIBEVEL", "MinuteTraq")
            If System.IO.Directory.Exists(sFolder) = False Then
                Try
                    sFolder = System.IO.Directory.CreateDirectory(sFolder).FullName
                Catch ex As Exception
                    Return System.Windows.Forms.Application.StartupPath
                End Try
            End If
            Return sFolder
        End Get
    End Property

    ' The code for these functions comes from AESCrypto.vb
    Private Function CreateKeyFromPassword(ByVal Password As String) As Byte()
        ' SHA-256 of the UTF-8 password gives 32 bytes, which become a 256-bit Rijndael key.
        Dim oSHA256 As New System.Security.Cryptography.SHA256Managed
        Dim oKeyByteArray As Byte() = New System.Text.UTF8Encoding().GetBytes(Password)
        Return oSHA256.ComputeHash(oKeyByteArray)
    End Function

    ''' <summary>
    ''' Data is Base64 text. Its UTF-8 bytes go to DecryptData, which decodes the Base64 before
    ''' decrypting. A blank password, blank data or an empty result gives an empty string.
    ''' </summary>
    Public Function DecryptString(ByVal Data As String, ByVal Password As String) As String
        If Password Is Nothing OrElse Password = String.Empty Then
            Return String.Empty
        End If
        If Data Is Nothing OrElse Data = String.Empty Then
            Return String.Empty
        End If

        Dim data_after_decryption As Byte() = DecryptData(System.Text.Encoding.UTF8.GetBytes(Data), Password)
        If Empty(data_after_decryption) = True Then Return String.Empty
        Return System.Text.Encoding.UTF8.GetString(data_after_decryption, 0, data_after_decryption.Length)
    End Function

    Public Function DecryptData(ByVal Data As Byte(), ByVal Password As String) As Byte()
        If Password Is Nothing OrElse Password = String.Empty Then
            Return Nothing
        End If
        If Data Is Nothing OrElse Data.Length = 0 Then
            Return Nothing
        End If

        Dim rijn_key As System.Security.Cryptography.Rijndael = System.Security.Cryptography.Rijndael.Create()
        rijn_key.Key = CreateKeyFromPassword(Password)
        rijn_key.GenerateIV()
        rijn_key.Mode = Security.Cryptography.CipherMode.ECB
        ' PKCS7 padding is removed from the last block when the decryptor finishes.
        rijn_key.Padding = Security.Cryptography.PaddingMode.PKCS7

        Dim decrypted_data_buffer As New System.IO.MemoryStream
        Dim decrypt_stream As New System.Security.Cryptography.CryptoStream(decrypted_data_buffer, _
                                                                            rijn_key.CreateDecryptor, _
                                                                            Security.Cryptography.CryptoStreamMode.Write)

        ' Writes flow through outputStream (Base64 decode), then decrypt_stream (decrypt), then
        ' the memory buffer.
        Dim outputStream As New System.Security.Cryptography.CryptoStream(decrypt_stream, _
                                                                          New System.Security.Cryptography.FromBase64Transform, _
                                                                          Security.Cryptography.CryptoStreamMode.Write)
        outputStream.Write(Data, 0, Data.Length)
        ' Closing the outer stream flushes the final blocks through both transforms, so the buffer
        ' is read only after this.
        outputStream.Close()
        Return decrypted_data_buffer.ToArray
    End Function

    <DebuggerStepThrough()> _
    Public Function Ne(ByVal Val As Object, Optional ByVal ValIfNull As Object = "") As Object
        ' Nothing, DBNull, or a date whose ticks are zero all give ValIfNull, which defaults to an
        ' empty string. IsDate also accepts date strings, so "0001-01-01" returns ValIfNull, while
        ' any other value is returned unchanged.
        If Val Is Nothing Then
            Return ValIfNull
        ElseIf Val Is DBNull.Value Then
            Return ValIfNull
        End If
        If IsDate(Val) Then
            If CDate(Val).Ticks = 0 Then Return ValIfNull
        End If
        Return Val
    End Function

End Module
