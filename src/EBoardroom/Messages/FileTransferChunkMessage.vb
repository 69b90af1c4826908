' One piece of a file transfer, written and read by hand through BinaryWriter and BinaryReader.
' The layout is the transfer ID as a string, the chunk length, the order number and then the
' bytes, and Read must consume them in the same order that Write emits them.
Namespace Messages
    Public Class FileTransferChunkMessage
        Implements IEBoardroomMessage
        Implements IBinarySerialized

        Public FileTransferID As Guid
        Public ChunkSize As Integer
        Public ChunkOrder As Integer
        Public FileChunk As Byte()

        Public Sub Read(reader As IO.BinaryReader) Implements IBinarySerialized.Read
            ' The ID travels in its string form and is parsed back here; a malformed string makes
            ' the Guid constructor throw.
            FileTransferID = New Guid(reader.ReadString)
            ChunkSize = reader.ReadInt32
            ChunkOrder = reader.ReadInt32
            ' A negative length is rejected before ReadBytes so that bad data surfaces as
            ' InvalidDataException.
            If ChunkSize < 0 Then
                Throw New IO.InvalidDataException("Invalid chunk size")
            End If
            ' On seekable streams a length larger than the bytes left is refused before a buffer
            ' of that size is allocated; non-seekable streams skip this check.
            If reader.BaseStream.CanSeek AndAlso ChunkSize > reader.BaseStream.Length - reader.BaseStream.Position Then
                Throw New IO.InvalidDataException("Invalid chunk size")
            End If
            FileChunk = reader.ReadBytes(ChunkSize)
        End Sub

        Public Sub Write(writer As IO.BinaryWriter) Implements IBinarySerialized.Write
            writer.Write(FileTransferID.ToString())
            ' Writes the real array length, not the ChunkSize field, so the header always matches
            ' the bytes that follow; FileChunk must not be Nothing.
            writer.Write(FileChunk.Length)
            writer.Write(ChunkOrder)
            writer.Write(FileChunk)
        End Sub

    End Class
End Namespace
