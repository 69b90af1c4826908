' Turns MessageWrapper objects into framed byte packets on a stream and back. Each frame is a
' 4-byte length, a 2-byte flag field and a 1-byte checksum of those two, followed by the body. The
' body is either a binary payload written by the message's own IBinarySerialized code or a JSON
' envelope, then compressed and encrypted as the flags say. On reading, the message class is found
' by name within the EBoardroom.Messages namespace and created or deserialized from the body.
Imports System.IO
Imports System.Text
Imports EBoardroom.Messages
Imports M2Common
Imports System.Runtime.Serialization.Json

Namespace Communication
    Friend Class EBMessageProcessor
        Inherits MessageProcessor

        Private Shared ReadOnly messageSerializer As New JsonMessageSerializer
        ''' <summary>
        ''' Prefixed to the class name carried in each message, so names resolve only within this
        ''' namespace; Type.GetType returns Nothing for unknown names.
        ''' </summary>
        Private Const DTOClassRoot As String = "EBoardroom.Messages."

        Protected Overrides Function TryRead([source] As Stream) As MessageIOResult
            Try
                ' Header is 6 bytes: the Int32 body length at offset 0 and the Int16 flags at
                ' offset 4; the checksum byte is read separately.
                Dim headerBytes = Util.ReadBytes([source], 6)
                Dim messageLength As Integer = BitConverter.ToInt32(headerBytes, 0)
                Dim flags As MessageFlags = CType(BitConverter.ToInt16(headerBytes, 4), MessageFlags)

                Dim checkedByte = [source].ReadByte()
                If checkedByte = -1 Then Throw New EndOfStreamException()
                ' Rejects the frame before reading the body when header length and flags disagree
                ' with the checksum written by TryWrite.
                If CByte(checkedByte) <> ComputeCheckSum(messageLength, flags) Then Throw New Exception("Checksum Failed")

                ' messageLength is the size after compression and encryption, so these are exactly
                ' the bytes TryWrite put on the wire.
                Dim messageBytes = Util.ReadBytes([source], messageLength)
                Return MessageIOResult.Success(ReadBytes(messageBytes, flags))

            Catch ex As EndOfStreamException
                Return MessageIOResult.Incomplete()
            Catch ex As Exception
                Return MessageIOResult.Failure(ex)
            End Try
        End Function

        Private Function ReadBytes(bytes As Byte(), flags As MessageFlags) As MessageWrapper
            ' Undoes encryption first, then compression, the reverse of TryWrite.
            bytes = DecompressAndDecrypt(flags, bytes)

            If (flags And MessageFlags.Binary) > 0 Then
                Return ReadBytesBinary(bytes)
            Else
                Return ReadBytesJSON(bytes)
            End If
        End Function

        Private Function ReadBytesBinary(bytes As Byte()) As MessageWrapper
            Dim msread As New MemoryStream()
            msread.Write(bytes, 0, bytes.Length)
            msread.Seek(0, SeekOrigin.Begin)
            Dim breader As New BinaryReader(msread)

            ' Binary layout: Int32 message type, length-prefixed class name, then fields read by
            ' the class's own Read, mirroring WriteBytesBinary.
            Dim messageType As EBMessageType = CType(breader.ReadInt32(), EBMessageType)
            Dim className As String = breader.ReadString()
            Dim oMessage As Object = Activator.CreateInstance(Type.GetType(DTOClassRoot & className))

            TryCast(oMessage, IBinarySerialized).Read(breader)


            Return New MessageWrapper(messageType, TryCast(oMessage, IEBoardroomMessage))
        End Function

        Private Function ReadBytesJSON(bytes As Byte()) As MessageWrapper
            Dim message As String = Encoding.UTF8.GetString(bytes.ToArray())
            Dim messageJSON As MessageJSONWrapper = CType(messageSerializer.Deserialize(message, GetType(MessageJSONWrapper)), MessageJSONWrapper)

            ' A message with no body is written without a class name, so only the message type is
            ' restored.
            If Util.IsNullOrEmpty(messageJSON.ClassName) Then
                Return New MessageWrapper(CType([Enum].Parse(GetType(EBMessageType), messageJSON.MessageType), EBMessageType), Nothing)
            Else
                Dim messageType As Type = Type.GetType(DTOClassRoot & messageJSON.ClassName)
                Dim oMessage As Object = messageSerializer.Deserialize(messageJSON.MessageBody, messageType)
                Dim oTypedMessage As IEBoardroomMessage = CType(messageSerializer.Deserialize(messageJSON.MessageBody, messageType), IEBoardroomMessage)
                Return New MessageWrapper(CType([Enum].Parse(GetType(EBMessageType), messageJSON.MessageType), EBMessageType), oTypedMessage)
            End If
        End Function


        Protected Overrides Sub TryWrite(message As MessageWrapper, stream As Stream)
            Dim bytes As Byte()
            ' Every outgoing frame is encrypted; Binary is added when the body can write itself,
            ' and Compressed when the payload reaches the compressor's current threshold.
            Dim flags As MessageFlags = MessageFlags.Encrypted

            If message.MessageBody IsNot Nothing AndAlso TypeOf message.MessageBody Is IBinarySerialized Then
                bytes = WriteBytesBinary(message)
                flags = flags Or MessageFlags.Binary
            Else
                bytes = WriteBytesJSON(message)
            End If

            If bytes.Length >= MinimumSizeForCompression Then
                flags = flags Or MessageFlags.Compressed
            End If

            Dim bodyBytes = CompressAndEncrypt(flags, bytes)
            Dim msheader = New BinaryWriter(stream)

            ' BinaryWriter writes the length as 4 bytes, the flags as 2 and the checksum as 1,
            ' matching the 6-byte header plus checksum byte that TryRead expects.
            msheader.Write(bodyBytes.Length)
            msheader.Write(CType(flags, Int16))
            msheader.Write(ComputeCheckSum(bodyBytes.Length, flags))
            stream.Write(bodyBytes, 0, bodyBytes.Length)
        End Sub

        Private Function WriteBytesBinary(message As MessageWrapper) As Byte()
            Dim msserialized = New MemoryStream()
            Dim messageBinary As IBinarySerialized = TryCast(message.MessageBody, IBinarySerialized)
            If messageBinary Is Nothing Then
                Return {}
            Else
                Dim breader = New BinaryWriter(msserialized)
                ' Message type as Int32, then the short type name, so the reader can find the
                ' class under DTOClassRoot.
                breader.Write(CInt(message.MessageType))
                breader.Write(message.MessageBody.GetType().Name)
                messageBinary.Write(breader)
                Dim bytes = msserialized.ToArray()
                msserialized.Dispose()
                Return bytes
            End If
        End Function

        Private Function WriteBytesJSON(message As MessageWrapper) As Byte()
            Dim messagejson As New MessageJSONWrapper
            ' The type is stored by its enum name and the body as a nested JSON string, so
            ' ReadBytesJSON restores it with Enum.Parse and a second deserialization.
            messagejson.MessageType = message.MessageType.ToString
            If message.MessageBody IsNot Nothing Then
                messagejson.ClassName = message.MessageBody.GetType.Name
                messagejson.MessageBody = messageSerializer.Serialize(message.MessageBody)
            End If

            Dim sJson = messageSerializer.Serialize(messagejson)
            Return Encoding.UTF8.GetBytes(sJson)
        End Function

        ''' <summary>
        ''' E.g. length 300 with flags value 1: 300 Or 1 = 301, and 301 Mod 256 = 45, so only the
        ''' low byte of the combination is checked.
        ''' </summary>
        Private Function ComputeCheckSum(messageLength As Integer, flags As MessageFlags) As Byte
            Return CByte((messageLength Or flags) Mod 256)
        End Function

    End Class
End Namespace
