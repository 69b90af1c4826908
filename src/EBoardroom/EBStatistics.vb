' Counts sent and received messages in time-bounded snapshots and reports them as text. A single
' private instance holds the data and is created on first use. Counting does nothing until Enable
' is called. Each LogSend or LogRecieve call increments the open snapshot and then may close it,
' moving it into the history list. Output reports only the closed snapshots that began within the
' requested window. One lock on the instance guards counting and reporting.
Imports M2Common
Imports System.Text

Public Class EBStatistics
    Private Shared mInstance As EBStatistics
    Private Shared ReadOnly Property Instance As EBStatistics
        Get
            If mInstance Is Nothing Then
                mInstance = New EBStatistics()
            End If
            Return mInstance
        End Get
    End Property

    Private Class DiagnosticSnapshot
        Public BeginTime As DateTime = Date.Now
        Public EndTime As DateTime = Date.Now
        Public Incoming As Integer
        Public Outgoing As Integer
    End Class

    Private mSnapshots As New List(Of DiagnosticSnapshot)
    Private mCurrentSnapshot As New DiagnosticSnapshot
    ''' <summary>
    ''' Default of 100 messages per direction before a snapshot is closed.
    ''' </summary>
    Private mSnapshotThreshold As Integer = 100
    Private mEnabled As Boolean = False

    Private Sub New()

    End Sub

    Public Shared Sub Enable()
        Instance.mEnabled = True
    End Sub
    Public Shared Sub SetSnapshotThreshold(t As Integer)
        Instance.mSnapshotThreshold = t
    End Sub

    Public Shared Sub LogSend()
        If Instance.mEnabled Then
            SyncLock Instance
                Instance.mCurrentSnapshot.Outgoing += 1
                Instance.TakeSnapshotIfNeeded()
            End SyncLock
        End If
    End Sub
    Public Shared Sub LogRecieve()
        If Instance.mEnabled Then
            SyncLock Instance
                Instance.mCurrentSnapshot.Incoming += 1
                Instance.TakeSnapshotIfNeeded()
            End SyncLock
        End If
    End Sub

    Public Shared Function Output(secondsAgo As Integer) As String
        Return Instance.OutputX(secondsAgo)
    End Function

    Private Sub TakeSnapshotIfNeeded()
        ' The check runs only when a message is counted, so a quiet period doesn't close a
        ' snapshot. With a threshold of 100, the 101st send closes it, as does any message once
        ' SecondsAgo reports more than 60 for its begin time.
        If SecondsAgo(mCurrentSnapshot.BeginTime) > 60 Or _
           mCurrentSnapshot.Incoming > mSnapshotThreshold Or _
           mCurrentSnapshot.Outgoing > mSnapshotThreshold Then
            mSnapshots.Add(mCurrentSnapshot)
            ' The end time is set on the same object already added to the list, so the stored
            ' snapshot receives it.
            mCurrentSnapshot.EndTime = Date.Now
            mCurrentSnapshot = New DiagnosticSnapshot()
        End If
    End Sub

    Private Function OutputX(secondsAgo As Integer) As String
        SyncLock Me
            Dim after = Date.Now.AddSeconds(-secondsAgo)
            Dim sb As New StringBuilder
            ' Selection is by begin time. For secondsAgo = 120, snapshots that began in the last
            ' two minutes are included.
            Dim list = mSnapshots.Where(Function(s) s.BeginTime >= after)
            If list.Count = 0 Then
                Return "<no results>"
            End If
            For Each s In list
                sb.AppendLine("@ " & s.BeginTime.ToString("hh:mm:ss tt"))
                sb.AppendFormat("   Sent {0} in {1} Seconds",
                                s.Outgoing,
                                (s.EndTime - s.BeginTime).TotalSeconds)
                sb.AppendLine()
                sb.AppendFormat("   Received {0} in {1} Seconds",
                                 s.Incoming,
                                 (s.EndTime - s.BeginTime).TotalSeconds)
                sb.AppendLine()
            Next
            Dim out As Integer = list.Select(Function(s) s.Outgoing).Sum
            Dim inc As Integer = list.Select(Function(s) s.Incoming).Sum
            ' The total span runs from the first listed snapshot's begin time to the last one's
            ' end time, so gaps between snapshots are included.
            Dim secs As Double = (list.Last.EndTime - list.First.BeginTime).TotalSeconds
            sb.AppendFormat("Total = {0} sent and {1} received in {2} seconds",
                            out, inc, secs)
            Return sb.ToString
        End SyncLock
    End Function

End Class
