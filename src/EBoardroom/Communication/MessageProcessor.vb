' Base for message codecs: Read and Write wrap the overridable TryRead and TryWrite so no
' exception escapes, turning any throw into a failed MessageIOResult. One encryptor and one
' compressor are shared by all processors, and the helpers apply them in a fixed order, compress
' then encrypt on the way out and decrypt then decompress on the way in, so both ends must agree
' on the flags.
Imports System.IO
Imports EBoardroom.Messages

Namespace Communication
    Friend MustInherit Class MessageProcessor
        Private Shared ReadOnly messageEncryptor As New RijndaelMessageEncryptor
        Private Shared ReadOnly messageCompressor As New GZipMessageCompressor()

        Protected Shared Function DecompressAndDecrypt(flags As MessageFlags, bytes As Byte()) As Byte()
            If (flags And MessageFlags.Encrypted) = MessageFlags.Encrypted Then bytes = messageEncryptor.Decrypt(bytes)
            If (flags And MessageFlags.Compressed) = MessageFlags.Compressed Then bytes = messageCompressor.Decompress(bytes)
            Return bytes
        End Function

        Protected Shared Function CompressAndEncrypt(flags As MessageFlags, bytes As Byte()) As Byte()
            If (flags And MessageFlags.Compressed) = MessageFlags.Compressed Then bytes = messageCompressor.Compress(bytes)
            If (flags And MessageFlags.Encrypted) = MessageFlags.Encrypted Then bytes = messageEncryptor.Encrypt(bytes)
            Return bytes
        End Function

        ''' <summary>
        ''' Reflects the shared compressor's threshold, which can rise when compression fails to
        ''' shrink data, so it can differ between calls.
        ''' </summary>
        Protected ReadOnly Property MinimumSizeForCompression As Integer
            Get
                Return messageCompressor.MinSizeForCompression
            End Get
        End Property
        Public Function Read([source] As Stream) As MessageIOResult
            Try
                Return TryRead([source])
            Catch ex As Exception
                Return MessageIOResult.Failure(ex)
            End Try
        End Function
        Public Function Write(message As MessageWrapper, destination As Stream) As MessageIOResult
            Try
                TryWrite(message, destination)
                ' Success carries the message that was written, so the result's ToString reports
                ' its type.
                Return MessageIOResult.Success(message)
            Catch ex As Exception
                Return MessageIOResult.Failure(ex)
            End Try
        End Function

        Protected MustOverride Function TryRead(stream As Stream) As MessageIOResult
        Protected MustOverride Sub TryWrite(message As MessageWrapper, stream As Stream)
    End Class
End Namespace
