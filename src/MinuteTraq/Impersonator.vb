Imports M2Common
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.Security.Principal

''' <summary>
''' Logs on with a Windows account and impersonates it on the current thread until UndoImpersonate
''' or Dispose reverts it.
''' </summary>
Public Class Impersonator
    Implements IDisposable

    Private msFullLogin As String
    Private msDomain As String
    Private msUserName As String
    Private msPassword As String

    'Call Declarations (Import)
    Private Declare Auto Function LogonUser _
    Lib "advapi32.dll" (ByVal lpszUsername As String, _
                        ByVal lpszDomain As String, _
                        ByVal lpszPassword As String, _
                        ByVal dwLogonType As Integer, _
                        ByVal dwLogonProvider As Integer, _
                        ByRef phToken As IntPtr) As Boolean

    'FormatMessage declaration
    <DllImport("kernel32.dll")> _
    Private Shared Function FormatMessage( _
       ByVal dwFlags As Integer, _
       ByRef lpSource As IntPtr, _
       ByVal dwMessageId As Integer, _
       ByVal dwLanguageId As Integer, _
       ByRef lpBuffer As String, _
       ByVal nSize As Integer, _
       ByRef Arguments As IntPtr) _
    As Integer

    End Function

    ''' <summary> Closes handles created by LogonUser to fix memory leak </summary>
    <DllImport("kernel32.dll", EntryPoint:="CloseHandle", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function CloseHandle(ByVal handle As IntPtr) As Boolean

    End Function

    ''' <summary>
    ''' Standard Win32 values passed to LogonUser and DuplicateToken.
    ''' </summary>
    Private Const LOGON32_PROVIDER_DEFAULT As Integer = 0
    ''' <summary>
    ''' This logon type is intended for users who will be interactively using the computer, such as a user being logged on by a terminal server, remote shell, or similar process. This logon type has the additional expense of caching logon information for disconnected operations; therefore, it is inappropriate for some client/server applications, such as a mail server.
    ''' </summary>
    Private Const LOGON32_LOGON_INTERACTIVE As Integer = 2
    Private Const SecurityImpersonation As Integer = 2

    <DllImport("advapi32.dll", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function DuplicateToken(ByVal ExistingTokenHandle As IntPtr, _
                                           ByVal SECURITY_IMPERSONATION_LEVEL As Integer, _
                                           ByRef DuplicateTokenHandle As IntPtr) _
                                           As Boolean

    End Function

    ''' <summary>
    ''' Throws when the system has no text for the code, so a caller building an error message
    ''' receives this exception instead.
    ''' </summary>
    Private Shared Function GetErrorMessage(ByVal errorCode As Integer) As String

        Dim FORMAT_MESSAGE_ALLOCATE_BUFFER As Integer = &H100
        Dim FORMAT_MESSAGE_IGNORE_INSERTS As Integer = &H200
        Dim FORMAT_MESSAGE_FROM_SYSTEM As Integer = &H1000
        Dim msgSize As Integer = 255
        Dim lpMsgBuf As String = Nothing
        Dim dwFlags As Integer = FORMAT_MESSAGE_ALLOCATE_BUFFER Or FORMAT_MESSAGE_FROM_SYSTEM Or FORMAT_MESSAGE_IGNORE_INSERTS

        Dim lpSource As IntPtr = IntPtr.Zero
        Dim lpArguments As IntPtr = IntPtr.Zero

        'Call the format message api
        Dim retVal As Integer = FormatMessage(dwFlags, _
                                              lpSource, _
                                              errorCode, _
                                              0, _
                                              lpMsgBuf, _
                                              msgSize, _
                                              lpArguments)

        'If 0 is returned an error occured
        If retVal = 0 Then
            Throw New System.Exception("Failed to format message for error code " & errorCode.ToString & ". ")
        End If

        Return lpMsgBuf

    End Function

    Public Sub New(ByVal DomainAndUserName As String, ByVal Password As String)
        ' The combined login is kept only for error text.
        Me.msFullLogin = DomainAndUserName
        Util.SplitLogin(DomainAndUserName, msDomain, msUserName)
        Me.msPassword = Password
    End Sub

    Public Sub New(ByVal Domain As String, ByVal UserName As String, ByVal Password As String)
        ' Builds the "Domain\UserName" form used only in error text.
        Me.msFullLogin = Domain & "\" & UserName
        Me.msDomain = Domain
        Me.msUserName = UserName
        Me.msPassword = Password
    End Sub

    ''' <summary>
    ''' Releases resources.
    ''' </summary>
    ''' <remarks>This calls the protected Dispose method, passing in True.
    ''' It then calls GC.SuppressFinalize so the Garbage Collector won't 
    ''' try to call it again.  In addition it does not create the method
    ''' ~Impersonator since it is included in the protected Dispose method
    ''' and does not require a destructor since it does not implement the
    ''' unmanaged resources directly.</remarks>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The disposing flag is ignored; both paths revert impersonation and clear the stored
        ' credentials.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Releases resources.  This is a protected member.
    ''' </summary>
    ''' <param name="disposing"></param>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        'Get rid of unmanaged resources
        UndoImpersonate()
        msPassword = Nothing
        msUserName = Nothing
        msDomain = Nothing
        msFullLogin = Nothing
    End Sub

    Public ReadOnly Property Domain As String
        Get
            Return msDomain
        End Get
    End Property

    Public ReadOnly Property UserName As String
        Get
            Return msUserName
        End Get
    End Property

    Public ReadOnly Property Password As String
        Get
            Return msPassword
        End Get
    End Property

    Public ReadOnly Property IsImpersonating As Boolean
        Get
            ' True only between a successful Impersonate and the next UndoImpersonate.
            Return Not (moImpContext Is Nothing)
        End Get
    End Property

    Public ReadOnly Property WinIdentity As WindowsIdentity
        Get
            Return moWinIdentity
        End Get
    End Property

    Public ReadOnly Property ImpersontingContext As WindowsImpersonationContext
        Get
            Return moImpContext
        End Get
    End Property

    Dim moTokenHandle As IntPtr
    Dim moDupTokenHandle As IntPtr
    Dim moWinIdentity As WindowsIdentity
    Dim moImpContext As WindowsImpersonationContext

    ''' <summary>
    ''' ImpersonateIfNeeded takes this nested delegate type rather than System.Func.
    ''' </summary>
    Delegate Function Func(Of T)() As T

    ''' <summary>Determines whether the username and password are valid.</summary>
    ''' <param name="sUsername">Ex. CORP\UserName</param>
    Public Shared Function Test(sUsername As String, sPassword As String, fShowMessage As Boolean) As Boolean
        Dim impersonator As Impersonator

        impersonator = Nothing
        Try
            ' This performs a full impersonation, so success needs both LogonUser and
            ' DuplicateToken; the Finally always reverts it.
            impersonator = New Impersonator(sUsername, sPassword)
            impersonator.Impersonate()

            If fShowMessage Then
                MsgBox("Username and Password Properly Authenticated.", MsgBoxStyle.Information, "Successful Authentication")
            End If

            Return True
        Catch exp As Exception
            If fShowMessage Then
                MsgBox(exp.Message, MsgBoxStyle.Exclamation, "Invalid Credentials")
            End If

            Return False
        Finally
            If impersonator IsNot Nothing Then
                impersonator.UndoImpersonate()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Runs oMethod under the current account first, then again under the configured account if it
    ''' returned False or threw, so oMethod must tolerate a second run after partial work.
    ''' </summary>
    Public Shared Function ImpersonateIfNeeded(oMethod As Func(Of Boolean), sOperation As String, Optional fAlwaysImpersonate As Boolean = False) As Boolean
        Dim impersonator As Impersonator

        Try
            If Not fAlwaysImpersonate Then
                If oMethod() Then
                    Return True
                End If
            End If
        Catch exp As Exception
            'Ignore error and try again impersonating.
        End Try

        impersonator = Nothing
        ' Returns False without retrying when the OS check fails or no account is configured.
        If Not Util.IsXPOrHigher Then Return False

        Try
            Main.App.DebugLog("Impersonating: " & Main.App.AutoUpdateRunAsDomainUser)

            If Util.Empty(Main.App.AutoUpdateRunAsDomainUser) Then Return False

            impersonator = New Impersonator(Main.App.AutoUpdateRunAsDomainUser, Main.App.AutoUpdateRunAsPassword)
            impersonator.Impersonate()
            Return oMethod()
        Catch exp As Exception
            Main.App.DebugLog("Error impersonating:" & exp.Message)

            ' Matches the text thrown by Impersonate; changing that message changes this branch.
            ' This path shows a warning and returns False.
            If exp.Message.Contains("bad password") Or exp.Message.Contains("Unable to Logon") Then
                MsgBox("It appears your user account may not have permissions to " & sOperation & "." & vbCr & Main.ProgramName & " will attempt to perform this operation anyway, but you may recieve errors.", , "Permission Required")
            Else
                Throw exp
            End If
        Finally
            ' Impersonation is reverted even after the Return above, so the caller continues under
            ' its own identity.
            If impersonator IsNot Nothing Then
                impersonator.UndoImpersonate()
            End If
        End Try
    End Function

    ''' <summary>Determines whether the username and password are valid.</summary>
    ''' <param name="DomainAndUserName">Ex. CORP\UserName</param>
    Public Shared Function CanLogon(DomainAndUserName As String, Password As String) As Boolean
        Dim ntdomain As String
        Dim username As String

        ntdomain = Nothing
        username = Nothing

        Util.SplitLogin(DomainAndUserName, ntdomain, username)
        Return CanLogon(ntdomain, username, Password)
    End Function

    ''' <summary>Determines whether the username and password are valid.</summary>
    Public Shared Function CanLogon(Domain As String, UserName As String, Password As String) As Boolean
        ' Only validates the credentials; the token is closed at once and no impersonation takes
        ' place.
        Dim LogonType As Integer = LOGON32_LOGON_INTERACTIVE
        Dim TokenHandle As New IntPtr(0)
        Dim bReturn As Boolean

        bReturn = LogonUser(UserName, Domain, Password, LogonType, LOGON32_PROVIDER_DEFAULT, TokenHandle)

        'If the Logon is successful; then close handle to fix memory leak
        If TokenHandle <> IntPtr.Zero Then CloseHandle(TokenHandle)
        Return bReturn
    End Function

    ''' <summary>Determines whether the username and password are valid.</summary>
    Public Function CanLogon() As Boolean
        If Me.IsImpersonating Then
            ' An active impersonation already proves the credentials, so no new logon is made.
            Return True
        Else
            Return CanLogon(msDomain, msUserName, msPassword)
        End If
    End Function

    ''' <summary>
    ''' Impersonates with the given domain/username/password
    ''' </summary>
    ''' <remarks>Throws an exception if the password or domain name is incorrect.</remarks>
    <PermissionSet(SecurityAction.Demand, name:="FullTrust")>
    Public Sub Impersonate()
        Dim LogonType As Integer = LOGON32_LOGON_INTERACTIVE
        moTokenHandle = New IntPtr(0)
        moTokenHandle = IntPtr.Zero

        moDupTokenHandle = New IntPtr(0)
        moDupTokenHandle = IntPtr.Zero

        ' The message starts with "Unable to Logon", which ImpersonateIfNeeded matches.
        If Not LogonUser(msUserName, msDomain, msPassword, LogonType, LOGON32_PROVIDER_DEFAULT, moTokenHandle) Then
            Throw New System.Exception("Unable to Logon as User : " & msFullLogin & vbCr & vbLf & Impersonator.GetErrorMessage(Marshal.GetLastWin32Error()))
        End If

        ' Creates a new logon token duplicate with the appropriate privileges to create a new process (i.e. it is useful for impersonation)
        If Not DuplicateToken(moTokenHandle, _
                              SecurityImpersonation, _
                              moDupTokenHandle) Then
            ' Closes the first token before throwing; the duplicate handle stays zero.
            CloseHandle(moTokenHandle)
            moTokenHandle = IntPtr.Zero
            Throw New System.Exception("Unable to duplicate Security Impersonation token.")
        End If

        ' moImpContext is set only after impersonation succeeds, which is what IsImpersonating
        ' checks.
        moWinIdentity = New WindowsIdentity(moDupTokenHandle)
        moImpContext = moWinIdentity.Impersonate
    End Sub

    ''' <summary>
    ''' Can be called more than once: the context is checked and each handle is zeroed after
    ''' closing, so a repeat call closes nothing twice.
    ''' </summary>
    Public Sub UndoImpersonate()
        If moImpContext IsNot Nothing Then
            ' The thread reverts before the token handles are released.
            moImpContext.Undo()
        End If
        moImpContext = Nothing
        If moWinIdentity IsNot Nothing Then moWinIdentity.Dispose()
        moWinIdentity = Nothing
        If moDupTokenHandle <> IntPtr.Zero Then CloseHandle(moDupTokenHandle)
        moDupTokenHandle = Nothing
        If moTokenHandle <> IntPtr.Zero Then CloseHandle(moTokenHandle)
        moTokenHandle = Nothing
    End Sub

End Class
