''' <summary>
''' Encrypts and decrypts byte arrays with Rijndael, using a fixed shared password.
''' Rfc2898DeriveBytes derives a 32-byte key and a 16-byte IV from that password, salted with the
''' MD5 hash of the password's UTF-16 bytes. The shared constructor builds 21 encryptors and 21
''' decryptors up front. All of them share one key and IV, so any of them can handle any message.
''' Each call takes the next transform from its pool in round-robin order and locks it for that
''' call. Encrypt writes through a CryptoStream and flushes the final block; Decrypt reads through
''' one into a new buffer.
''' </summary>
Public Class RijndaelMessageEncryptor

    Private Shared mEncryptionPassword As String = "<encryption password>"
    Private Shared mEncryptTransformerPool As List(Of Security.Cryptography.ICryptoTransform)
    Private Shared mDecryptTransformerPool As List(Of Security.Cryptography.ICryptoTransform)
    Private Shared mEncryptPoolIndex As Integer
    Private Shared mDecryptPoolIndex As Integer

    Private Shared Function GetSalt(password As String) As Byte()
        Return Security.Cryptography.MD5.Create.ComputeHash(New Text.UnicodeEncoding().GetBytes(password))
    End Function

    Shared Sub New()
        mEncryptTransformerPool = New List(Of Security.Cryptography.ICryptoTransform)
        mDecryptTransformerPool = New List(Of Security.Cryptography.ICryptoTransform)
        For i = 0 To 20
            mEncryptTransformerPool.Add(CreateCryptoTransformer(mEncryptionPassword, True))
            mDecryptTransformerPool.Add(CreateCryptoTransformer(mEncryptionPassword, False))
        Next
    End Sub

    Private Shared Function CreateCryptoTransformer(password As String, encrypt As Boolean) As Security.Cryptography.ICryptoTransform
        Dim salt As Byte() = GetSalt(password)
        Dim deriveBytes As New Security.Cryptography.Rfc2898DeriveBytes(password, salt)
        Dim alg As New Security.Cryptography.RijndaelManaged()
        alg.Key = deriveBytes.GetBytes(32)
        alg.IV = deriveBytes.GetBytes(16)
        If encrypt Then
            Return alg.CreateEncryptor()
        Else
            Return alg.CreateDecryptor()
        End If
    End Function

    Private Shared Function GetCryptoTransformer(encrypt As Boolean) As Security.Cryptography.ICryptoTransform
        'Cycle through the list of transformers. We need several in case we are sending and receiving at once
        If encrypt Then
            Dim ret As Security.Cryptography.ICryptoTransform = mEncryptTransformerPool(mEncryptPoolIndex)
            Dim i As Integer = mEncryptPoolIndex + 1
            If i >= mEncryptTransformerPool.Count Then
                i = 0
            End If
            mEncryptPoolIndex = i
            Return ret
        Else
            Dim ret As Security.Cryptography.ICryptoTransform = mDecryptTransformerPool(mDecryptPoolIndex)
            Dim i As Integer = mDecryptPoolIndex + 1
            If i >= mDecryptTransformerPool.Count Then
                i = 0
            End If
            mDecryptPoolIndex = i
            Return ret
        End If
    End Function

    Public Function Encrypt(message As Byte()) As Byte()
        Dim t As Security.Cryptography.ICryptoTransform = GetCryptoTransformer(True)
        SyncLock t
            Using target As New IO.MemoryStream()
                Using cs As New Security.Cryptography.CryptoStream(target, _
                                  t, Security.Cryptography.CryptoStreamMode.Write)
                    cs.Write(message, 0, message.Length)
                    cs.FlushFinalBlock()
                    Return target.ToArray()
                End Using
            End Using
        End SyncLock
    End Function

    Public Function Decrypt(message As Byte()) As Byte()
        Dim t As Security.Cryptography.ICryptoTransform = GetCryptoTransformer(False)
        SyncLock t
            Using target As New IO.MemoryStream(message)
                Using cs As New Security.Cryptography.CryptoStream(target, _
                    t, Security.Cryptography.CryptoStreamMode.Read)
                    Using source As New System.IO.MemoryStream()
                        cs.CopyTo(source)
                        Return source.ToArray()
                    End Using
                End Using
            End Using
        End SyncLock
    End Function

End Class
