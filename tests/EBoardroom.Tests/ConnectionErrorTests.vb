' Each test goes through a Loopback pair of connected ends. Frames are either captured from a real
' send and then damaged, or built by hand as a 4-byte length, 2-byte flags, a 1-byte checksum and
' then the body. Each test then checks the error or message the other end reports, and the
' connection's state afterwards.
Imports System.Security.Cryptography
Imports System.Text
Imports NUnit.Framework
Imports EBoardroom
Imports EBoardroom.Communication
Imports EBoardroom.Messages

''' <summary>
''' Frames and connections that go wrong: a corrupted header, a body under another password, a
''' peer that drops the connection or says goodbye.
''' </summary>
<TestFixture>
Public Class ConnectionErrorTests

    <Test>
    Public Sub FrameWithABadChecksumIsRejected()
        Dim frame = Loopback.CaptureFrame(EBMessageType.Ping, Nothing)
        ' Byte 6 is the checksum, which follows the 4 length bytes and the 2 flag bytes. XOR with
        ' &HFF flips every bit, so the byte can no longer match the header.
        frame(6) = CByte(frame(6) Xor &HFF)

        Using oPair As New Loopback()
            Dim result = Loopback.ReceiveError(oPair.Deliver(frame))
            Assert.AreEqual("Checksum Failed", result.Error.Message)
        End Using
    End Sub

    <Test>
    Public Sub FrameEncryptedUnderAnotherPasswordIsRejected()
        Dim json = Encoding.UTF8.GetBytes("{""ClassName"":null,""MessageBody"":null,""MessageType"":""Ping""}")
        Dim body = EncryptAsAPeerWould(json, "another password")
        Dim flags = CShort(MessageFlags.Encrypted)
        ' The checksum is (length Or flags) Mod 256. For example, a 300-byte body with no flags
        ' gives 300 Mod 256 = 44. The header is valid, so only decryption can fail.
        Dim frame = BitConverter.GetBytes(body.Length).
            Concat(BitConverter.GetBytes(flags)).
            Concat({CByte((body.Length Or flags) Mod 256)}).
            Concat(body).ToArray()

        Using oPair As New Loopback()
            Dim result = Loopback.ReceiveError(oPair.Deliver(frame))
            Assert.IsTrue(result.HasError)
        End Using
    End Sub

    <Test>
    Public Sub DroppedConnectionShowsInSendErrorsAndStopsTheConnection()
        Using oPair As New Loopback()
            Dim server = oPair.Server
            ' Linger on with a zero timeout makes Close reset the connection instead of shutting
            ' it down gracefully, so the server's later sends fail.
            oPair.ClientSocket.Client.LingerState = New Net.Sockets.LingerOption(True, 0)
            oPair.ClientSocket.Close()

            Dim errors As MessageIOResult() = {}
            Dim dUntil = DateTime.Now.AddSeconds(10)
            ' A send may not fail until the reset has arrived, so the test keeps sending and
            ' collecting errors for up to 10 seconds, pausing 20 ms between tries.
            While errors.Length = 0 AndAlso DateTime.Now < dUntil
                server.EnqueueMessage(EBMessageType.Ping, Nothing)
                server.SendMessagesSync()
                errors = server.DequeueErrors()
                Threading.Thread.Sleep(20)
            End While
            Assert.IsNotEmpty(errors)
            Assert.IsTrue(errors(0).HasError)
            Assert.IsFalse(server.CanUse)
        End Using
    End Sub

    <Test>
    Public Sub ClosingSendsTheReasonAndClosesTheConnection()
        Using oPair As New Loopback()
            oPair.Client.Close("Voter left the meeting", False)
            Assert.AreEqual(EBConnectionStatus.Closed, oPair.Client.Status)

            Dim goodbye = Loopback.Receive(oPair.Server)
            Assert.AreEqual(EBMessageType.Disconnect, goodbye.MessageType)
            Assert.AreEqual("Voter left the meeting", CType(goodbye.MessageBody, DisconnectMessage).Reason)
        End Using
    End Sub

    ''' <summary>
    ''' AES-256 with the key and IV derived from the password as RijndaelMessageEncryptor derives them.
    ''' </summary>
    Private Shared Function EncryptAsAPeerWould(ByVal data As Byte(), ByVal password As String) As Byte()
        ' The salt is the MD5 hash of the password's UTF-16 bytes. The key is the first 32 derived
        ' bytes and the IV the next 16, so swapping the two reads would give a different key and
        ' IV.
        Dim salt = MD5.Create().ComputeHash(New UnicodeEncoding().GetBytes(password))
        Dim derive As New Rfc2898DeriveBytes(password, salt)
        Using alg As New RijndaelManaged()
            alg.Key = derive.GetBytes(32)
            alg.IV = derive.GetBytes(16)
            Return alg.CreateEncryptor().TransformFinalBlock(data, 0, data.Length)
        End Using
    End Function

End Class
