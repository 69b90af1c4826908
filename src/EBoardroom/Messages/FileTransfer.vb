Namespace Messages
    ''' <summary>
    ''' Receives one file into a temp path, writing chunks in ChunkOrder from 1 upward and holding
    ''' back any that arrive early.
    ''' </summary>
    Public Class FileTransfer
        Implements IDisposable

        Public FileTransferID As Guid
        Public ResourcePath As String
        Public LocalPath As String
        Public Description As String
        Public Permission As EBFileResourcePermission
        Public File As IO.FileStream = Nothing
        Public FinalSize As Long = 0
        Public Received As Long = 0

        ''' <summary>
        ''' 0 means nothing has been written yet, so the first chunk written must have order 1.
        ''' </summary>
        Private mLastReceivedChunkOrder As Integer = 0
        Private mFutureReceivedChunks As New List(Of FileTransferChunkMessage)

        Public Sub New(oFileData As FileTransferMessage)
            FileTransferID = oFileData.FileTransferID
            ResourcePath = oFileData.ResourcePath
            Description = oFileData.Description
            Permission = oFileData.Permissions
            LocalPath = EBoardroom.Messages.FileTransfer.FileTransferPath(FileTransferID, IO.Path.GetExtension(oFileData.ResourcePath))
            FinalSize = oFileData.FileSize
            ' OpenOrCreate keeps an existing file's old bytes past the new length, so a leftover
            ' file with this ID is deleted first.
            If IO.File.Exists(LocalPath) Then
                IO.File.Delete(LocalPath)
            End If
            File = New IO.FileStream(LocalPath, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
        End Sub

        Public Sub AppendBytes(chunk As FileTransferChunkMessage)
            SyncLock mFutureReceivedChunks
                If chunk.ChunkOrder = Me.mLastReceivedChunkOrder + 1 Then
                    'Here we got a next chunk in the pipeline; process it
                    File.Write(chunk.FileChunk, 0, chunk.FileChunk.Length)
                    Received += chunk.FileChunk.Length
                    mLastReceivedChunkOrder = chunk.ChunkOrder

                    ' The list is kept sorted, so the first entry is the lowest order. For
                    ' example, after 1 is written while 3 and 2 are held as [2,3], both are
                    ' written in turn.
                    Do While (mFutureReceivedChunks.Count > 0 AndAlso mFutureReceivedChunks.First().ChunkOrder = mLastReceivedChunkOrder + 1)
                        'We are now at a point where the first future chunk is relevant, we can process it now!
                        chunk = mFutureReceivedChunks.First()
                        File.Write(chunk.FileChunk, 0, chunk.FileChunk.Length)
                        Received += chunk.FileChunk.Length
                        mLastReceivedChunkOrder = chunk.ChunkOrder

                        'Remove processed chunk from the pipeline
                        mFutureReceivedChunks.RemoveAt(0)
                    Loop
                Else
                    'We received a chunk but it was not the next one in the pipeline; we need to sort it in properly
                    '(in the order we expected it)
                    If chunk.ChunkOrder > mLastReceivedChunkOrder Then
                        ' Counts written bytes plus every held chunk plus this one, so early
                        ' chunks cannot pile up past FinalSize.
                        Dim lPending As Long = Received + chunk.FileChunk.Length
                        For Each oPending In mFutureReceivedChunks
                            lPending += oPending.FileChunk.Length
                        Next
                        If lPending > FinalSize Then
                            Throw New Exception("More bytes received than expected")
                        End If
                        mFutureReceivedChunks.Add(chunk)
                        ' Lowest order first, which the drain loop above depends on.
                        mFutureReceivedChunks.Sort(Function(a, b) a.ChunkOrder - b.ChunkOrder)
                    End If
                End If

                If Received > FinalSize Then
                    Throw New Exception("More bytes received than expected")
                End If
            End SyncLock
        End Sub
        Public Sub Close()
            ' Errors from closing are ignored so Dispose always completes.
            On Error Resume Next
            File.Close()
            File = Nothing
        End Sub

        Public ReadOnly Property IsComplete() As Boolean
            Get
                ' Held-back chunks do not count, so this is True only once exactly FinalSize bytes
                ' have been written in order.
                Return Received = FinalSize
            End Get
        End Property


        Public Shared Function FileTransferPath(FileTransferID As Guid, FileFormat As String) As String
            ' A GUID has no dot, so the extension is simply appended, e.g. "<temp>\<guid>.pdf".
            Return IO.Path.ChangeExtension(IO.Path.GetTempPath & FileTransferID.ToString, FileFormat)
        End Function


        Private disposedValue As Boolean = False        ' To detect redundant calls

        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    Close()
                End If

                File = Nothing
            End If
            Me.disposedValue = True
        End Sub

        ' This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
    End Class
End Namespace
