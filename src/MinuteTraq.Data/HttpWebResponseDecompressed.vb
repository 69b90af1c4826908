' Wraps an HTTP response so callers read the body already decompressed. GetResponseStream checks
' ContentEncoding: for gzip or deflate it drains the decompressing stream into an in-memory
' buffer, rewinds it, closes the wire response and returns the buffer; otherwise it returns the
' raw stream. Either way it reports wire and delivered byte counts to the MinuteTraqData instance,
' if one was given. ContentLength reflects the decompressed size once the buffer holds data.
Option Explicit On

Imports MinuteTraq
Namespace Global.MinuteTraq
<Serializable()> _
<System.Diagnostics.DebuggerStepThrough()> _
Friend Class HttpWebResponseDecompressed
    Inherits System.Net.WebResponse

    Private moResponse As Net.HttpWebResponse
    Private moDecompressedStream As IO.MemoryStream = New IO.MemoryStream
    Private moData As MinuteTraqData

    Public Sub New(ByVal serializationInfo As System.Runtime.Serialization.SerializationInfo, ByVal streamingContext As System.Runtime.Serialization.StreamingContext)
        MyBase.New(serializationInfo, streamingContext)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Sub New(ByVal oResponse As System.Net.WebResponse, ByVal oData As MinuteTraqData)
        ' CType throws InvalidCastException unless the response is an HttpWebResponse.
        moResponse = CType(oResponse, Net.HttpWebResponse)
        moData = oData
    End Sub

    Public Overrides Function GetResponseStream() As System.IO.Stream
        Dim oResponseStream As System.IO.Stream
        Dim oStream As System.IO.Stream

        oResponseStream = moResponse.GetResponseStream

        oStream = Nothing

        ' Matching is exact, so only these lowercase tokens select a decompressor.
        If moResponse.ContentEncoding = "gzip" Then
            oStream = New IO.Compression.GZipStream(oResponseStream, IO.Compression.CompressionMode.Decompress)
        ElseIf moResponse.ContentEncoding = "deflate" Then
            oStream = New IO.Compression.DeflateStream(oResponseStream, IO.Compression.CompressionMode.Decompress)
        End If

        If Not oStream Is Nothing Then
            Dim buffsize As Integer = 2048
            ' VB array bounds are inclusive, so this holds 2049 bytes.
            Dim buf(buffsize) As Byte
            Dim size As Integer = buffsize

            ' Read returning 0 marks the end of the decompressed data.
            Do
                size = oStream.Read(buf, 0, size)

                If size > 0 Then
                    moDecompressedStream.Write(buf, 0, size)
                End If
            Loop While size > 0

            ' Rewind so the caller reads from the first decompressed byte rather than the end.
            moDecompressedStream.Seek(0, System.IO.SeekOrigin.Begin)
            ' The body is fully buffered, so the network response is no longer needed.
            moResponse.Close()
            If Not moData Is Nothing Then
                moData.NetStatAddResponse(moResponse.ContentLength, moDecompressedStream.Length)
            End If

            Return moDecompressedStream

        Else
            If Not moData Is Nothing Then
                ' An uncompressed body counts the same length as received and as delivered.
                moData.NetStatAddResponse(moResponse.ContentLength, moResponse.ContentLength)
            End If

            Return oResponseStream
        End If
    End Function

    Public Overrides Property ContentLength() As Long
        Get
            ' An empty buffer means nothing was decompressed, so the header value is used, which
            ' is -1 when the server sent none.
            If moDecompressedStream.Length = 0 Then
                Return moResponse.ContentLength
            Else
                Return (moDecompressedStream.Length)
            End If
        End Get
        Set(ByVal Value As Long)
        End Set
    End Property

    Public Overloads Overrides Property ContentType() As String
        Get
            Return moResponse.ContentType
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Property ContentEncoding() As String
        Get
            Return moResponse.ContentEncoding
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public Overloads Overrides ReadOnly Property Headers() As System.Net.WebHeaderCollection
        Get
            Return moResponse.Headers
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property ResponseUri() As System.Uri
        Get
            Return moResponse.ResponseUri
        End Get
    End Property

    Public Overloads Overrides Sub Close()
        If Not moDecompressedStream Is Nothing Then
            moDecompressedStream.Close()
        End If
        If Not moResponse Is Nothing Then
            moResponse.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only drops references; the streams are released through Close.
    ''' </summary>
    Protected Overloads Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            moResponse = Nothing
            moData = Nothing
            moDecompressedStream = Nothing
        End If
    End Sub


    ''' <summary>
    ''' Always the header length of the wire response, regardless of decompression.
    ''' </summary>
    Public ReadOnly Property CompressedLength() As Long
        Get
            Return moResponse.ContentLength
        End Get
    End Property
End Class
End Namespace
