' Gathers Windows message, style and sound-flag constants together with native user32, kernel32
' and WinMM declarations, and wraps two of those calls for the rest of the program. PlayWave plays
' either a sound file from the application folder or a system sound alias, falling back to a beep.
' RestoreWindow restores a window and brings it to the front.
Imports System.Runtime.InteropServices
Imports System.Text

Module API
    Public Const WM_KEYDOWN As Integer = &H100
    Public Const WM_KEYUP As Integer = &H101
    Public Const WM_CHAR As Integer = &H102
    Public Const EM_GETSEL As Integer = &HB0
    Public Const EM_SETSEL As Integer = &HB1

    Public Const WS_POPUP As Integer = &H80000000
    Public Const WS_VISIBLE As Integer = &H10000000
    Public Const WS_CHILD As Integer = &H40000000
    Public Const WS_BORDER As Integer = &H800000
    Public Const WS_EX_TOPMOST As Integer = &H8
    Public Const WM_WINDOWPOSCHANGING As Integer = &H46
    Public Const WM_MOUSEWHEEL As Integer = &H20A
    Public Const WHEEL_DELTA As Integer = 120
    Public Const WS_CLIPSIBLINGS As Integer = &H4000000
    Public Const WS_CLIPCHILDREN As Integer = &H2000000
    Public Const WS_CHILDWINDOW As Integer = (WS_CHILD)
    Public Const CS_SAVEBITS As Integer = &H800
    Public Const CS_DBLCLKS As Integer = &H8
    Public Const WS_EX_LEFT As Integer = &H0
    Public Const WS_EX_LTRREADING As Integer = &H0
    Public Const WS_EX_RIGHTSCROLLBAR As Integer = &H0
    Public Const WS_EX_TOOLWINDOW As Integer = &H80

    ''' <summary>
    ''' Declared with the ANSI alias, so the sound name or path is marshalled as an ANSI string; the
    ''' flags passed with it decide whether that string is read as a file name or an alias.
    ''' </summary>
    Private Declare Function PlaySound Lib "WinMM.dll" _
    Alias "PlaySoundA" (ByVal lpszName As String, ByVal hModule As IntPtr, ByVal dwFlags As Integer) As Integer
    Private Const SND_SYNC As Integer = &H0
    Private Const SND_ASYNC As Integer = &H1
    Private Const SND_NODEFAULT As Integer = &H2
    Private Const SND_MEMORY As Integer = &H4
    Private Const SND_ALIAS As Integer = &H10000
    Private Const SND_FILENAME As Integer = &H20000
    Private Const SND_RESOURCE As Integer = &H40004
    Private Const SND_ALIAS_ID As Integer = &H110000
    Private Const SND_ALIAS_START As Integer = 0
    Private Const SND_LOOP As Integer = &H8
    Private Const SND_NOSTOP As Integer = &H10
    Private Const SND_VALID As Integer = &H1F
    Private Const SND_NOWAIT As Integer = &H2000
    Private Const SND_VALIDFLAGS As Integer = &H17201F
    Private Const SND_RESERVED As Integer = &HFF000000
    Private Const SND_TYPE_MASK As Integer = &H170007

    Public Declare Function GetVolumeInformation Lib "kernel32" (
      ByVal lpRootPathName As String,
      ByVal lpVolumeNameBuffer As StringBuilder,
      ByVal nVolumeNameSize As Int32,
      ByRef lpVolumeSerialNumber As Int32,
      ByRef lpMaximumComponentLength As Int32,
      ByRef lpFileSystemFlags As Int32,
      ByVal lpFileSystemNameBuffer As StringBuilder,
      ByVal nFileSystemNameSize As Int32) As Int32

    Public Declare Function OpenIcon Lib "user32" (ByVal hwnd As IntPtr) As Integer
    Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As IntPtr) As Integer

    ''' <summary>
    ''' Both branches return at once because of SND_ASYNC. A zero result from PlaySound means the
    ''' sound could not be started, and Beep is used instead. Exceptions from the call are caught
    ''' here, so playback never raises an error to the caller.
    ''' </summary>
    Public Sub PlayWave(ByVal strFile As String, Optional ByVal SystemSound As Boolean = False)
        Try
            If SystemSound Then
                ' SND_NODEFAULT stops the system from substituting its default sound for an
                ' unknown alias, so an unknown alias returns zero and reaches the Beep.
                If PlaySound(strFile, IntPtr.Zero, SND_ALIAS Or SND_NODEFAULT Or SND_ASYNC) = 0 Then Beep()
            Else
                ' The file name is taken as relative to the executable's startup folder and joined
                ' to it with a backslash.
                If PlaySound(System.Windows.Forms.Application.StartupPath & "\" & strFile, IntPtr.Zero, SND_FILENAME Or SND_ASYNC) = 0 Then Beep()
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stops at the first failing step, so the window is not brought forward if OpenIcon returns
    ''' zero. On Error Resume Next lets a runtime error continue with the next statement instead of
    ''' propagating.
    ''' </summary>
    Public Function RestoreWindow(ByVal hwnd As Long) As Boolean
        On Error Resume Next
        If OpenIcon(New IntPtr(hwnd)) = 0 Then Return False
        If SetForegroundWindow(New IntPtr(hwnd)) = 0 Then Return False
        Return True
    End Function
End Module
