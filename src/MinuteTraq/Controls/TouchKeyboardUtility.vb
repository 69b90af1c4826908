' Checks through GetSystemMetrics whether the machine reports touch input and, only if it does,
' starts the on-screen keyboard program from a fixed path. Closing finds the keyboard's window by
' class name and posts it a system close command. Every member is shared, and the class keeps no
' state beyond its constants.
Imports System.Runtime.InteropServices

Namespace GarnoDor.Controls

    Public Class TouchKeyboardUtility
        Const TouchKeyPath As String = "C:\Program Files\Common Files\Microsoft Shared\ink\TabTip.exe"
        <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Private Shared Function PostMessage(ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
        End Function

        <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
        End Function

        <DllImport("user32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
        Public Shared Function GetSystemMetrics(ByVal smIndex As Integer) As Int32
        End Function

        Private Shared WM_SYSCOMMAND As Int32 = &H112
        Private Shared SC_CLOSE As UInteger = &HF060
        Private Shared SM_MAXIMUMTOUCHES As UInteger = 95


        Public Shared ReadOnly Property IsTouchEnabled() As Boolean
            Get
                ' A positive count of touch contacts gives True, while zero or a negative value
                ' gives False.
                Return Not (GetSystemMetrics(SM_MAXIMUMTOUCHES) <= 0)
            End Get
        End Property

        Public Shared Sub PopupTouchKeyboard()
            If IsTouchEnabled Then
                Dim touchKeyProcess As Process
                ' Process.Start can return Nothing, so the result is checked before Dispose.
                ' Disposing releases only this handle, and the started keyboard keeps running.
                touchKeyProcess = Process.Start(TouchKeyPath)
                If touchKeyProcess IsNot Nothing Then touchKeyProcess.Dispose()
            End If
        End Sub

        Public Shared Sub CloseKeyboard()
            ' PostMessage queues the close command and returns without waiting. Its result is
            ' ignored, so a missing keyboard window raises no error here.
            PostMessage(FindWindow("IPTip_Main_Window", Nothing), WM_SYSCOMMAND, SC_CLOSE, 0)
        End Sub

    End Class

End Namespace
