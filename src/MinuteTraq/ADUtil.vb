' Shared helpers: a machine-wide data folder, readers that pull typed values out of directory
' search results, password-based encryption of bytes and strings, and MD5 hashing. EncryptString
' and DecryptString wrap EncryptData and DecryptData, whose output and input are Base64 text, so
' an encrypted string can be stored as plain text and passed back unchanged. Option Compare Text
' applies to every string comparison in this module, including the empty-password checks and the
' character range tests in IsHex.
Option Compare Text

Imports System.Text
Imports System.IO
Imports System.Security.Cryptography 'Cryptography Support
Imports System.DirectoryServices

Public Module ADUtil

  Public ReadOnly Property PathAppDataFolder() As String
    Get
      ' The folder is under the common application data location, so all users of the machine
      ' share it; it is created on any read that finds it absent, so callers can write into it
      ' without checking.
      Dim sPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "MIBEVEL ActiveDirectory Sync")
      If Not Directory.Exists(sPath) Then
        Directory.CreateDirectory(sPath)
      End If
      Return sPath
    End Get
  End Property

  '-------------------------------------------------------------------
  Public Function SearchPropertyRead(ByVal oResult As System.DirectoryServices.SearchResult, _
                                     ByVal sProperty As String) As String

    ' Only the first value of a multi-valued attribute is returned; a missing attribute gives an
    ' empty string rather than an error.
    If Not oResult.Properties.Contains(sProperty) Then Return String.Empty

    Return CStr(oResult.Properties(sProperty)(0))

  End Function

  '-------------------------------------------------------------------
  Public Function SearchPropertyReadArray(ByVal oResult As System.DirectoryServices.SearchResult, _
                                          ByVal sProperty As String) As String()

    If Not oResult.Properties.Contains(sProperty) Then
      ' An upper bound of -1 makes a zero-length array, so callers can loop over the result
      ' without a null check.
      Dim sRet(-1) As String
      Return sRet
    End If

    Dim oProp As System.DirectoryServices.ResultPropertyValueCollection
    oProp = oResult.Properties(sProperty)

    ' Sized to the value count, e.g. three values give upper bound 2 and a three-element array.
    Dim sReturn(oProp.Count - 1) As String

    For i As Integer = 0 To sReturn.Length - 1
      sReturn(i) = CStr(oProp(i))
    Next

    Return sReturn
  End Function

  '-------------------------------------------------------------------
  Public Function SearchPropertyReadLong(ByVal oResult As System.DirectoryServices.SearchResult, _
                                     ByVal sProperty As String) As Long

    ' A missing attribute reads as 0, indistinguishable from a stored zero.
    If Not oResult.Properties.Contains(sProperty) Then Return 0

    Return CLng(oResult.Properties(sProperty)(0))

  End Function

#Region " Encryption / Decryption "

  ''' <summary>
  ''' SHA-256 turns a password of any length into exactly 32 bytes, a valid Rijndael key size, and
  ''' the same password always yields the same key, which DecryptData relies on to reverse
  ''' EncryptData.
  ''' </summary>
  Private Function CreateKeyFromPassword(ByVal Password As String) As Byte()

    Dim oSHA As New SHA256Managed()
    Dim baPassword() As Byte = New UTF8Encoding().GetBytes(Password)

    Return oSHA.ComputeHash(baPassword)

  End Function

  Public Function EncryptData(ByVal Data() As Byte, ByVal Password As String) As Byte()

    'Create Rijndael object
    Dim oCrypt As Rijndael = Rijndael.Create()
    oCrypt.Key = CreateKeyFromPassword(Password)
    ' ECB mode does not use the IV, so decryption needs only the password-derived key; each
    ' 16-byte block is encrypted on its own, and equal data with an equal password gives equal
    ' output.
    oCrypt.GenerateIV()
    oCrypt.Mode = CipherMode.ECB
    oCrypt.Padding = PaddingMode.PKCS7

    'Temporary store encrypted information in this
    Dim oStream As New MemoryStream()
    'Change to Base64 format, as normally encrypted datas are not ASCII
    Dim oB64 As New CryptoStream(oStream, New ToBase64Transform(), CryptoStreamMode.Write)
    'Encrypt data and change to Base64
    Dim oEncrypt As New CryptoStream(oB64, oCrypt.CreateEncryptor(), CryptoStreamMode.Write)

    'Write data to stream
    oEncrypt.Write(Data, 0, Data.Length)
    ' Closing the outer stream flushes the final padded block through the Base64 transform into
    ' oStream; reading before this would miss that block. Example: 5 input bytes pad to 16, which
    ' become 24 Base64 bytes.
    oEncrypt.Close()

    Return oStream.ToArray()

  End Function

  Public Function DecryptData(ByVal Data() As Byte, ByVal Password As String) As Byte()

    ' Empty or missing inputs give Nothing instead of reaching the cipher.
    If Password Is Nothing OrElse Password = String.Empty Then Return Nothing
    If Data Is Nothing OrElse Data.Length = 0 Then Return Nothing

    Dim oCrypt As Rijndael = Rijndael.Create()
    oCrypt.Key = CreateKeyFromPassword(Password)
    oCrypt.GenerateIV()
    ' Mode, padding and key derivation must match EncryptData exactly, or stored values will not
    ' decrypt.
    oCrypt.Mode = CipherMode.ECB
    oCrypt.Padding = PaddingMode.PKCS7

    Dim oStream As New MemoryStream()
    Dim oDecrypt As New CryptoStream(oStream, oCrypt.CreateDecryptor(), CryptoStreamMode.Write)
    ' The chain is the reverse of EncryptData: input is Base64-decoded first, then decrypted, so
    ' Data must be the Base64 bytes EncryptData produced.
    Dim oB64 As New CryptoStream(oDecrypt, New FromBase64Transform(), CryptoStreamMode.Write)

    oB64.Write(Data, 0, Data.Length)
    ' Closing flushes the last block and strips the PKCS7 padding before oStream is read.
    oB64.Close()

    Return oStream.ToArray()

  End Function

  Public Function EncryptString(ByVal Data As String, ByVal Password As String) As String

    Dim baData() As Byte = EncryptData(System.Text.Encoding.UTF8.GetBytes(Data), Password)
    ' The encrypted bytes are all Base64 characters, which are ASCII, so decoding them as UTF-8
    ' gives the Base64 text unchanged.
    Return System.Text.Encoding.UTF8.GetString(baData)

  End Function

  Public Function DecryptString(ByVal Data As String, ByVal Password As String) As String

    ' Unlike EncryptString, empty inputs short-circuit here to an empty string.
    If Password Is Nothing OrElse Password = String.Empty Then Return String.Empty
    If Data Is Nothing OrElse Data = String.Empty Then Return String.Empty

    ' Re-encoding the Base64 text as UTF-8 restores exactly the bytes EncryptData produced.
    Dim baData() As Byte = DecryptData(System.Text.Encoding.UTF8.GetBytes(Data), Password)
    If M2Common.Util.Empty(baData) Then
      Return String.Empty
    Else
      Return System.Text.Encoding.UTF8.GetString(baData)
    End If

  End Function

#End Region

#Region " Hashing / MD5 "

  ''' <summary>
  ''' Hashes the ASCII bytes of Data, where characters outside ASCII become '?', and returns the
  ''' 16-byte digest as 24 Base64 characters ending in '=='.
  ''' </summary>
  Public Function HashMD5(ByVal Data As String) As String

    Dim oMD5 As New MD5CryptoServiceProvider
    Dim oHash As New SHA1Managed
    Dim baData() As Byte = System.Text.Encoding.ASCII.GetBytes(Data)
    Dim baHash() As Byte = oMD5.ComputeHash(baData)

    Return Convert.ToBase64String(baHash)

  End Function

  ''' <summary>
  ''' Same digest as HashMD5, spelled as hex digits instead of Base64.
  ''' </summary>
  Public Function HashMD5BinHex(ByVal Data As String) As String

    Dim oMD5 As New MD5CryptoServiceProvider
    Dim baData() As Byte = System.Text.Encoding.ASCII.GetBytes(Data)
    Dim baHash() As Byte = oMD5.ComputeHash(baData)
    Dim sHash As String = String.Empty
    For Each b As Byte In baHash
      ' X02 gives two uppercase digits per byte, e.g. 10 becomes 0A and 255 becomes FF, so 16
      ' bytes always give 32 characters.
      sHash = sHash & String.Format("{0:X02}", b)
    Next

    Return sHash

  End Function

  Public Function IsMD5BinHex(ByVal Data As String) As Boolean

    If Data Is Nothing Then Return False
    ' 32 is the length HashMD5BinHex produces: 16 digest bytes at two hex digits each.
    If Data.Length <> 32 Then Return False
    If Not IsHex(Data) Then
      Return False
    End If

    Return True
  End Function

  Public Function IsHex(ByVal str As String) As Boolean

    ' An empty string passes; a Nothing string is not guarded here, which is why IsMD5BinHex
    ' checks it first.
    For Each c As Char In str
      ' Char.IsDigit also accepts decimal digits from non-Latin scripts.
      If Not Char.IsDigit(c) Then
        ' These are string comparisons under Option Compare Text, so they follow culture text
        ' ordering rather than character codes.
        If (CStr(c) < "A") OrElse (CStr(c) > "F") Then
          If (CStr(c) < "a") OrElse (CStr(c) > "f") Then
            Return False
          End If
        End If
      End If
    Next

    Return True

  End Function

#End Region

End Module
