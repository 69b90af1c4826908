' Reports through Log when code runs on an unexpected thread. Each instance remembers the first
' thread that calls VerifySameThread, while one UI thread ID is shared by all instances.
' SetUIThread must run on the UI thread before VerifyUIThread, VerifyNotUIThread or LogThread can
' give meaningful results, because the shared ID holds 0 until then.
Imports System.Threading

Public Class ThreadChecker
    Private mKnownThreadID As Integer?
    Private mName As String
    Private Shared mUIThreadID As Integer
    Private mLogReady As Boolean

    Public Sub New(name As String)
        mName = name
    End Sub

    ''' <summary>
    ''' Call this from the main thread only, so we can track which thread is causing trouble.
    ''' </summary>
    Public Shared Sub SetUIThread()
        mUIThreadID = Thread.CurrentThread.ManagedThreadId
    End Sub

    Public Sub VerifySameThread()
        Dim threadID As Integer = Thread.CurrentThread.ManagedThreadId
        ' The first caller's thread becomes the reference and never changes afterwards, so any
        ' later call from a different thread is logged.
        If Not mKnownThreadID.HasValue Then
            mKnownThreadID = threadID
        ElseIf (threadID <> mKnownThreadID) Then
            Log("Thread is different")
        End If

    End Sub

    Public Sub VerifyNotUIThread(operation As String)
        If (Thread.CurrentThread.ManagedThreadId = mUIThreadID) Then
            Log("Warning: " & operation & " invoked from the UI Thread")
        End If
    End Sub


    Public Sub VerifyUIThread(operation As String)
        If (Thread.CurrentThread.ManagedThreadId <> mUIThreadID) Then
            Log("Warning: " & operation & " invoked from a non-UI Thread")
        End If
    End Sub

    Public Sub LogThread(text As String)
        Dim s As String = mName & " : " & text & " on Thread " & Thread.CurrentThread.ManagedThreadId
        ' The "(UI Thread)" suffix depends on SetUIThread having already been called.
        If Thread.CurrentThread.ManagedThreadId = mUIThreadID Then s = s & " (UI Thread)"
        Log(s)
    End Sub

    Private Sub Log(text As String)
    End Sub

End Class
