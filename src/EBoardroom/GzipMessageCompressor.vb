' GZip compression of whole byte arrays, with a threshold that adjusts itself: whenever
' compressing makes an array larger, MinSizeForCompression becomes that length plus one, capped at
' 500, so callers that check it stop compressing arrays of similar size.
Imports System.IO
Imports System.IO.Compression

Public Class GZipMessageCompressor
    Private mMinSizeForCompression As Integer = 0
    Public Property MinSizeForCompression As Integer
        Get
            Return mMinSizeForCompression
        End Get
        Private Set(value As Integer)
            If value > 500 Then value = 500
            Me.mMinSizeForCompression = value
        End Set
    End Property

    Public Function Compress(ByVal message As Byte()) As Byte()
        Dim result As Byte() = Nothing
        Using stream As New MemoryStream()
            ' leaveOpen keeps the buffer alive after the GZip stream is disposed, which writes out
            ' the final compressed bytes before ToArray reads them.
            Using ms As GZipStream = New GZipStream(stream, CompressionMode.Compress, True)
                Using source As New MemoryStream(message)
                    source.CopyTo(ms)
                End Using
            End Using
            result = stream.ToArray()
        End Using
        ' E.g. a 40-byte input that comes out as 60 bytes sets the threshold to 41; a 900-byte
        ' input that grows sets it to 500.
        If result.Length > message.Length Then
            MinSizeForCompression = message.Length + 1
        End If
        Return result
    End Function

    Public Function Decompress(ByVal compressedMessage As Byte()) As Byte()
        Using orig As New MemoryStream(compressedMessage)
            Using ms As GZipStream = New GZipStream(orig, CompressionMode.Decompress)
                Using dest As New MemoryStream()
                    ms.CopyTo(dest)
                    Return dest.ToArray()
                End Using
            End Using
        End Using
    End Function
End Class
