' Reads the .NET ThreadPool's minimum, maximum and currently available thread counts. Each shared
' method passes two variables to the matching ThreadPool call, which fills them in. It then packs
' the worker and I/O completion-port counts into a new ThreadDiagnosticsHelper, so a caller gets
' both numbers in one object.
Imports System.Threading

Public Class ThreadDiagnostics

    Public Shared Function GetMinThreads() As ThreadDiagnosticsHelper
        Dim workerThreads As Integer
        Dim iOThreads As Integer
        ThreadPool.GetMinThreads(workerThreads, iOThreads)
        Return New ThreadDiagnosticsHelper(workerThreads, iOThreads)
    End Function

    Public Shared Function GetMaxThreads() As ThreadDiagnosticsHelper
        Dim workerThreads As Integer
        Dim iOThreads As Integer
        ThreadPool.GetMaxThreads(workerThreads, iOThreads)
        Return New ThreadDiagnosticsHelper(workerThreads, iOThreads)
    End Function

    Public Shared Function GetAvailableThreads() As ThreadDiagnosticsHelper
        Dim workerThreads As Integer
        Dim iOThreads As Integer
        ' Available means the maximum minus the threads in use. For example, a worker maximum of
        ' 1023 with 3 busy yields 1020.
        ThreadPool.GetAvailableThreads(workerThreads, iOThreads)
        Return New ThreadDiagnosticsHelper(workerThreads, iOThreads)
    End Function

End Class

''' <summary>
''' A settable pair of thread counts. It is a snapshot taken when it was built and does not track
''' the pool afterwards.
''' </summary>
Public Class ThreadDiagnosticsHelper
    Sub New(ByVal workerThreads As Integer, ByVal ioThreads As Integer)
        mbWorkerThreads = workerThreads
        mbIoThreads = ioThreads
    End Sub

    Private mbWorkerThreads As Integer
    Public Property WorkerThreads() As Integer
        Get
            Return mbWorkerThreads
        End Get
        Set(ByVal value As Integer)
            mbWorkerThreads = value
        End Set
    End Property
    Private mbIoThreads As Integer
    Public Property IoThreads() As Integer
        Get
            Return mbIoThreads
        End Get
        Set(ByVal value As Integer)
            mbIoThreads = value
        End Set
    End Property
End Class
