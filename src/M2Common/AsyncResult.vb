' Holds a typed state object and a manual-reset event, so callers can poll IsCompleted or block on
' AsyncWaitHandle until another thread calls MarkCompleted. The completion flag is guarded by a
' private lock. The event is set only after the flag is written, so a waiter woken by the handle
' then reads IsCompleted as True. CompletedSynchronously returns False in every case.
Imports System.Threading

Public Class AsyncResult(Of T)
    Implements IAsyncResult

    Private moState As T
    Private moWaitHandle As ManualResetEvent
    Private mfFinished As Boolean = False
    Private moLock As New Object

    Sub New(ByVal oState As T)
        MyBase.New()

        Me.moState = oState
        moWaitHandle = New ManualResetEvent(False)
    End Sub

    Public ReadOnly Property AsyncStateTyped As T
        Get
            Return moState
        End Get
    End Property

    Public ReadOnly Property AsyncState As Object Implements IAsyncResult.AsyncState
        Get
            Return moState
        End Get
    End Property

    Public ReadOnly Property AsyncWaitHandle As WaitHandle Implements IAsyncResult.AsyncWaitHandle
        Get
            Return moWaitHandle
        End Get
    End Property

    Public ReadOnly Property CompletedSynchronously As Boolean Implements IAsyncResult.CompletedSynchronously
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property IsCompleted As Boolean Implements IAsyncResult.IsCompleted
        Get
            SyncLock moLock
                Return mfFinished
            End SyncLock
        End Get
    End Property

    Public Sub MarkCompleted()
        SyncLock moLock
            mfFinished = True
        End SyncLock
        ' Set runs outside the lock. A manual-reset event stays signalled once set, so a later
        ' waiter returns at once and a repeated MarkCompleted call changes nothing.
        moWaitHandle.Set()
    End Sub

End Class
